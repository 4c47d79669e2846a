Namespace PhotoStamper
Partial Public Class PhotoStamper

    ''' <summary>
    ''' The corner of a photo that the stamp is drawn in.
    ''' </summary>
    Friend Enum StampLocations
        TopLeft
        TopRight
        BottomLeft
        BottomRight
    End Enum

End Class
End Namespace
