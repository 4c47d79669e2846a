Namespace PhotoStamper
''' <summary>
''' Colour adjustments as GDI+ colour matrices.
''' </summary>
Friend NotInheritable Class AdjustWindow

    ''' <summary>
    ''' Saturation from -100 (grey) through 0 (unchanged) to 100 (doubled), mixing each colour with
    ''' the pixel's luminance.
    ''' </summary>
    Friend Shared Function GetSaturationMatrix(ByVal saturation As Integer) As Single()()
        Dim s As Single = 1 + saturation / 100.0F
        Dim r As Single = 0.3086F * (1 - s), g As Single = 0.6094F * (1 - s), b As Single = 0.082F * (1 - s)
        Return New Single()() {
            New Single() {r + s, r, r, 0, 0},
            New Single() {g, g + s, g, 0, 0},
            New Single() {b, b, b + s, 0, 0},
            New Single() {0, 0, 0, 1, 0},
            New Single() {0, 0, 0, 0, 1}}
    End Function

End Class
End Namespace
