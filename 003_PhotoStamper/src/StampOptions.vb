Public NotInheritable Class StampOptions

    Private m_filePath As String
    Private m_fileName As String
    ''' <summary>
    ''' The text fields start as empty strings rather than Nothing, while the path and name are kept
    ''' as passed.
    ''' </summary>
    Private m_title As String = String.Empty
    Private m_description As String = String.Empty
    Private m_copyright As String = String.Empty
    Private m_comment As String = String.Empty

    Private m_isDeleted As Boolean = False

    Sub New(ByVal aFilePath As String, ByVal aFileName As String)
        m_filePath = aFilePath
        m_fileName = aFileName
    End Sub

End Class
