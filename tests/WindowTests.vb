Imports System.IO
Imports PhotoStamper
Imports Xunit

''' <summary>
''' 003's other windows, each created as its caller creates it, doing its job on a photo.
''' </summary>
Public Class WindowTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own new folder, which Dispose removes with everything in it.
    ''' </summary>
    Private ReadOnly folder As String = NewFolder()
    Private ReadOnly photo As String = Path.Combine(folder, "eye.jpg")

    Public Sub New()
        ' A sky-blue photo with a red eye in its middle, and an EXIF orientation (upright).
        MakeJpeg(photo, 200, 150, 1)
        Using image As New Bitmap(photo)
            Using g As Graphics = Graphics.FromImage(image)
                g.FillEllipse(Brushes.Red, 90, 65, 20, 20)
            End Using
            ' The EXIF read from the source supplies the quality that SaveJPEG is given.
            Dim exifData As New ExifLib.Exif(image)
            ' The result is saved beside the photo, because GDI+ keeps the source file locked
            ' while the Bitmap loaded from it is alive.
            PhotoStamper.PhotoStamper.SaveJPEG(image, photo & ".new", exifData.GetPropertyItems().Quality)
        End Using
        ' The copy waits until the Bitmap is disposed and the lock is gone. The ".new" file is
        ' kept so the red-eye test can restore the unedited photo.
        File.Copy(photo & ".new", photo, True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    Private Function Center() As Color
        Using image As New Bitmap(photo)
            ' (100, 75) is the centre of the 200x150 photo, inside the eye drawn over 90–110 by
            ' 65–85.
            Return image.GetPixel(100, 75)
        End Using
    End Function

    Private Shared Function HasOrientation(ByVal file As String) As Boolean
        Using image As New Bitmap(file)
            ' &H112 is the EXIF Orientation tag (274), which every edit here is expected to keep.
            Return image.PropertyIdList.Contains(&H112)
        End Using
    End Function

    <Fact>
    Public Sub ExifWindowAndPhotoInfoWriteTheTitleAndKeepTheRest()
        Using window As New ExifWindow(photo)
            window.Show()
            window.TextBoxTitle.Text = "Beach"
            window.TextBoxCopyright.Text = "Ann"
            window.OK_Button.PerformClick()
            ' Yes is the result a window gives once it has written the photo.
            Assert.Equal(DialogResult.Yes, window.DialogResult)
        End Using
        Using info As New PhotoInfoForm(photo)
            info.Show()
            Assert.Equal("Beach", info.TextBoxTitle.Text)
            Assert.Equal("Ann", info.TextBoxCopyright.Text)
            info.TextBoxDescription.Text = "Sunset"
            info.OK_Button.PerformClick()
            Assert.Equal(DialogResult.Yes, info.DialogResult)
        End Using
        Using image As New Bitmap(photo)
            ' The description written by PhotoInfoForm is read back through ExifLib, independently
            ' of the windows.
            Assert.Equal("Sunset", New ExifLib.Exif(image).Description)
        End Using
        Assert.True(HasOrientation(photo))
    End Sub

    <Fact>
    Public Sub ResizeWindowScalesThePhotoAndKeepsItsExif()
        ' The size passed in is the photo's own, 200x150; the values below halve it.
        Using window As New ResizeWindow(photo, New Size(200, 150))
            window.Show()
            window.NumericUpDownWpix.Value = 100
            window.NumericUpDownHpix.Value = 75
            window.OK_Button.PerformClick()
            Assert.Equal(DialogResult.Yes, window.DialogResult)
        End Using
        Using image As New Bitmap(photo)
            Assert.Equal(New Size(100, 75), image.Size)
        End Using
        Assert.True(HasOrientation(photo))
        ' A square photo's presets are the taller size, and so are their labels.
        Using square As New ResizeWindow(photo, New Size(150, 150))
            square.Show()
            square.RadioButton640.Checked = True
            Assert.StartsWith(square.LabelSize.Text.Replace(" pixels", ""), square.RadioButton640.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Drags a selection over the red eye, as the mouse does on the window's picture.
    ''' </summary>
    Private Shared Sub DragOverTheEye(ByVal window As Form, ByVal down As String, ByVal move As String, ByVal up As String)
        ' The search goes through nested controls, and the first match is used.
        Dim picture As Control = window.Controls.Find("PictureBox1", True)(0)
        ' Down at (85, 60), through the centre, and up at (115, 90) gives a 30x30 selection
        ' enclosing the 20x20 eye at 90–110 by 65–85. The handler names are passed in because the
        ' two windows name theirs differently.
        Member(window, down, picture, New MouseEventArgs(MouseButtons.Left, 1, 85, 60, 0))
        Member(window, move, picture, New MouseEventArgs(MouseButtons.Left, 0, 100, 75, 0))
        Member(window, move, picture, New MouseEventArgs(MouseButtons.Left, 0, 115, 90, 0))
        Member(window, up, picture, New MouseEventArgs(MouseButtons.Left, 1, 115, 90, 0))
    End Sub

    <Fact>
    Public Sub RedEyeWindowsTurnTheRedInsideTheSelectionGrey()
        Using window As New RedEyeWindow(photo)
            window.Show()
            ' The undo bitmap is taken before the drag, to check afterwards that it was disposed.
            Dim firstUndo As Bitmap = Member(window, "undoImage")
            DragOverTheEye(window, "PictureBox1_MouseDown", "PictureBox1_MouseMove", "PictureBox1_MouseUp")
            ' The undo step it replaces is let go.
            Assert.Throws(Of ArgumentException)(Function() firstUndo.Width)
            ' The photo file is checked after this click, so the click is what writes the result.
            window.ToolStripButtonCrop.PerformClick()
        End Using
        Dim grey As Color = Center()
        ' The pure red eye had R 255 and G 0. Grey needs R and G within 30 of each other and R
        ' below 200.
        Assert.True(Math.Abs(CInt(grey.R) - grey.G) < 30 AndAlso grey.R < 200)
        Assert.True(HasOrientation(photo))

        ' Putting the unedited photo back gives PhotoEditorForm a red eye to work on again.
        File.Copy(photo & ".new", photo, True)
        Using editor As New PhotoEditorForm(photo)
            editor.Show()
            DragOverTheEye(editor, "PictureBoxFrame_Mousedown", "PictureBoxFrame_Mousemove", "PictureBoxFrame_Mouseup")
            editor.ToolStripButtonCrop.PerformClick()
        End Using
        grey = Center()
        Assert.True(Math.Abs(CInt(grey.R) - grey.G) < 30 AndAlso grey.R < 200)
    End Sub

    <Fact>
    Public Sub ShiftStartsTheSelectionAtTheCursorOnThePicture()
        ' A photo larger than the screen, scrolled on.
        MakeJpeg(photo, 2000, 1500)
        For Each window As Tuple(Of Form, String, String) In {Tuple.Create(Of Form, String, String)(New RedEyeWindow(photo), "RedEyeWindow_KeyDown", "lastMousePos"),
                                                              Tuple.Create(Of Form, String, String)(New PhotoEditorForm(photo), "PhotoEditorForm_KeyDown", "lastmouselocation")}
            Using editor As Form = window.Item1
                editor.Show()
                Dim picture As Control = editor.Controls.Find("PictureBox1", True)(0)
                CType(picture.Parent, Panel).AutoScrollPosition = New Point(100, 80)
                ' PointToScreen goes through the scrolled picture, so the expected (240, 230) is
                ' in picture coordinates, not panel coordinates.
                Cursor.Position = picture.PointToScreen(New Point(240, 230))
                ' A Shift press is delivered straight to the window's key handler.
                Member(editor, window.Item2, editor, New KeyEventArgs(Keys.ShiftKey))
                Assert.Equal(New Point(240, 230), Member(editor, window.Item3))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub MessageBoxFormAnswersWithTheButtonPressed()
        For Each answer As Tuple(Of String, DialogResult) In {Tuple.Create("Yes_Button", DialogResult.Yes), Tuple.Create("NoAll_Button", DialogResult.No),
                                                              Tuple.Create("Cancel_Button", DialogResult.Cancel)}
            Using box As New MessageBoxForm("Replace?", "File exists", MessageBoxForm.MessageBoxIconKind.Question, CType(62, PhotoStamper.MessageBoxPro.Buttons), 1)
                box.Show()
                ' Each button is found by name among the nested controls.
                CType(box.Controls.Find(answer.Item1, True)(0), Button).PerformClick()
                Assert.Equal(answer.Item2, box.DialogResult)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ColorAdjustFormWritesTheBrighterPhoto()
        Dim before As Color = Center()
        Using adjust As New ColorAdjustForm(photo)
            adjust.Show()
            ' Setting Value raises ValueChanged when the value changes, which is what refreshes
            ' the preview.
            Dim brightness As TrackBar = Member(adjust, "_sliderBright")
            brightness.Value = 40
            Dim preview As Bitmap = adjust.PictureBox1.Image
            ' The pixel three in from the bottom-right corner lies in the sky-blue area, away from
            ' the eye.
            Assert.True(preview.GetPixel(preview.Width - 3, preview.Height - 3).B > 200)
            CType(Member(adjust, "_OK_Button"), Button).PerformClick()
            Assert.Equal(DialogResult.Yes, adjust.DialogResult)
        End Using
        Dim after As Color = Center()
        ' The eye's green starts near 0, so brightening has to raise it by more than 60.
        Assert.True(after.G > before.G + 60)
        Assert.True(HasOrientation(photo))
    End Sub

    <Fact>
    Public Sub MessageDialogAnswersWithTheChoiceOfTheButton()
        For Each answer As Tuple(Of String, MessageDialog.DialogChoice) In {Tuple.Create("yesButton", MessageDialog.DialogChoice.Yes),
                Tuple.Create("yesAllButton", MessageDialog.DialogChoice.YesToAll), Tuple.Create("noButton", MessageDialog.DialogChoice.No),
                Tuple.Create("noAllButton", MessageDialog.DialogChoice.NoToAll)}
            Using dialog As New MessageDialog("Replace?", "File exists", MessageDialog.MessageIcon.Custom, CType(62, MessageDialog.DialogChoice), 1)
                dialog.Show()
                CType(Member(dialog, answer.Item1), Button).PerformClick()
                ' The choice is read from the dialog's result field, not from DialogResult.
                Assert.Equal(answer.Item2, Member(dialog, "result"))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub MessageBoxesAskedForNoButtonsOpenWithNone()
        For Each box As Form In {New MessageBoxForm("Wait", "Busy", MessageBoxForm.MessageBoxIconKind.Information, 0, 1),
                                 New PhotoStamper.MessageBoxPro("Wait", "Busy", PhotoStamper.MessageBoxPro.Icons.Information, 0, 1),
                                 New MessageDialog("Wait", "Busy", MessageDialog.MessageIcon.Information, 0, 1)}
            Using box
                box.Show()
                ' Only the children of each of the form's direct controls are searched, and any
                ' visible button among them fails the test.
                Assert.Empty(box.Controls.Cast(Of Control)().SelectMany(Function(panel) panel.Controls.OfType(Of Button)()).Where(Function(button) button.Visible))
            End Using
        Next
    End Sub

End Class
