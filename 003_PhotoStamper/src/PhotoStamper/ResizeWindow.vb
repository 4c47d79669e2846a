' Provides a dialog for resizing one image file in place, choosing either a fixed preset size or a
' width and height in pixels or percent. The constructor records the original size and aspect
' ratio. The preset radio buttons and the NumericUpDown handlers keep newWidth and newHeight
' current, and showSize redraws the size label and the arrow preview from them. The
' keepProportions flag links width and height; handlers clear it briefly while they set the
' partner box, which stops the two ValueChanged handlers from triggering each other without end.
' OK_Button_Click then redraws the source at newWidth by newHeight, carries its property items
' across, and saves over the same file.
Namespace PhotoStamper
Public Class ResizeWindow
    Dim fileName As String
    ''' <summary>
    ''' Starts False so the box values set in the constructor do not cascade; the constructor sets
    ''' it True only at its very end.
    ''' </summary>
    Dim keepProportions As Boolean = False
    Dim origImageSize As Size
    Dim ratio As Double
    ''' <summary>
    ''' Target size read by OK_Button_Click; assigning a Decimal box value to these Short fields
    ''' rounds it to a whole number.
    ''' </summary>
    Dim newWidth, newHeight As Short
    Dim leftBmp, rightBmp, upBmp, downBmp As Image


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Moving focus to the button makes a NumericUpDown that is still being edited commit its
        ' typed text, so its ValueChanged handler updates newWidth or newHeight before they are
        ' used.
        OK_Button.Focus()
        OK_Button.Enabled = False
        Cancel_Button.Enabled = False

        Dim Image As Bitmap
        Dim g As Graphics

        Dim inMemory As System.IO.MemoryStream = loadImageInMemory(fileName)
        ' The stream stays open until after the save, because a GDI+ bitmap built from a stream
        ' needs that stream for its whole lifetime.
        Dim bmp As Bitmap = Bitmap.FromStream(inMemory)

        Image = New Bitmap _
            (newWidth, newHeight, Imaging.PixelFormat.Format24bppRgb)

        g = Graphics.FromImage(Image)
        setGraphicsQuality(g)
        ' The whole source is stretched into the target rectangle. A preset therefore changes the
        ' aspect ratio of any photo that is not 4:3, for example 3000 x 2000 becomes 1024 x 768.
        g.DrawImage(bmp, New Rectangle(0, 0, newWidth, newHeight), _
                    0, 0, bmp.Width, bmp.Height, GraphicsUnit.Pixel)

        Dim srcExif As Exif = New Exif(bmp)
        Dim read As Exif.PropertyItems = srcExif.GetPropertyItems()
        ' The property items are copied onto the new bitmap before SetSizeAndThumbnail runs on it
        ' and before it is saved.
        read.SetPropertyItems(Image)

        Dim newExif As Exif = New Exif(Image)
        newExif.SetSizeAndThumbnail()

        SaveJPEG(Image, fileName, read.Quality)
        g.Dispose()
        Image.Dispose()
        bmp.Dispose()
        inMemory.Close()
        DialogResult = Windows.Forms.DialogResult.Yes
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        LabelUnits1.Text = ComboBox1.Text
        LabelUnits2.Text = ComboBox1.Text

        ' The lock is saved and cleared so that the converted values below do not push one
        ' dimension into the other.
        Dim t As Boolean = keepProportions
        keepProportions = False
        If ComboBox1.Text.Equals("%") Then
            ' Setting a percent box also fires its handler, which writes the pixel box back. For
            ' example, 1000 px of a 4000 px width gives 25%, and the handler writes back 1000.
            NumericUpDownWproc.Value = NumericUpDownWpix.Value * 100 / origImageSize.Width
            NumericUpDownHproc.Value = NumericUpDownHpix.Value * 100 / origImageSize.Height

            ' When the percent rounds to 100, the exact original pixel size is restored, so a
            ' rounded percent cannot leave the size a pixel off.
            If Math.Round(NumericUpDownWproc.Value).Equals(CDec(100)) Then
                NumericUpDownWpix.Value = origImageSize.Width
            End If
            If Math.Round(NumericUpDownHproc.Value).Equals(CDec(100)) Then
                NumericUpDownHpix.Value = origImageSize.Height
            End If
        Else
            NumericUpDownWpix.Value = NumericUpDownWproc.Value * origImageSize.Width / 100
            NumericUpDownHpix.Value = NumericUpDownHproc.Value * origImageSize.Height / 100
        End If

        switchBoxes()
        keepProportions = t
    End Sub

    Private Sub switchBoxes()
        Dim b As Boolean = ComboBox1.Text.Equals("%")
        NumericUpDownWproc.Visible = b
        NumericUpDownHproc.Visible = b
        NumericUpDownWpix.Visible = Not b
        NumericUpDownHpix.Visible = Not b
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonArbtr.CheckedChanged
        ComboBox1.Enabled = RadioButtonArbtr.Checked
        NumericUpDownWpix.Enabled = RadioButtonArbtr.Checked
        NumericUpDownHpix.Enabled = RadioButtonArbtr.Checked
        NumericUpDownWproc.Enabled = RadioButtonArbtr.Checked
        NumericUpDownHproc.Enabled = RadioButtonArbtr.Checked

        If RadioButtonArbtr.Checked Then
            ' On switching to free sizing, the target size is taken again from the pixel boxes,
            ' which a preset may have left behind.
            newWidth = NumericUpDownWpix.Value
            newHeight = NumericUpDownHpix.Value
            showSize()
        End If
    End Sub

    Sub New(ByVal fileName As String, ByVal _size As Size)
        origImageSize = _size
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        leftBmp = My.Resources.ResizeArrow
        ' Derives three more arrows from one resource: a mirror image, a quarter turn, and that
        ' quarter turn turned through a half turn.
        rightBmp = leftBmp.Clone
        rightBmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
        upBmp = leftBmp.Clone
        upBmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        downBmp = upBmp.Clone
        downBmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
        Me.fileName = fileName
        Me.Text = Me.Text + " " + System.IO.Path.GetFileName(Me.fileName)
        NumericUpDownWpix.Value = _size.Width
        NumericUpDownHpix.Value = _size.Height
        NumericUpDownWpix.Maximum = NumericUpDownWproc.Maximum * _size.Width / 100
        NumericUpDownHpix.Maximum = NumericUpDownHproc.Maximum * _size.Height / 100

        ' Width divided by height, as a Double. The locked pixel handlers use it, for example 4000
        ' x 3000 gives 1.333, so a width of 800 gives a height of 600.
        ratio = _size.Width / _size.Height
        ' Square and portrait pictures show the preset labels with width and height swapped, as
        ' their presets are the taller variant.
        If ratio <= 1 Then
            switchDimentions(RadioButton1600)
            switchDimentions(RadioButton1024)
            switchDimentions(RadioButton640)
            switchDimentions(RadioButton320)
        End If
        ' Selecting the first unit fires ComboBox1_SelectedIndexChanged, which sets the unit
        ' labels and the visible boxes while the lock is still off.
        ComboBox1.SelectedIndex = 0
        keepProportions = True
    End Sub

    Private Sub switchDimentions(ByVal rb As RadioButton)
        Dim parts As String() = rb.Text.Split()
        ' Splits on whitespace, so parts(1) is the "x". For example, "1600 x 1200 pixels" becomes
        ' "1200 x 1600" followed by the rest of the text. The swapped prefix has the same length
        ' as the original one, so Substring cuts at the right place.
        Dim txt As String = parts(2) + " x " + parts(0)
        rb.Text = txt + rb.Text.Substring(txt.Length)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If RadioButtonArbtr.Checked Then
            keepProportions = Not keepProportions
            If (keepProportions) Then
                PictureBox1.Image = My.Resources.lock
                ' When the lock is turned on, the handler of the focused box is run again so the
                ' other dimension follows at once. The handlers ignore their arguments, so Nothing
                ' is passed.
                If (NumericUpDownHpix.Focused()) Then
                    NumericUpDownH_ValueChanged(Nothing, Nothing)
                ElseIf (NumericUpDownWpix.Focused()) Then
                    NumericUpDownW_ValueChanged(Nothing, Nothing)
                ElseIf (NumericUpDownWproc.Focused()) Then
                    NumericUpDownWproc_ValueChanged(Nothing, Nothing)
                ElseIf (NumericUpDownHproc.Focused()) Then
                    NumericUpDownHproc_ValueChanged(Nothing, Nothing)
                End If
            Else
                PictureBox1.Image = My.Resources.unlock
            End If
        End If
    End Sub

    Private Sub NumericUpDownW_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownWpix.ValueChanged
        newWidth = NumericUpDownWpix.Value
        If (keepProportions) Then
            keepProportions = False
            ' The result is clamped to the box limits, because an out-of-range Value would throw.
            ' With the lock cleared, the height handler takes its else branch and refreshes the
            ' display.
            NumericUpDownHpix.Value = Math.Min(NumericUpDownHpix.Maximum, Math.Max(NumericUpDownHpix.Minimum, NumericUpDownWpix.Value / ratio))
            keepProportions = True
        Else
            showSize()
        End If
    End Sub

    Private Sub NumericUpDownH_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownHpix.ValueChanged
        newHeight = NumericUpDownHpix.Value
        If (keepProportions) Then
            keepProportions = False
            NumericUpDownWpix.Value = Math.Min(NumericUpDownWpix.Maximum, Math.Max(NumericUpDownWpix.Minimum, NumericUpDownHpix.Value * ratio))
            keepProportions = True
        Else
            showSize()
        End If
    End Sub

    Private Sub NumericUpDownWproc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownWproc.ValueChanged
        If Math.Round(NumericUpDownWproc.Value).Equals(CDec(100)) Then
            NumericUpDownWpix.Value = origImageSize.Width
        Else
            ' Writing the pixel box fires its handler, which sets newWidth and, while locked, also
            ' the height.
            NumericUpDownWpix.Value = NumericUpDownWproc.Value * origImageSize.Width / 100
        End If
        If (keepProportions) Then
            ' Setting the partner percent fires its handler, which writes this box back with the
            ' same value. No further event fires, so the chain stops.
            NumericUpDownHproc.Value = NumericUpDownWproc.Value
        End If
    End Sub

    Private Sub NumericUpDownHproc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownHproc.ValueChanged
        If Math.Round(NumericUpDownHproc.Value).Equals(CDec(100)) Then
            NumericUpDownHpix.Value = origImageSize.Height
        Else
            NumericUpDownHpix.Value = NumericUpDownHproc.Value * origImageSize.Height / 100
        End If
        If (keepProportions) Then
            NumericUpDownWproc.Value = NumericUpDownHproc.Value
        End If
    End Sub

    Private Sub showCanvas()
        Try
            With Graphics.FromImage(PictureBox2.Image)
                Using canvas As Image = My.Resources.ResizeCanvas
                    .DrawImageUnscaled(canvas, 0, 0)
                End Using
                ' The horizontal arrow pair swaps sides for growing and shrinking, and none is
                ' drawn when the width is unchanged. The vertical pair below works the same way.
                If newWidth > origImageSize.Width Then
                    .DrawImageUnscaled(leftBmp, 9, 40)
                    .DrawImageUnscaled(rightBmp, 60, 40)
                ElseIf newWidth < origImageSize.Width Then
                    .DrawImageUnscaled(rightBmp, 9, 40)
                    .DrawImageUnscaled(leftBmp, 60, 40)
                End If

                If newHeight > origImageSize.Height Then
                    .DrawImageUnscaled(upBmp, 39, 13)
                    .DrawImageUnscaled(downBmp, 39, 59)
                ElseIf newHeight < origImageSize.Height Then
                    .DrawImageUnscaled(downBmp, 39, 13)
                    .DrawImageUnscaled(upBmp, 39, 59)
                End If
                PictureBox2.Refresh()
                ' Exceptions from drawing are swallowed, so a failed preview does not stop the
                ' dialog.
                .Dispose()
            End With
        Catch ex As Exception
            'Problems With GDI +
        End Try
    End Sub

    Private Sub showSize()
        LabelSize.Text = getImageSizeText(newWidth, newHeight)
        showCanvas()
    End Sub

    Private Sub RadioButton1600_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1600.CheckedChanged
        If RadioButton1600.Checked Then
            ' Only a strictly wider image gets the landscape preset. A square image gets the
            ' portrait one, which matches the label swap for a ratio of 1 or less in the
            ' constructor.
            If (origImageSize.Width > origImageSize.Height) Then
                newWidth = 1600
                newHeight = 1200
            Else
                newWidth = 1200
                newHeight = 1600
            End If
            showSize()
        End If
    End Sub

    Private Sub RadioButton1024_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1024.CheckedChanged
        If RadioButton1024.Checked Then
            If (origImageSize.Width > origImageSize.Height) Then
                newWidth = 1024
                newHeight = 768
            Else
                newWidth = 768
                newHeight = 1024
            End If
            showSize()
        End If
    End Sub

    Private Sub RadioButton640_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton640.CheckedChanged
        If RadioButton640.Checked Then
            If (origImageSize.Width > origImageSize.Height) Then
                newWidth = 640
                newHeight = 480
            Else
                newWidth = 480
                newHeight = 640
            End If
            showSize()
        End If
    End Sub

    Private Sub RadioButton320_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton320.CheckedChanged
        If RadioButton320.Checked Then
            If (origImageSize.Width > origImageSize.Height) Then
                newWidth = 320
                newHeight = 240
            Else
                newWidth = 240
                newHeight = 320
            End If
            showSize()
        End If
    End Sub
    ''' <summary>
    ''' Applied before DrawImage so that scaling uses high-quality bicubic interpolation.
    ''' </summary>
    Private Shared Sub setGraphicsQuality(ByVal g As Graphics)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
    End Sub

    Private Shared Function getImageSizeText(ByVal width As Integer, ByVal height As Integer) As String
        ' For example, 1024 and 768 give "1024 x 768 pixels".
        Return width & " x " & height & " pixels"
    End Function
End Class
End Namespace
