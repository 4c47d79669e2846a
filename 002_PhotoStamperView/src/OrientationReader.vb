''' <summary>
''' Reads the EXIF orientation (tag 0x0112) of a photo, which says how the camera was held.
''' </summary>
Public Class OrientationReader

    Private Const orientationTag As Integer = &H112

    Public Enum Orientations
        TopLeft = 1
        TopRight = 2
        BottomRight = 3
        BottomLeft = 4
        LeftTop = 5
        RightTop = 6
        RightBottom = 7
        LeftBottom = 8
    End Enum

    Private ReadOnly photo As Bitmap

    Public Sub New(ByVal photo As Bitmap)
        Me.photo = photo
    End Sub

    ''' <summary>
    ''' A photo without the tag, or with a value outside 1..8, reads as TopLeft: shown as stored.
    ''' </summary>
    Public Function GetOrientation() As Orientations
        If Array.IndexOf(photo.PropertyIdList, orientationTag) = -1 Then Return Orientations.TopLeft
        Dim value As Short = BitConverter.ToInt16(photo.GetPropertyItem(orientationTag).Value, 0)
        If value < Orientations.TopLeft OrElse value > Orientations.LeftBottom Then Return Orientations.TopLeft
        Return CType(value, Orientations)
    End Function

End Class
