Namespace PhotoStamper
Public Class DownloadWindow
    Inherits Form

    Friend RibbonCheckBox1 As New CheckBox
    Friend cancelPressed As Boolean
    Friend pathOut As String

    Public Sub New(ByVal cameraLabel As String, ByVal fromPath As String, ByVal toPath As String, ByVal useSubdirs As Boolean, ByVal eject As Boolean)
        Throw New NotImplementedException()
    End Sub

End Class
End Namespace
