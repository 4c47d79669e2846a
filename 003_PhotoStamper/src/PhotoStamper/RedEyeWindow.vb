' Lets the user pick areas of a photo with an ellipse, rectangle or freehand lasso. It paints
' those areas with a grayscale copy of the loaded image, which removes red eye, and can write the
' result back to the same JPEG file with its original EXIF data. The selection outline is drawn
' through DirectDraw: updateProcessedSurface copies the visible image onto a screen-sized back
' surface, mouse moves erase the old outline from that copy, and DrawOutline draws the path and
' blits the back surface to the screen, also on each timer tick. Mouse down, move and up (or Shift
' press and release) start, grow and apply a selection, with selectionStarted guarding each step.
' A single undo slot swaps with the current image.
Imports Microsoft.DirectX.DirectDraw

Namespace PhotoStamper
Public Class RedEyeWindow
    Private GraphicsCard As Device
    ''' <summary>
    ''' Offscreen system-memory surface as large as the primary surface, addressed in screen
    ''' coordinates; the clean image and the outline are composed here before being copied to the
    ''' primary surface.
    ''' </summary>
    Private backSurface As Surface
    Private primarySurface As Surface
    Private descriptionSurface As SurfaceDescription
    Private descriptionImage As SurfaceDescription

    ''' <summary>
    ''' Copy of the visible part of processedImage, placed at (0,0); the mouse-move handler copies
    ''' from it to erase the previous outline.
    ''' </summary>
    Private processedSurface As Surface
    ''' <summary>
    ''' Screen rectangle of the visible part of the image, which is where the back surface receives
    ''' it.
    ''' </summary>
    Private directDrawRect As Rectangle

    Private fileName As String
    ''' <summary>
    ''' Grayscale copy of the image as first loaded; removeRedEye paints from it, so it is never
    ''' updated after later edits.
    ''' </summary>
    Private bwImage As Bitmap
    ''' <summary>
    ''' undoImage holds the one state that undoRedEye swaps back in; processedImage is the edited
    ''' image that gets saved.
    ''' </summary>
    Private undoImage, processedImage As Bitmap
    Private origPropItems As Exif.PropertyItems

    ''' <summary>
    ''' Selection in picture box client coordinates, which match image pixels because the picture
    ''' box is sized to the bitmap.
    ''' </summary>
    Private selectPath As New Drawing2D.GraphicsPath
    Private grph As Graphics
    ''' <summary>
    ''' Current phase of the two-tone outline; DrawOutline flips it every quarter second.
    ''' </summary>
    Private invertOutline As Boolean = True
    Private penSolid As New Pen(Color.Black)
    Private penDashed As New Pen(Color.White)

    Private selectMode As SelectModes = SelectModes.Ellipse
    Private selectionStarted As Boolean = False

    ''' <summary>
    ''' True while Shift is held for a keyboard-driven selection; MouseUp is ignored while it is
    ''' set.
    ''' </summary>
    Private ctrlKeyPressed As Boolean = False

    ''' <summary>
    ''' Anchor corner for ellipse and rectangle selections, and the last added point for the lasso.
    ''' </summary>
    Private lastMousePos As Point

    Public Sub New(ByVal fileName As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.fileName = fileName

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = Me.Text & " " & System.IO.Path.GetFileName(fileName)

        ' Border and title bar size, plus the toolbar height, so the form can later be sized to
        ' fit the image exactly.
        Dim windowWidth As Short = Me.Width - Me.ClientRectangle.Width
        Dim windowHeight As Short = Me.Height - Me.ClientRectangle.Height + ToolStrip1.Height

        Dim ms As System.IO.MemoryStream = loadImageInMemory(fileName)
        processedImage = Image.FromStream(ms)

        'Get the exif data, and store
        Dim exifData As New Exif(processedImage)
        origPropItems = exifData.getPropertyItems()

        ' Copying into a new Bitmap gives an image that no longer depends on the stream, which is
        ' closed further down.
        processedImage = New Bitmap(processedImage)

        PictureBox1.Image = processedImage.Clone
        grph = Graphics.FromImage(PictureBox1.Image)
        bwImage = New Bitmap(processedImage.Width, processedImage.Height)
        undoImage = processedImage.Clone
        PictureBox1.Size = bwImage.Size

        REM Do not let the window become large enough to incur a scroll bar on the picturebox.
        Me.Size = New Size(Math.Min(PictureBox1.Size.Width + windowWidth, Screen.GetWorkingArea(Me).Width), Math.Min(PictureBox1.Size.Height + windowHeight, Screen.GetWorkingArea(Me).Height))

        REM Center the PictureBox on the form
        If Me.Size.Width = Me.MinimumSize.Width Then
            ' When the form is held at its minimum width, the image is narrower than the panel, so
            ' it is centered horizontally.
            Me.PictureBox1.Left = (Panel1.Size.Width - PictureBox1.Width) / 2
        End If

        REM Apply saturation to the image
        Dim ic As New Imaging.ImageAttributes()
        ' Draw the photo through a saturation matrix of -100 to fill bwImage with the grayscale
        ' copy that removeRedEye paints from.
        ic.SetColorMatrix(New System.Drawing.Imaging.ColorMatrix(AdjustWindow.GetSaturationMatrix(-100)))  'GrayScale
        Dim newImgRect As Rectangle = Rectangle.Round(bwImage.GetBounds(GraphicsUnit.Pixel))
        Dim bwGraphic As Graphics = Graphics.FromImage(bwImage)
        bwGraphic.DrawImage(processedImage, newImgRect, 0, 0, processedImage.Width, processedImage.Height, GraphicsUnit.Pixel, ic)

        ms.Close()

        'Setup
        Me.penDashed.DashStyle = Drawing2D.DashStyle.Custom
        Me.penDashed.DashPattern = New Single() {3, 3}

        InitializeDirectX()
    End Sub

    ''' <summary>
    ''' Builds the DirectDraw surfaces used for the outline. DrawOutline calls it again when a
    ''' surface is lost.
    ''' </summary>
    Private Sub InitializeDirectX()
        'Create the graphics card
        GraphicsCard = New Device()
        ' Normal cooperative level shares the desktop with other windows instead of taking
        ' exclusive control of the display.
        GraphicsCard.SetCooperativeLevel(PictureBox1, CooperativeLevelFlags.Normal)

        'Create the primary surface
        descriptionSurface = New SurfaceDescription()
        descriptionSurface.SurfaceCaps.PrimarySurface = True

        primarySurface = New Surface(descriptionSurface, GraphicsCard)
        primarySurface.Clipper = New Clipper(GraphicsCard)
        primarySurface.Clipper.Window = PictureBox1

        'Create the backsurface
        descriptionSurface.Clear()
        With descriptionSurface
            .Width = primarySurface.SurfaceDescription.Width
            .Height = primarySurface.SurfaceDescription.Height

            .SurfaceCaps.OffScreenPlain = True
            .SurfaceCaps.SystemMemory = True
        End With

        backSurface = New Surface(descriptionSurface, GraphicsCard)
        backSurface.Clipper = New Clipper(GraphicsCard)
        backSurface.Clipper.Window = PictureBox1

        'Store needed variables.
        With PictureBox1
            ' Initial value only; updateProcessedSurface recomputes it whenever a selection
            ' starts.
            directDrawRect = .RectangleToScreen(.Bounds)
        End With

        ' Describes a surface the size of the whole image; updateProcessedSurface loads
        ' processedImage into it.
        descriptionImage = New SurfaceDescription
        With descriptionImage
            .Width = Me.processedImage.Width
            .Height = Me.processedImage.Height

            .SurfaceCaps.OffScreenPlain = True
            .SurfaceCaps.SystemMemory = True
        End With
    End Sub

    Private Sub RedEyeWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Holding Shift moves the cursor 10 pixels per key press instead of 1.
        Dim moveByPixels As Short = IIf(e.Shift, 10, 1)
        Dim objPoint As Point
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape during a selection drops it and reloads the picture box from
                ' processedImage; with no selection it closes the window.
                If selectionStarted Then
                    selectionStarted = False
                    Me.Timer1.Stop()

                    Me.grph.Dispose()
                    Me.PictureBox1.Image.Dispose()
                    Me.PictureBox1.Image = Me.processedImage.Clone
                    Me.grph = Graphics.FromImage(Me.PictureBox1.Image)
                Else
                    ToolStripButtonCancel_Click(Nothing, Nothing)
                End If
            Case Keys.Z
                ' Undo is blocked mid-selection because it replaces the images the selection is
                ' drawn over.
                If e.Control AndAlso Not selectionStarted Then
                    undoRedEye()
                End If

            Case Keys.NumPad1, Keys.End ' Move cursor SouthWest
                objPoint = New Point(Cursor.Position.X - moveByPixels, Cursor.Position.Y + moveByPixels)
                Cursor.Position = objPoint
            Case Keys.NumPad2, Keys.Down ' Move cursor South
                objPoint = New Point(Cursor.Position.X, Cursor.Position.Y + moveByPixels)
                Cursor.Position = objPoint
            Case Keys.NumPad3, Keys.Next ' Move cursor SouthEast
                objPoint = New Point(Cursor.Position.X + moveByPixels, Cursor.Position.Y + moveByPixels)
                Cursor.Position = objPoint
            Case Keys.NumPad4, Keys.Left ' Move cursor West
                objPoint = New Point(Cursor.Position.X - moveByPixels, Cursor.Position.Y)
                Cursor.Position = objPoint
            Case Keys.NumPad6, Keys.Right ' Move cursor East
                objPoint = New Point(Cursor.Position.X + moveByPixels, Cursor.Position.Y)
                Cursor.Position = objPoint
            Case Keys.NumPad7, Keys.Home ' Move cursor NorthWest
                objPoint = New Point(Cursor.Position.X - moveByPixels, Cursor.Position.Y - moveByPixels)
                Cursor.Position = objPoint
            Case Keys.NumPad8, Keys.Up ' Move cursor North
                objPoint = New Point(Cursor.Position.X, Cursor.Position.Y - moveByPixels)
                Cursor.Position = objPoint
            Case Keys.NumPad9, Keys.Prior ' Move cursor NorthEast
                objPoint = New Point(Cursor.Position.X + moveByPixels, Cursor.Position.Y - moveByPixels)
                Cursor.Position = objPoint
            Case Windows.Forms.Keys.ShiftKey
                ' Key repeat fires KeyDown again while Shift is held, so the flag lets only the
                ' first press start a selection. Pressing Shift with the mouse button up acts as a
                ' mouse press at the cursor.
                If Not ctrlKeyPressed Then
                    If (MouseButtons And MouseButtons.Left) = 0 Then
                        PictureBox1_MouseDown(Nothing, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, PictureBox1.PointToClient(Cursor.Position).X, PictureBox1.PointToClient(Cursor.Position).Y, 0))
                    End If
                    ctrlKeyPressed = True
                End If
            ' Enter saves and closes, the same as the toolbar button.
            Case Keys.Enter
                ToolStripButtonCrop_Click(Nothing, Nothing)
        End Select

    End Sub

    Private Sub RedEyeWindow_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Windows.Forms.Keys.ShiftKey Then
            ctrlKeyPressed = False
            ' Releasing Shift with no mouse button down finishes the selection through MouseUp,
            ' which applies it.
            If (MouseButtons And MouseButtons.Left) = 0 Then
                PictureBox1_MouseUp(Nothing, New System.Windows.Forms.MouseEventArgs(MouseButtons.None, 0, Cursor.Position.X, Cursor.Position.Y, 0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a selection with a zero-size figure at the press point and refreshes the DirectDraw
    ''' copy of the image, so later moves can erase the outline from it.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If Not selectionStarted Then
            selectionStarted = True
            selectPath.Reset()
            Select Case selectMode
                Case SelectModes.Lasso
                    selectPath.AddLine(e.Location, e.Location)
                Case SelectModes.Ellipse
                    selectPath.AddEllipse(e.Location.X, e.Location.Y, 0, 0)
                Case SelectModes.Rectangle
                    selectPath.AddRectangle(New Rectangle(e.Location.X, e.Location.Y, 0, 0))
            End Select

            updateProcessedSurface()

            Me.Timer1.Start()
            lastMousePos = e.Location
        End If
    End Sub

    ''' <summary>
    ''' The lasso keeps adding segments. An ellipse or rectangle is rebuilt from the anchor each
    ''' move, after its old area, widened 2 pixels for the pen, is restored from processedSurface
    ''' onto the back surface.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If selectionStarted Then
            Select Case selectMode
                Case SelectModes.Lasso
                    selectPath.AddLine(lastMousePos, e.Location)
                    lastMousePos = e.Location
                Case SelectModes.Ellipse
                    Dim selectPathBounds As Rectangle = Rectangle.Round(selectPath.GetBounds)
                    adjustInflateRect(selectPathBounds)
                    fitRectInSurface(selectPathBounds, processedSurface)
                    backSurface.Draw(New Rectangle(directDrawRect.Left + selectPathBounds.Left, directDrawRect.Top + selectPathBounds.Top, selectPathBounds.Width, selectPathBounds.Height), processedSurface, Rectangle.Round(selectPathBounds), CType(32, DrawFlags))

                    selectPath.Reset()
                    ' Width and height may be negative when the cursor is above or left of the
                    ' anchor.
                    selectPath.AddEllipse(lastMousePos.X, lastMousePos.Y, e.Location.X - lastMousePos.X, e.Location.Y - lastMousePos.Y)
                Case SelectModes.Rectangle
                    Dim selectPathBounds As Rectangle = Rectangle.Round(selectPath.GetBounds)
                    adjustInflateRect(selectPathBounds)
                    fitRectInSurface(selectPathBounds, processedSurface)
                    backSurface.Draw(New Rectangle(directDrawRect.Left + selectPathBounds.Left, directDrawRect.Top + selectPathBounds.Top, selectPathBounds.Width, selectPathBounds.Height), processedSurface, Rectangle.Round(selectPathBounds), CType(32, DrawFlags))

                    selectPath.Reset()
                    ' Normalized with Min and Abs: anchor (50,40) and cursor (20,70) give the
                    ' rectangle (20,40,30,30).
                    selectPath.AddRectangle(New Rectangle(Math.Min(e.Location.X, lastMousePos.X), Math.Min(e.Location.Y, lastMousePos.Y), Math.Abs(e.Location.X - lastMousePos.X), Math.Abs(e.Location.Y - lastMousePos.Y)))
            End Select

            DrawOutline()
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' While Shift drives the selection, a real mouse release is ignored until Shift is let go.
        If Not ctrlKeyPressed Then
            If selectionStarted Then
                selectionStarted = False
                Me.Timer1.Stop()
                removeRedEye()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marching-ants outline: a solid pen and a dashed pen of opposite colors are drawn over the
    ''' same path, and the colors swap with the clock.
    ''' </summary>
    Private Sub DrawOutline()
        'Draw the dashed outline (using directx)

        Dim sw As Boolean
        Dim ms As Long = Date.Now.Millisecond

        ' Millisecond ranges 251–500 and 751–999 give True and the rest give False, so the phase
        ' changes every quarter second.
        sw = (ms > 250 AndAlso ms <= 500) OrElse ms > 750

        ' It is True here, so the lasso branch below draws the whole path.
        Dim needsInvalidation As Boolean = True

        If sw <> Me.invertOutline Then
            Me.invertOutline = sw
            needsInvalidation = True
        End If

        If Me.invertOutline Then
            Me.penSolid.Color = System.Drawing.Color.Black
            Me.penDashed.Color = System.Drawing.Color.White
        Else
            Me.penSolid.Color = System.Drawing.Color.White
            Me.penDashed.Color = System.Drawing.Color.Black
        End If

        Try
            Dim hdc As IntPtr = backSurface.GetDc()
            Dim g As Graphics = Graphics.FromHdc(hdc)
            ' Shifts image coordinates to screen coordinates on the back surface, including the
            ' negative picture box offset when the panel is scrolled.
            g.TranslateTransform(directDrawRect.Left + Math.Min(PictureBox1.Bounds.X, 0), directDrawRect.Top + Math.Min(PictureBox1.Bounds.Y, 0))

            Select Case selectMode
                Case SelectModes.Lasso
                    If needsInvalidation Then
                        g.DrawPath(penSolid, selectPath)
                        g.DrawPath(penDashed, selectPath)
                    Else
                        If selectPath.PointCount > 3 Then
                            Dim points() As PointF = selectPath.PathPoints
                            g.DrawLine(penSolid, points(points.Length - 2), points(points.Length - 1))
                            g.DrawLine(penDashed, points(points.Length - 2), points(points.Length - 1))
                        End If
                    End If
                Case SelectModes.Ellipse, SelectModes.Rectangle
                    g.DrawPath(penSolid, selectPath)
                    g.DrawPath(penDashed, selectPath)
            End Select

            g.Dispose()
            ' The DC has to be released before the surface can be used as a blit source below.
            backSurface.ReleaseDc(hdc)

            'Draw the backsurface onto the primarysurface.
            Dim panelRect As Rectangle = Panel1.RectangleToScreen(New Rectangle(New Point(0, 0), Panel1.ClientSize))
            fitRectInSurface(panelRect, primarySurface)
            primarySurface.Draw(panelRect, backSurface, panelRect, DrawFlags.Wait)

        Catch ex As SurfaceLostException
            InitializeDirectX()
        End Try
    End Sub

    ''' <summary>
    ''' Clips Rect to the surface bounds, for example (-5,10,20,20) becomes (0,10,15,20). The right
    ''' and bottom edges are cut back to the surface width and height.
    ''' </summary>
    Private Sub fitRectInSurface(ByRef Rect As Rectangle, ByVal surface As Surface)
        If Rect.X < 0 Then
            Rect.Width = Rect.Width + Rect.X
            Rect.X = 0
        End If
        If Rect.Y < 0 Then
            Rect.Height = Rect.Height + Rect.Y
            Rect.Y = 0
        End If
        If Rect.Right > surface.SurfaceDescription.Width Then
            Rect.Width = surface.SurfaceDescription.Width - Rect.X
        End If
        If Rect.Bottom > surface.SurfaceDescription.Height Then
            Rect.Height = surface.SurfaceDescription.Height - Rect.Y
        End If
    End Sub

    ''' <summary>
    ''' When the picture box is scrolled (negative bounds), the left or top edge is moved by that
    ''' offset while the far edge stays put. Bounds.X = -100 turns X=300, Width=50 into X=200,
    ''' Width=150. The result is then widened 2 pixels on every side.
    ''' </summary>
    Private Sub adjustInflateRect(ByRef rect As Rectangle)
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

    Private Sub ToolStripButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the edited image over the source file, keeping its original EXIF properties and JPEG
    ''' quality, then closes with DialogResult.Yes.
    ''' </summary>
    Private Sub ToolStripButtonCrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCrop.Click
        'Disable buttons --> Prevents error (Sharing violation) in saveJPEG().
        Me.ToolStripButtonCrop.Enabled = False
        Me.ToolStripButtonCancel.Enabled = False

        'Saving process
        'Set the exif data
        origPropItems.setPropertyItems(processedImage)
        'Reset Pixel and Length Dimensions
        Dim exifData As New Exif(processedImage)
        ' Updates the stored pixel dimensions and thumbnail to match processedImage before it is
        ' saved.
        exifData.SetSizeAndThumbnail()
        SaveJPEG(processedImage, fileName, origPropItems.Quality)


        'Return the image
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    ''' <summary>
    ''' Redraws the outline so it keeps marching even while the mouse is still.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.DrawOutline()
    End Sub

    'Remove RedEye
    Private Sub removeRedEye()
        ' Keeps the pre-edit state for undo, then paints grayscale pixels into processedImage only
        ' inside the selection path.
        undoImage.Dispose()
        undoImage = processedImage.Clone
        Dim g As Graphics = Graphics.FromImage(processedImage)
        g.SetClip(selectPath)

        g.DrawImage(bwImage, 0, 0)

        grph.Dispose()
        PictureBox1.Image.Dispose()
        ' The picture box gets its own clone, so disposing of its image never disposes of
        ' processedImage.
        PictureBox1.Image = processedImage.Clone
        grph = Graphics.FromImage(PictureBox1.Image)

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Swaps the displayed image and the undo slot, so a second undo restores the undone edit.
    ''' </summary>
    Private Sub undoRedEye()
        processedImage.Dispose()
        processedImage = undoImage.Clone
        Dim temp As Bitmap = PictureBox1.Image
        ' The picture box takes the undo bitmap itself, and the old display image becomes the new
        ' undo state.
        PictureBox1.Image = undoImage
        grph.Dispose()
        grph = Graphics.FromImage(PictureBox1.Image)

        undoImage = temp
    End Sub

    Private Sub ToolStripButtonUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonUndo.Click
        undoRedEye()
    End Sub

    ''' <summary>
    ''' Copies the visible part of processedImage into processedSurface and onto the back surface at
    ''' its screen position. This gives a clean base for the outline.
    ''' </summary>
    Private Sub updateProcessedSurface()
        'Update the starting location of the directDrawRect
        directDrawRect = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        ' A positive offset means the picture box is centered inside the panel; the visible size
        ' is capped at the picture box size.
        If (PictureBox1.Left > 0) Then
            directDrawRect.X += PictureBox1.Left
        End If
        If (PictureBox1.Width < directDrawRect.Width) Then
            directDrawRect.Width = PictureBox1.Width
        End If
        If (PictureBox1.Top > 0) Then
            directDrawRect.Y += PictureBox1.Top
        End If
        If (PictureBox1.Height < directDrawRect.Height) Then
            directDrawRect.Height = PictureBox1.Height
        End If

        'Update and store the new processedSurface
        With descriptionSurface
            ' processedSurface covers the panel's client area.
            .Width = Panel1.ClientRectangle.Width
            .Height = Panel1.ClientRectangle.Height
        End With

        ' Scroll offset into the image: Bounds.X = -120 gives 120, and a centered picture box
        ' gives 0.
        Dim pictureBoxLeft As Short = Math.Max(0 - PictureBox1.Bounds.X, 0)
        Dim pictureBoxTop As Short = Math.Max(0 - PictureBox1.Bounds.Y, 0)
        Dim width As Short = directDrawRect.Width
        Dim height As Short = directDrawRect.Height

        Dim bmpImage As New Surface(processedImage, descriptionImage, GraphicsCard)
        processedSurface = New Surface(descriptionSurface, GraphicsCard)
        Dim rect As Rectangle = New Rectangle(0, 0, width, height)
        ' Copies the visible window of the full-image surface to (0,0) of processedSurface.
        processedSurface.Draw(rect, bmpImage, New Rectangle(pictureBoxLeft, pictureBoxTop, width, height), DrawFlags.DoNotWait)

        ' Places the clean image on the back surface at directDrawRect, beneath where the outline
        ' will be drawn.
        backSurface.Draw(directDrawRect, processedSurface, rect, CType(32, DrawFlags))
    End Sub

#Region "Cursor Setup/Movement Functions"

    ''' <summary>
    ''' Selection shape used by the mouse handlers and DrawOutline.
    ''' </summary>
    Enum SelectModes
        Ellipse
        Rectangle
        Lasso
    End Enum

    ''' <summary>
    ''' Each shape button clears the other two so only one appears checked.
    ''' </summary>
    Private Sub ToolStripButtonEllipse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonEllipse.Click
        Me.ToolStripButtonRectangle.Checked = False
        Me.ToolStripButtonLasso.Checked = False
        selectMode = SelectModes.Ellipse
    End Sub

    Private Sub ToolStripButtonRectangle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRectangle.Click
        Me.ToolStripButtonEllipse.Checked = False
        Me.ToolStripButtonLasso.Checked = False
        selectMode = SelectModes.Rectangle
    End Sub

    Private Sub ToolStripButtonLasso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonLasso.Click
        Me.ToolStripButtonEllipse.Checked = False
        Me.ToolStripButtonRectangle.Checked = False
        selectMode = SelectModes.Lasso
    End Sub

#End Region


End Class
End Namespace
