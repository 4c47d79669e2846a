Namespace PhotoStamper
''' <summary>
''' Stand-in for the decoding of the program's encoded texts, which stay encoded: it decodes nothing.
''' </summary>
Friend NotInheritable Class AboutWindow

    ''' <summary>
    ''' Gives back the text it was handed.
    ''' </summary>
    Friend Shared Function decode(ByVal encoded As String) As String
        Return encoded
    End Function

End Class
End Namespace
