' Opens a photo, lets the user outline an area with an ellipse, rectangle or freehand lasso,
' lowers the red in strongly red pixels inside that outline, and writes the result back to the
' same JPEG file. The constructor loads the image, fixes its orientation from EXIF data and keeps
' several copies: targetImage is the edited picture, backgroundImage stays as loaded and is the
' only source read for red detection, mark collects corrected pixels, and changedmark holds the
' undo state. Mouse or Shift-key events build myPath, a timer animates its outline on the
' displayed copy through g, and ending the selection calls RemoveRedEye.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports ExifLib
Imports PhotoStamper

Public NotInheritable Class PhotoEditorForm
    Dim CropBounds As Rectangle
    Dim filename As String
    ''' <summary>
    ''' mark is never reset, so corrections from earlier selections stay in it; changedmark is the
    ''' state one step away, swapped in by undo.
    ''' </summary>
    Private mark As Bitmap, changedmark As Bitmap
    Private targetImage As Bitmap, backgroundImage As Bitmap
    ''' <summary>
    ''' Property items captured at load and written back onto the edited bitmap just before saving.
    ''' </summary>
    Private exifProperties As Exif.PropertyItems


    Sub New(ByVal filename As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.filename = filename
        Me.Text += " - " + Path.GetFileName(filename)
        ' Window chrome size: form size minus client size, with the toolstrip height added
        ' vertically, so the form can be sized to fit the picture exactly.
        Dim ImageWidth As Int16 = Me.Width - Me.ClientRectangle.Width
        Dim ImageHeight As Int16 = Me.Height - Me.ClientRectangle.Height + ToolStrip1.Height

        Dim mystream As MemoryStream = loadImageInMemory(filename)
        targetImage = Image.FromStream(mystream)
        Dim ExifReader As Exif = New Exif(targetImage)
        fixOrientation(targetImage, ExifReader.Orientation)
        ExifReader.ResetOrientation()
        exifProperties = ExifReader.GetPropertyItems
        ' Copying into a new Bitmap detaches the picture from the stream, which is why the stream
        ' can be closed further down.
        targetImage = New Bitmap(targetImage)

        PictureBox1.Image = targetImage.Clone
        ' g draws the selection outline on the displayed copy only; it must be recreated each time
        ' PictureBox1.Image is replaced, or it would draw on a discarded image.
        g = Graphics.FromImage(PictureBox1.Image)

        mark = CType(targetImage.Clone, Bitmap)
        changedmark = CType(targetImage.Clone, Bitmap)
        backgroundImage = CType(targetImage.Clone, Bitmap)

        PictureBox1.Size = mark.Size
        ' The fitted size is capped to the screen working area, so a large photo gives a window no
        ' bigger than the screen.
        Me.Size = New Size(Math.Min(PictureBox1.Size.Width + ImageWidth, Screen.GetWorkingArea(Me).Width), Math.Min(PictureBox1.Size.Height + ImageHeight, Screen.GetWorkingArea(Me).Height))
        ' When the form has been held at its minimum width, a narrow picture is centred in Panel1
        ' instead of sitting at the left edge.
        If Me.Size.Width = Me.MinimumSize.Width Then
            PictureBox1.Left = (Me.Panel1.Size.Width - PictureBox1.Width) / 2
        End If
        mystream.Close()


        ' Dashes of 3 drawn and 3 skipped let the solid pen show through the gaps.
        penwhite.DashStyle = DashStyle.Custom
        penwhite.DashPattern = New Single() {3, 3}
    End Sub

    '''''''''''''''''' FORM EVENTS            ''''''''''''' 
#Region "FORM Events"
    'close button is clicked
    Private Sub ToolStripButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCancel.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButtonCrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCrop.Click
        ' Disabled so a second save cannot be started while the file is written.
        ToolStripButtonCrop.Enabled = False
        ToolStripButtonCancel.Enabled = False
        ' Stored EXIF properties go back onto the edited bitmap, then size and thumbnail data are
        ' set, and the file is overwritten using the quality read from the original.
        exifProperties.SetPropertyItems(targetImage)
        Dim myExif As Exif = New Exif(targetImage)
        myExif.SetSizeAndThumbnail()
        SaveJPEG(targetImage, filename, exifProperties.Quality)
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub PictureBoxFrame_Refresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Update_PictureBoxFrame()
    End Sub
    Private Sub Update_PictureBoxFrame()
        ' Millisecond runs 0-999, and invert is true for 251-500 and 751-999, so the colours swap
        ' every quarter second. For example, 300 gives black under white dashes and 600 gives
        ' white under black. With the 250 ms timer, the outline appears to march.
        Dim millisecond As Long = Date.Now.Millisecond
        Dim invert As Boolean = Not ((millisecond <= 250 OrElse millisecond > 500) AndAlso _
                                      millisecond <= 750)
        If invert <> invertOutline Then
            invertOutline = invert
        End If
        If invertOutline Then
            penblack.Color = Color.Black
            penwhite.Color = Color.White
        Else
            penblack.Color = Color.White
            penwhite.Color = Color.Black
        End If
        ' The solid pen is drawn first and the dashed pen over it, giving a two-colour outline
        ' whatever the photo colours are.
        Select Case currentToolBarButton
            Case SelectionShape.Lasso
                g.DrawPath(penblack, myPath)
                g.DrawPath(penwhite, myPath)
            Case SelectionShape.Ellipse, SelectionShape.Rectangle
                g.DrawPath(penblack, myPath)
                g.DrawPath(penwhite, myPath)
        End Select
        PictureBox1.Refresh()
    End Sub
#End Region
    ''' <summary>
    ''' Selection outline in picture box coordinates; it is both drawn as the marching outline and
    ''' used as the clip when corrections are applied.
    ''' </summary>
    Dim myPath As New GraphicsPath()
    Private invertOutline As Boolean = True
    Dim g As Graphics
    Dim penblack As New Pen(Color.Black)
    Dim penwhite As New Pen(Color.White)
#Region " forms control events "
    Private Enum SelectionShape
        Rectangle
        Ellipse
        Lasso
    End Enum
    Private currentToolBarButton As SelectionShape = SelectionShape.Ellipse
    Dim leftMouseCropPreselect As Boolean = False
    ''' <summary>
    ''' Set on the first Shift key-down so auto-repeat does not restart the selection; while it is
    ''' true, mouse-up does not finish the selection.
    ''' </summary>
    Dim reverted As Boolean = False ' used for single shift press
    Private Sub PhotoEditorForm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Shift makes the cursor keys move 10 pixels instead of 1.
        Dim stepl As Int16 = IIf(e.Shift, 10, 1)
        Select Case e.KeyCode
            Case Keys.Enter
                ToolStripButtonCrop_Click(Nothing, Nothing)
            Case Keys.Escape
                If leftMouseCropPreselect Then
                    '' yes, cancel the selection.
                    leftMouseCropPreselect = False
                    Timer1.Stop()
                    ' Restoring a clone of targetImage wipes the outline drawn so far without
                    ' touching the edited picture.
                    PictureBox1.Image = targetImage.Clone
                    g.Dispose()
                    g = Graphics.FromImage(PictureBox1.Image)
                Else
                    '' no, cancel the form
                    ToolStripButtonCancel_Click(Nothing, Nothing)
                End If
            Case Keys.Z
                ' Undo is refused mid-selection, since it would swap the image under the outline
                ' being drawn.
                If e.Control AndAlso Not leftMouseCropPreselect Then
                    UndoButton_Click()
                End If
            Case Keys.End, Keys.NumPad1
                ' Cursor keys and numpad digits move the mouse pointer, so a selection can be
                ' dragged from the keyboard.
                Cursor.Position = New Point(Cursor.Position.X - stepl, Cursor.Position.Y + stepl)
            Case Keys.Down, Keys.NumPad2
                Cursor.Position = New Point(Cursor.Position.X, Cursor.Position.Y + stepl)
            Case Keys.PageDown, Keys.NumPad3
                Cursor.Position = New Point(Cursor.Position.X + stepl, Cursor.Position.Y + stepl)
            Case Keys.Left, Keys.NumPad4
                Cursor.Position = New Point(Cursor.Position.X - stepl, Cursor.Position.Y)
            Case Keys.Right, Keys.NumPad6
                Cursor.Position = New Point(Cursor.Position.X + stepl, Cursor.Position.Y)
            Case Keys.Home, Keys.NumPad7
                Cursor.Position = New Point(Cursor.Position.X - stepl, Cursor.Position.Y - stepl)
            Case Keys.Up, Keys.NumPad8
                Cursor.Position = New Point(Cursor.Position.X, Cursor.Position.Y - stepl)
            Case Keys.PageUp, Keys.NumPad9
                Cursor.Position = New Point(Cursor.Position.X + stepl, Cursor.Position.Y - stepl)
            Case Keys.ShiftKey
                ' reverted used for single shift press
                If Not reverted Then
                    ' Pressing Shift without the left button down starts a selection at the
                    ' pointer, as if the mouse had been pressed there.
                    If (Control.MouseButtons And MouseButtons.Left) = 0 Then
                        Dim clientPoint As Point = PictureBox1.PointToClient(Cursor.Position)
                        PictureBoxFrame_Mousedown(Nothing, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, clientPoint.X, clientPoint.Y, 0))
                    End If
                    reverted = True
                End If
        End Select
    End Sub
    Private Sub PhotoEditorForm_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            reverted = False ' used for single shift press
            If (Control.MouseButtons And MouseButtons.Left) = 0 Then
                ' Releasing Shift ends a keyboard selection; the event location is not read by the
                ' handler.
                Me.PictureBoxFrame_Mouseup(Nothing, New MouseEventArgs(MouseButtons.None, 0, Cursor.Position.X, Cursor.Position.Y, 0))
            End If
        End If
    End Sub
    ''' <summary>
    ''' mouse down tells the user we&apos;re going to start 
    ''' selecting a region.
    ''' </summary>
    Private Sub PictureBoxFrame_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' A second mouse-down, such as one simulated by Shift, is ignored while a selection is
        ' already in progress.
        If Not leftMouseCropPreselect Then
            leftMouseCropPreselect = True
            myPath.Reset()
            Select Case currentToolBarButton
                Case SelectionShape.Lasso
                    myPath.AddLine(e.Location, e.Location)
                Case SelectionShape.Ellipse
                    myPath.AddEllipse(e.Location.X, e.Location.Y, 0, 0)
                Case SelectionShape.Rectangle
                    myPath.AddRectangle(New Rectangle(e.Location.X, e.Location.Y, 0, 0))
            End Select
            Timer1.Start()
            ' For the lasso this is the previous point; for ellipse and rectangle it stays the
            ' fixed anchor corner of the drag.
            lastmouselocation = e.Location
        End If
    End Sub
    Dim lastmouselocation As Point

    ''' <summary>
    ''' mouse move lets the user know this is a click-drag region selection screen
    ''' and what region (if any) is selected so far.
    ''' </summary>
    Private Sub PictureBoxFrame_Mousemove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If leftMouseCropPreselect Then
            Dim selector As Rectangle
            Select Case currentToolBarButton
                Case SelectionShape.Lasso
                    myPath.AddLine(lastmouselocation, e.Location)
                    lastmouselocation = e.Location
                Case SelectionShape.Ellipse
                    ' The old shape's bounds, shifted and padded, are repainted from targetImage
                    ' to erase the previous outline before the new shape is made.
                    Dim workBounds As Rectangle = Rectangle.Round(myPath.GetBounds)
                    AdjustRectangleToGraphics(workBounds)
                    AdjustRectangleToTargetImage(workBounds)
                    g.DrawImage(targetImage, workBounds, workBounds, GraphicsUnit.Pixel)
                    myPath.Reset()
                    ' Width and height are signed here, so dragging up or left from the anchor
                    ' gives negative sizes.
                    myPath.AddEllipse(lastmouselocation.X, lastmouselocation.Y, e.Location.X - lastmouselocation.X, e.Location.Y - lastmouselocation.Y)
                Case SelectionShape.Rectangle
                    selector = Rectangle.Round(myPath.GetBounds)
                    AdjustRectangleToGraphics(selector)
                    AdjustRectangleToTargetImage(selector)
                    g.DrawImage(targetImage, selector, selector, GraphicsUnit.Pixel)
                    myPath.Reset()
                    ' Corners are normalised: anchor (50,40) and pointer (20,60) give X 20, Y 40,
                    ' width 30, height 20.
                    myPath.AddRectangle(New Rectangle(Math.Min(e.Location.X, lastmouselocation.X), Math.Min(e.Location.Y, lastmouselocation.Y), Math.Abs(e.Location.X - lastmouselocation.X), Math.Abs(e.Location.Y - lastmouselocation.Y)))
            End Select
            Update_PictureBoxFrame()


        End If
    End Sub
    Private Sub PictureBoxFrame_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' Finishing applies the red-eye correction once to the whole selection.
        If Not reverted AndAlso leftMouseCropPreselect Then
            leftMouseCropPreselect = False
            Timer1.Stop()
            RemoveRedEye()
        End If

    End Sub
    ''' <summary>
    ''' Clips a rectangle to the image: X -5 with width 20 becomes X 0 with width 15, and a right
    ''' edge past the image is cut back to the image width.
    ''' </summary>
    Private Sub AdjustRectangleToTargetImage(ByRef rect As Rectangle)
        If rect.X < 0 Then
            rect.Width = rect.Width + rect.X
            rect.X = 0
        End If
        If rect.Y < 0 Then
            rect.Height = rect.Height + rect.Y
            rect.Y = 0
        End If
        If rect.Right > targetImage.Width Then
            rect.Width = targetImage.Width - rect.X
        End If
        If rect.Bottom > targetImage.Height Then
            rect.Height = targetImage.Height - rect.Y
        End If
    End Sub
    ''' <summary>
    ''' Offsets the rectangle by the picture box position when it is scrolled into negative
    ''' coordinates and pads 2 pixels all round: Bounds.X -30 with X 100, width 50 gives X 68, width
    ''' 84.
    ''' </summary>
    Private Sub AdjustRectangleToGraphics(ByRef rect As Rectangle)
        If PictureBox1.Bounds.X < 0 Then
            rect.X = rect.X + PictureBox1.Bounds.X
            rect.Width = rect.Width - PictureBox1.Bounds.X
        End If
        If PictureBox1.Bounds.Y < 0 Then
            rect.Y = rect.Y + PictureBox1.Bounds.Y
            rect.Height = rect.Height - PictureBox1.Bounds.Y
        End If
        rect.Inflate(2, 2)
    End Sub
