' Stand-in for Microsoft.DirectX.DirectDraw (Managed DirectX): no graphics card is driven; each surface is a
' GDI+ bitmap, and drawing onto the primary surface paints its clipper's window.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.DirectX.DirectDraw

    Public Enum CooperativeLevelFlags
        Normal = 8
    End Enum

    <Flags()> Public Enum DrawFlags
        Wait = &H1000000
        DoNotWait = &H8000000
    End Enum

    Public Class SurfaceLostException
        Inherits Exception
    End Class

    Public Class Device
        Friend Window As Control

        Public Sub SetCooperativeLevel(ByVal window As Control, ByVal flags As CooperativeLevelFlags)
            Me.Window = window
        End Sub
    End Class

    Public Class SurfaceCaps
        Public Property PrimarySurface As Boolean
        Public Property OffScreenPlain As Boolean
        Public Property SystemMemory As Boolean
    End Class

    Public Class SurfaceDescription
        Public Property Width As Integer
        Public Property Height As Integer
        Public Property SurfaceCaps As New SurfaceCaps()

        Public Sub Clear()
            Width = 0
            Height = 0
            SurfaceCaps = New SurfaceCaps()
        End Sub
    End Class

    ''' <summary>
    ''' What a surface may paint on: its window.
    ''' </summary>
    Public Class Clipper
        Public Property Window As Control

        Public Sub New(ByVal device As Device)
        End Sub
    End Class

    ''' <summary>
    ''' A picture in memory. The primary surface stands for the whole screen.
    ''' </summary>
    Public Class Surface
        Private ReadOnly picture As Bitmap
        Private ReadOnly primary As Boolean
        Private dc As Graphics

        Public Property Clipper As Clipper
        Public ReadOnly Property SurfaceDescription As New SurfaceDescription()

        Public Sub New(ByVal description As SurfaceDescription, ByVal device As Device)
            primary = description.SurfaceCaps.PrimarySurface
            Dim size As Size = If(primary, Screen.PrimaryScreen.Bounds.Size, New Size(Math.Max(1, description.Width), Math.Max(1, description.Height)))
            picture = New Bitmap(size.Width, size.Height)
            SurfaceDescription.Width = size.Width
            SurfaceDescription.Height = size.Height
        End Sub

        Public Sub New(ByVal image As Bitmap, ByVal description As SurfaceDescription, ByVal device As Device)
            picture = New Bitmap(image)
            SurfaceDescription.Width = picture.Width
            SurfaceDescription.Height = picture.Height
        End Sub

        ''' <summary>
        ''' Copies part of another surface here; on the primary surface, onto the window at those screen coordinates.
        ''' </summary>
        Public Sub Draw(ByVal destination As Rectangle, ByVal source As Surface, ByVal sourceRect As Rectangle, ByVal flags As DrawFlags)
            Using g As Graphics = Graphics.FromImage(picture)
                g.DrawImage(source.picture, destination, sourceRect, GraphicsUnit.Pixel)
            End Using
            If primary AndAlso Clipper IsNot Nothing AndAlso Clipper.Window IsNot Nothing AndAlso Clipper.Window.IsHandleCreated Then
                Using g As Graphics = Clipper.Window.CreateGraphics()
                    g.DrawImage(source.picture, Clipper.Window.RectangleToClient(destination), sourceRect, GraphicsUnit.Pixel)
                End Using
            End If
        End Sub

        Public Function GetDc() As IntPtr
            dc = Graphics.FromImage(picture)
            Return dc.GetHdc()
        End Function

        Public Sub ReleaseDc(ByVal hdc As IntPtr)
            dc.ReleaseHdc(hdc)
            dc.Dispose()
        End Sub
    End Class

End Namespace
