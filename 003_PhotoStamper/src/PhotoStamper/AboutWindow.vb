Namespace PhotoStamper
''' <summary>
''' The product's web addresses are kept encoded.
''' </summary>
Friend NotInheritable Class AboutWindow

    ''' <summary>
    ''' Text kept as Base64 of its UTF-16 bytes.
    ''' </summary>
    Friend Shared Function decode(ByVal encoded As String) As String
        Return System.Text.Encoding.Unicode.GetString(Convert.FromBase64String(encoded))
    End Function

End Class
End Namespace