#End Region


    Private Sub RemoveRedEye()
        Dim dx As Rectangle
        Dim imageGraphics As Graphics

        ' Snapshot of the picture before this correction, used by undo.
        changedmark = CType(targetImage.Clone, Bitmap)

        dx = Rectangle.Round(myPath.GetBounds)
        AdjustRectangleToTargetImage(dx)

        ' Every pixel of the clipped bounding box is tested, but only those inside myPath reach
        ' targetImage, because of the clip below.
        For dxl As Integer = dx.Left To dx.Right - 1
            For dyl As Integer = dx.Top To dx.Bottom - 1
                Dim cs As System.Drawing.Color
                cs = backgroundImage.GetPixel(dxl, dyl)
                Dim r As Integer = cs.R
                Dim g As Integer = cs.G
                Dim b As Integer = cs.B
                Dim gb As Integer = g + b
                ' A pixel counts as red when red exceeds three quarters of green plus blue; its
                ' red becomes the mean of green and blue. Example: 200,60,40 gives 400/100 = 4, so
                ' red becomes 50. When green and blue are both zero, red becomes 0.
                If gb = 0 OrElse ((2 * r) / gb > 1.5) Then
                    mark.SetPixel(dxl, dyl, Color.FromArgb(gb / 2, g, b))
                End If
            Next
        Next
        imageGraphics = Graphics.FromImage(targetImage)
        ' The clip limits the copy from mark to the ellipse, rectangle or lasso shape rather than
        ' its bounding box.
        imageGraphics.SetClip(myPath)
        imageGraphics.DrawImage(mark, 0, 0)
        imageGraphics.Dispose()
        PictureBox1.Image = CType(targetImage.Clone, Bitmap)
        g.Dispose()
        g = Graphics.FromImage(PictureBox1.Image)
    End Sub
    ''' <summary>
    ''' Swaps the displayed picture and changedmark, so a second undo restores the corrected picture
    ''' again.
    ''' </summary>
    Private Sub UndoButton_Click()
        targetImage = CType(changedmark.Clone, Bitmap)

        Dim tempImage As Bitmap = CType(PictureBox1.Image, Bitmap)
        PictureBox1.Image = changedmark
        g.Dispose()
        g = Graphics.FromImage(PictureBox1.Image)
        changedmark = tempImage
    End Sub
    Private Sub UndoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonUndo.Click
        UndoButton_Click()
    End Sub

#Region "toolbar actions"
    Private Sub ToolStripButtonEllipse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonEllipse.Click
        ' Only one shape button stays checked; the chosen shape applies from the next mouse-down.
        ToolStripButtonRectangle.Checked = False
        ToolStripButtonLasso.Checked = False
        currentToolBarButton = SelectionShape.Ellipse
    End Sub
    Private Sub ToolStripButtonRectangle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRectangle.Click
        ToolStripButtonEllipse.Checked = False
        ToolStripButtonLasso.Checked = False
        currentToolBarButton = SelectionShape.Rectangle
    End Sub
    Private Sub ToolStripButtonLasso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonLasso.Click
        ToolStripButtonEllipse.Checked = False
        ToolStripButtonRectangle.Checked = False
        currentToolBarButton = SelectionShape.Lasso
    End Sub
#End Region
End Class
