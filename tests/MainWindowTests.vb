Imports System.IO
Imports System.Xml
Imports Xunit

''' <summary>
''' 003 PhotoStamper's main window, created as the program starts it. Under the test runner the
''' command line names the test assembly, so the window opens at the folder beside it.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Index 0 of the command line is the runner itself, so index 1 is taken; the test photos are
    ''' written into this same folder.
    ''' </summary>
    Private ReadOnly folder As String = Path.GetDirectoryName(Path.GetFullPath(Environment.GetCommandLineArgs()(1)))
    ''' <summary>
    ''' Mixed case on purpose; m4.jpeg is made as a photo too, but the window does not list it,
    ''' which the first test checks.
    ''' </summary>
    Private ReadOnly photos As String() = {"m1.jpg", "M2.JPG", "m3.png", "m4.jpeg"}
    Private window As PhotoStamper.PhotoStamper

    Public Sub New()
        ' This runs before every test, as xUnit makes a new instance for each, and Dispose removes
        ' the same five files afterwards.
        PointUpdatesAtThisMachine()
        For Each name As String In photos
            MakeJpeg(Path.Combine(folder, name), 64, 48)
        Next
        File.WriteAllText(Path.Combine(folder, "m5.txt"), "not a photo")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If window IsNot Nothing Then window.Dispose()
        For Each name As String In photos.Concat({"m5.txt"})
            ' File.Delete does nothing for a file that is already gone, so tests that delete
            ' m1.jpg or M2.JPG need not restore them.
            File.Delete(Path.Combine(folder, name))
        Next
    End Sub

    ''' <summary>
    ''' The main window as My.MyApplication creates it, shown so that it loads.
    ''' </summary>
    Private Function Start() As PhotoStamper.PhotoStamper
        ' The type is looked up by name and created with nonPublic set to True, so its access
        ' level does not matter.
        Dim application As Object = Activator.CreateInstance(GetType(PhotoStamper.PhotoStamper).Assembly.GetType("My.MyApplication"), True)
        ' OnCreateMainForm is the application-model step that builds the startup form, so the
        ' window comes from the same code as at program start.
        Member(application, "OnCreateMainForm")
        window = DirectCast(Member(application, "get_MainForm"), PhotoStamper.PhotoStamper)
        window.Show()
        Return window
    End Function

    Private Function Listed(ByVal form As PhotoStamper.PhotoStamper) As String()
        ' Ordinal order puts upper case first: "M2.JPG" sorts before "m1.jpg", as the first test
        ' expects.
        Return form.ImageListView1.Items.Cast(Of Manina.Windows.Forms.ImageListViewItem).Select(Function(i) Path.GetFileName(i.FileName)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub StartListsThePhotosOfTheFolderGiven()
        Dim form As PhotoStamper.PhotoStamper = Start()

        Assert.Same(form, PhotoStamper.PhotoStamper.objPhotoStamper)
        Assert.Equal(folder, form.ExpTree1.SelectedItem.Path)
        ' .jpg and .png in any case; not .jpeg, not other files.
        Assert.Equal({"M2.JPG", "m1.jpg", "m3.png"}, Listed(form))
        ' The count has a plural here; after two deletions the next test checks the singular "1
        ' image".
        Assert.Equal("3 images", form.StatusLabel.Text)
        Assert.Equal(3, form.Ribbon1.Tabs.Count)
    End Sub

    <Fact>
    Public Sub LoadImagesCountsAndReselectsTheLastPhoto()
        Dim form As PhotoStamper.PhotoStamper = Start()
        Dim photo As String = Path.Combine(folder, "m3.png")
        ' _lastSelectedFile is private, so reflection sets it, making LoadImages behave as if
        ' m3.png had been picked before the reload.
        Dim field As Reflection.FieldInfo = GetType(PhotoStamper.PhotoStamper).GetField("_lastSelectedFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        field.SetValue(form, photo)
        form.LoadImages()

        Assert.Equal({photo}, form.ImageListView1.SelectedItems.Cast(Of Manina.Windows.Forms.ImageListViewItem).Select(Function(i) i.FileName))
        Assert.Equal(photo, form.pictureBox1fileName)
        Assert.NotNull(form.PictureBox1.Image)

        ' Deleting two of the three listed photos leaves m3.png alone, since m4.jpeg is still not
        ' counted.
        File.Delete(Path.Combine(folder, "m1.jpg"))
        File.Delete(Path.Combine(folder, "M2.JPG"))
        form.LoadImages()
        Assert.Equal("1 image", form.StatusLabel.Text)
    End Sub

    <Fact>
    Public Sub ClosingSavesTheSettingsAndTheNextStartReadsThem()
        Dim form As PhotoStamper.PhotoStamper = Start()
        form.ImageListView1.ThumbnailSize = New Size(200, 200)
        form.RibbonButtonLockWorkspace.Checked = False
        form.Close()
        ' The settings file is under the user's local application data, so it outlives the closed
        ' window and is read by the second Start in this test.
        Dim saved As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PhotoStamper\settings.xml"
        Assert.True(File.Exists(saved))

        Dim again As PhotoStamper.PhotoStamper = Start()
        ' The saved thumbnail size comes back on the list and also sets the size slider to 200.
        Assert.Equal(New Size(200, 200), again.ImageListView1.ThumbnailSize)
        Assert.Equal(200, again.tbImageSize.Value)
        ' The workspace lock, unchecked on the ribbon before closing, is read back as the
        ' unchecked ContextSaveMenuItem.
        Assert.False(again.ContextSaveMenuItem.Checked)
        Assert.Equal(folder, again.ExpTree1.SelectedItem.Path)
        Assert.Equal(form.ClientSize, again.ClientSize)
    End Sub

    Private Function Select1(ByVal form As PhotoStamper.PhotoStamper, ByVal name As String) As String
        Dim photo As String = Path.Combine(folder, name)
        ' The selection is cleared first, so the named photo ends up the only one selected.
        form.ImageListView1.ClearSelection()
        form.ImageListView1.Items(name).Selected = True
        Return photo
    End Function

    Private Shared Function Orientation(ByVal photo As String) As Short
        Using image As New Bitmap(photo)
            ' 0x112 is the EXIF Orientation tag; its two value bytes are read as one short.
            Return BitConverter.ToInt16(image.GetPropertyItem(&H112).Value, 0)
        End Using
    End Function

    <Fact>
    Public Sub RotateRightTurnsTheSelectedPhotoUprightThenRight()
        ' m1.jpg is written again before Start, replacing the constructor's copy, so the window
        ' lists the version that carries orientation 6.
        MakeJpeg(Path.Combine(folder, "m1.jpg"), 64, 48, 6)
        Dim form As PhotoStamper.PhotoStamper = Start()
        Dim photo As String = Select1(form, "m1.jpg")

        form.RibbonButton13.PerformClick()

        ' Stored 64 x 48 to be shown turned right (6): upright it is 48 x 64, turned right again 64 x 48.
        Using rotated As New Bitmap(photo)
            Assert.Equal(New Size(64, 48), rotated.Size)
            ' The red corner, top left as stored, ends bottom right.
            Assert.True(rotated.GetPixel(60, 44).R > 200 AndAlso rotated.GetPixel(2, 2).R < 100)
        End Using
        ' The turn is now in the pixels, so the tag is reset to 1 (upright); had it stayed at 6, a
        ' viewer would turn the photo once more.
        Assert.Equal(1S, Orientation(photo))
        Assert.Equal(photo, form.pictureBox1fileName)
        Assert.Equal(New Size(64, 48), form.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub UndoTakesBackEachStepAndRedoMakesItAgain()
        Dim form As PhotoStamper.PhotoStamper = Start()
        Dim photo As String = Select1(form, "m3.png")
        Dim original As Byte() = File.ReadAllBytes(photo)
        form.RibbonButton13.PerformClick()
        Dim turned As Byte() = File.ReadAllBytes(photo)
        form.RibbonButton27.PerformClick()
        Dim turnedTwice As Byte() = File.ReadAllBytes(photo)

        form.UndoButton.PerformClick()
        ' Bytes are compared whole, so Undo must restore the file exactly rather than re-encode
        ' the image.
        Assert.Equal(turned, File.ReadAllBytes(photo))
        form.UndoButton.PerformClick()
        Assert.Equal(original, File.ReadAllBytes(photo))
        ' A third Undo finds no step left and leaves the file as it is.
        form.UndoButton.PerformClick()
        Assert.Equal(original, File.ReadAllBytes(photo))

        form.RedoButton.PerformClick()
        Assert.Equal(turned, File.ReadAllBytes(photo))
        ' A new change ends what Redo could make again.
        form.RibbonButton11.PerformClick()
        Dim turnedBack As Byte() = File.ReadAllBytes(photo)
        form.RedoButton.PerformClick()
        Assert.Equal(turnedBack, File.ReadAllBytes(photo))
        ' turnedBack differs from turnedTwice, so button 11 does not make the same change as
        ' button 27 did from the turned state.
        Assert.NotEqual(turnedTwice, turnedBack)
    End Sub

    ''' <summary>
    ''' Presses each key on the running window, as xdotool presses it on the display, returning the bytes of the
    ''' photos after each press.
    ''' </summary>
    Private Function PressKeys(ByVal form As PhotoStamper.PhotoStamper, ByVal photos As String(), ParamArray keys As String()) As List(Of Byte()())
        Dim after As New List(Of Byte()())
        ' -1 marks the first tick, which only focuses. With three keys there are five ticks and
        ' three snapshots, so after(i) holds the photos after keys(i).
        Dim pressed As Integer = -1
        Using timer As New Timer With {.Interval = 500}
            ' The first tick puts the focus on the thumbnails; each later one reads what the last key did, then
            ' presses the next.
            AddHandler timer.Tick, Sub()
                                       If pressed > 0 Then after.Add(photos.Select(Function(photo) File.ReadAllBytes(photo)).ToArray())
                                       If pressed = keys.Length Then
                                           ' Closing the form ends Application.Run below, which
                                           ' returns control to this function.
                                           form.Close()
                                           Return
                                       End If
                                       form.ImageListView1.Focus()
                                       ' WaitForExit makes sure xdotool has sent the key before
                                       ' pressed moves on; the key's effect is read on the next
                                       ' tick, half a second later.
                                       If pressed >= 0 Then Process.Start("xdotool", "key " & keys(pressed)).WaitForExit()
                                       pressed += 1
                                   End Sub
            timer.Start()
            ' The window's own message loop, which takes its shortcut keys.
            Application.Run(form)
        End Using
        Return after
    End Function

    <Fact>
    Public Sub KeysTurnOnlyTheSelectedPhotoAndUndoAndRedoIt()
        Dim form As PhotoStamper.PhotoStamper = Start()
        ' m1.jpg is index 1, so after(k)(1) is the selected photo after the k-th key, and indexes
        ' 0 and 2 are its neighbours.
        Dim photos As String() = {"M2.JPG", "m1.jpg", "m3.png"}.Select(Function(name) Path.Combine(folder, name)).ToArray()
        Dim original As Byte()() = photos.Select(Function(photo) File.ReadAllBytes(photo)).ToArray()
        Select1(form, "m1.jpg")

        Dim after As List(Of Byte()()) = PressKeys(form, photos, "ctrl+Right", "ctrl+z", "ctrl+y")

        ' Only the selected photo turns; its neighbours stay as they were.
        Assert.Equal({original(0), original(2)}, {after(0)(0), after(0)(2)})
        Assert.NotEqual(original(1), after(0)(1))
        ' ctrl+z brings m1.jpg back to its original bytes, and ctrl+y makes exactly the same turn
        ' again.
        Assert.Equal(original(1), after(1)(1))
        Assert.Equal(after(0)(1), after(2)(1))
    End Sub

    Private Shared Function Reddish(ByVal photo As Bitmap, ByVal area As Rectangle) As Integer
        Dim count As Integer = 0
        For x As Integer = area.Left To area.Right - 1
            For y As Integer = area.Top To area.Bottom - 1
                Dim c As Color = photo.GetPixel(x, y)
                ' AndAlso binds tighter than OrElse, so a pixel counts if it is orange-red (R over
                ' 180, B under 120) or dark (channel sum under 150). CInt keeps the sum out of
                ' Byte arithmetic, which would overflow past 255, as white's 765 would. Orange
                ' (255,165,0) and black count; SteelBlue (70,130,180), at R 70 and sum 380, does
                ' not.
                If c.R > 180 AndAlso c.B < 120 OrElse CInt(c.R) + c.G + c.B < 150 Then count += 1
            Next
        Next
        Return count
    End Function

    <Fact>
    Public Sub StampDrawsIntoTheCornerOfTheSelectedPhotoAndUndoTakesItBack()
        Dim form As PhotoStamper.PhotoStamper = Start()
        Dim photo As String = Select1(form, "m1.jpg")
        ' The photo is rewritten at 400 x 300 after it is selected, under the same name, so the
        ' stamp has room and the area checks below fit.
        MakeJpeg(photo, 400, 300)
        Dim original As Byte() = File.ReadAllBytes(photo)

        form.RibbonButton19.PerformClick()

        Using stamped As New Bitmap(photo)
            Assert.Equal(New Size(400, 300), stamped.Size)
            ' Orange text outlined in black, bottom right; the blue top right stays as it was.
            Assert.True(Reddish(stamped, New Rectangle(200, 270, 200, 30)) > 100)
            Assert.Equal(0, Reddish(stamped, New Rectangle(200, 0, 200, 100)))
        End Using
        form.UndoButton.PerformClick()
        ' Undo must give back the exact bytes from before the stamp, not just a similar image.
        Assert.Equal(original, File.ReadAllBytes(photo))
    End Sub

    <Fact>
    Public Sub StampLocationPicksTheCorner()
        Dim form As PhotoStamper.PhotoStamper = Start()
        ' stampLocation is private and shared, so reflection sets it with Nothing as the target.
        Dim location As Reflection.FieldInfo = GetType(PhotoStamper.PhotoStamper).GetField("stampLocation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Try
            location.SetValue(Nothing, PhotoStamper.PhotoStamper.StampLocations.TopLeft)
            Using photo As New Bitmap(400, 300), g As Graphics = Graphics.FromImage(photo)
                ' A plain SteelBlue fill counts as zero in Reddish, so any pixel counted can only
                ' come from the stamp.
                g.Clear(Color.SteelBlue)
                form.stampImage(False, photo, "01.02.2003 04:05", 3, Color.Orange, Color.Black)
                Assert.True(Reddish(photo, New Rectangle(0, 0, 200, 40)) > 100)
                Assert.Equal(0, Reddish(photo, New Rectangle(0, 150, 400, 150)))
            End Using
        Finally
            ' Put back to BottomRight, the corner the other stamp test expects, because the field
            ' outlives this window.
            location.SetValue(Nothing, PhotoStamper.PhotoStamper.StampLocations.BottomRight)
        End Try
    End Sub

    <Fact>
    Public Sub DateTakenComesFromExifElseFromTheFileTime()
        Dim photo As String = Path.Combine(folder, "m1.jpg")
        File.SetLastWriteTime(photo, New DateTime(2018, 3, 4, 5, 6, 7))
        Using image As New Bitmap(photo)
            Assert.Equal(New DateTime(2018, 3, 4, 5, 6, 7), PhotoStamper.PhotoStamper.dateTaken(image, photo))
            ' PropertyItem has no public constructor, so an instance is made without running one,
            ' and its fields are filled in by hand.
            Dim taken As Imaging.PropertyItem = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(Imaging.PropertyItem)), Imaging.PropertyItem)
            ' 0x9003 is the EXIF DateTimeOriginal tag. Type 2 is ASCII, and the text ends in a NUL
            ' that Len counts: 19 characters plus 1, 20 bytes.
            taken.Id = &H9003
            taken.Type = 2
            taken.Value = Text.Encoding.ASCII.GetBytes("2020:05:17 14:30:00" & vbNullChar)
            taken.Len = taken.Value.Length
            image.SetPropertyItem(taken)
            Assert.Equal(New DateTime(2020, 5, 17, 14, 30, 0), PhotoStamper.PhotoStamper.dateTaken(image, photo))
            ' The stamp shows it in the date and time formats of the options.
            Dim form As PhotoStamper.PhotoStamper = Start()
            Dim info As String(,) = PhotoStamper.PhotoStamper.defaultShowInfo
            ' Row 1 of defaultShowInfo gives the date as month/day/year with hours and minutes,
            ' taken from the EXIF tag just set, not from the 2018 file time.
            Assert.Equal("05/17/2020 14:30", Member(form, "infoValue", image, photo, info(1, 0)))
            ' Row 4 gives the size of the bitmap passed in, 400 x 300, although the file named is
            ' the 64 x 48 m1.jpg.
            Assert.Equal("400 x 300", Member(form, "infoValue", New Bitmap(400, 300), photo, info(4, 0)))
        End Using
    End Sub

    ''' <summary>
    ''' Pastes a file list through the paste button, answering each overwrite question as given.
    ''' </summary>
    Private Function PasteAnswering(ByVal form As PhotoStamper.PhotoStamper, ByVal files As String(), ByVal answer As Func(Of PhotoStamper.MessageBoxPro, Button)) As Integer
        Dim list As New Specialized.StringCollection()
        list.AddRange(files)
        ' The paste button reads the files to paste from the clipboard's file drop list.
        Clipboard.SetFileDropList(list)
        Dim asked As Integer = 0
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       ' ToList copies the open questions first, because clicking
                                       ' an answer closes its form and changes OpenForms during
                                       ' the loop.
                                       For Each question As PhotoStamper.MessageBoxPro In Application.OpenForms.OfType(Of PhotoStamper.MessageBoxPro)().ToList()
                                           asked += 1
                                           answer(question).PerformClick()
                                       Next
                                   End Sub
            timer.Start()
            ' The paste runs on this thread and shows each question modally; the modal loop keeps
            ' dispatching timer ticks, which is how the answers get clicked.
            form.RibbonButton18.PerformClick()
        End Using
        Return asked
    End Function

    <Fact>
    Public Sub PasteCopiesThePhotosAndAsksBeforeOverwriting()
        Dim source As String = NewFolder()
        Dim files As String() = {"s1.jpg", "s2.jpg", "s3.jpeg", "notes.txt"}.Select(Function(name) Path.Combine(source, name)).ToArray()
        For Each file As String In files.Take(3)
            MakeJpeg(file, 30, 20)
        Next
        IO.File.WriteAllText(files(3), "not a photo")
        ' Not a JPEG, and a photo pasted onto itself, are passed over.
        Dim pasted As String() = files.Concat({Path.Combine(folder, "m1.jpg")}).ToArray()
        Dim target As Func(Of String, String) = Function(name) Path.Combine(folder, name)
        Dim form As PhotoStamper.PhotoStamper = Start()
        ' One round a kind of answer: the number of questions, whether s1 and s2 were replaced, whether s3 came.
        Dim round As Func(Of Func(Of PhotoStamper.MessageBoxPro, Button), Tuple(Of Integer, Boolean, Boolean)) =
            Function(answer)
                For Each name As String In {"s1.jpg", "s2.jpg"}
                    MakeJpeg(target(name), 10, 10)
                Next
                ' Before every round, s1 and s2 are made to clash with different 10 x 10 files and
                ' s3 is removed, so each answer starts from the same state.
                IO.File.Delete(target("s3.jpeg"))
                Dim asked As Integer = PasteAnswering(form, pasted, answer)
                Return Tuple.Create(asked, IO.File.ReadAllBytes(target("s1.jpg")).SequenceEqual(IO.File.ReadAllBytes(files(0))) AndAlso
                    IO.File.ReadAllBytes(target("s2.jpg")).SequenceEqual(IO.File.ReadAllBytes(files(1))), IO.File.Exists(target("s3.jpeg")))
            End Function
        Try
            Assert.Equal(Tuple.Create(1, True, True), round(Function(q) q.YesAll_Button))
            ' A pasted file ends up among the selected items of the list.
            Assert.Contains(target("s3.jpeg"), form.ImageListView1.SelectedItems.Cast(Of Manina.Windows.Forms.ImageListViewItem).Select(Function(i) i.FileName))
            Assert.Equal(Tuple.Create(1, False, True), round(Function(q) q.NoAll_Button))
            ' No answers one question at a time, so two come, one for s1 and one for s2; m1.jpg
            ' pasted onto its own file raises none, or there would be three.
            Assert.Equal(Tuple.Create(2, False, True), round(Function(q) q.No_Button))
            ' Cancel at the first question ends the whole paste: even s3, which clashes with
            ' nothing, is not copied.
            Assert.Equal(Tuple.Create(1, False, False), round(Function(q) q.Cancel_Button))
            ' notes.txt is never copied, in any round.
            Assert.False(IO.File.Exists(target("notes.txt")))
        Finally
            For Each name As String In {"s1.jpg", "s2.jpg", "s3.jpeg"}
                IO.File.Delete(target(name))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub PhotoViewerStepsRoundAndDeletesToTheRecycleBin()
        Dim form As PhotoStamper.PhotoStamper = Start()
        Dim photos As ArrayList = Member(form, "imageInfoLoop", form.ImageListView1.Items.GetEnumerator(), False)
        Dim last As Short = CShort(photos.Count - 1)
        Using viewer As New PhotoViewer(last, False, photos)
            viewer.Show()
            Dim press As Action(Of Keys) = Sub(key) Member(viewer, "PhotoViewer_KeyDown", viewer, New KeyEventArgs(key))
            ' With three photos listed, last is 2, and Right from index 2 wraps to 0.
            press(Keys.Right)
            Assert.Equal(0S, Member(viewer, "CurrentImageIndex"))
            press(Keys.Left)
            ' Left goes back to 2, and PageUp steps back one to 1; Down then steps forward to 2,
            ' the photo that Delete removes.
            press(Keys.PageUp)
            Assert.Equal(CShort(last - 1), Member(viewer, "CurrentImageIndex"))

            press(Keys.Down)
            Dim deleted As String = DirectCast(photos(last), Manina.Windows.Forms.ImageListViewItem).FileName
            press(Keys.Delete)
            Assert.False(File.Exists(deleted))
            ' The test expects the file under Trash/files in local application data, the
            ' freedesktop.org trash layout, which on Linux sits under ~/.local/share.
            Assert.True(File.Exists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Trash", "files", Path.GetFileName(deleted))))
            ' The main window's list loses the photo too, and the viewer wraps to the first.
            Assert.Equal(last, CShort(form.ImageListView1.Items.Count))
            Assert.Equal(0S, Member(viewer, "CurrentImageIndex"))
        End Using
        ' A slide show whose last photo is deleted closes and stops.
        Using viewer As New PhotoViewer(0, True, New ArrayList From {photos(0)})
            viewer.Show()
            Member(viewer, "PhotoViewer_KeyDown", viewer, New KeyEventArgs(Keys.Delete))
            ' With slide show on and its only photo deleted, the viewer stops its timer.
            Assert.False(viewer.SlideTimer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RenameTakesTheTypedNameAndNeverOverwritesOrEmpties()
        Dim form As PhotoStamper.PhotoStamper = Start()
        Dim textBox As TextBox = Member(form, "_textBoxRename")
        Dim rename As Func(Of String, Keys, String) =
            Function(typed, key)
                Select1(form, "m1.jpg")
                form.RibbonButton2.PerformClick()
                Assert.True(textBox.Visible)
                textBox.Text = typed
                ' A refused name shows a modal box; the timer closes every modal form that opens,
                ' so the KeyDown handler can return.
                Using timer As New Timer With {.Interval = 50}
                    AddHandler timer.Tick, Sub()
                                               For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                                   box.Close()
                                               Next
                                           End Sub
                    timer.Start()
                    Member(form, "textBoxRename_KeyDown", textBox, New KeyEventArgs(key))
                End Using
                Return String.Join(",", Directory.GetFiles(folder, "*.jpg").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n, StringComparer.Ordinal))
            End Function
        MakeJpeg(Path.Combine(folder, "other.jpg"), 20, 20)
        Try
            ' Escape drops the typed name and hides the box without renaming.
            Assert.Equal("m1.jpg,other.jpg", rename("holiday", Keys.Escape))
            Assert.False(textBox.Visible)
            ' other.jpg already exists, so the rename is refused rather than overwriting it; an
            ' empty name is refused the same way.
            Assert.Equal("m1.jpg,other.jpg", rename("other", Keys.Enter))
            Assert.Equal("m1.jpg,other.jpg", rename("", Keys.Enter))
            ' The typed name keeps the old extension, so holiday becomes holiday.jpg, and the list
            ' selects the renamed file.
            Assert.Equal("holiday.jpg,other.jpg", rename("holiday", Keys.Enter))
            Assert.Equal(Path.Combine(folder, "holiday.jpg"), form.ImageListView1.SelectedItems(0).FileName)
        Finally
            File.Delete(Path.Combine(folder, "other.jpg"))
            ' holiday.jpg is moved back to m1.jpg, so Dispose finds and deletes it under its own
            ' name.
            If File.Exists(Path.Combine(folder, "holiday.jpg")) Then File.Move(Path.Combine(folder, "holiday.jpg"), Path.Combine(folder, "m1.jpg"))
        End Try
    End Sub

    <Fact>
    Public Sub SlideShowStepsRoundAndDeletesThroughTheMainWindow()
        Dim form As PhotoStamper.PhotoStamper = Start()
        Dim photos As ArrayList = Member(form, "imageInfoLoop", form.ImageListView1.Items.GetEnumerator(), False)
        Using show As New PhotoStamper.SlideShow(0, False, photos)
            show.Show()
            Dim press As Action(Of Keys) = Sub(key) Member(show, "SlideShow_KeyDown", show, New KeyEventArgs(key))
            press(Keys.Left)
            ' Left from index 0 wraps round to the last photo.
            Assert.Equal(CShort(photos.Count - 1), Member(show, "index"))
            press(Keys.Right)
            Assert.Equal(0S, Member(show, "index"))
            Dim first As String = DirectCast(photos(0), Manina.Windows.Forms.ImageListViewItem).FileName
            press(Keys.Delete)
            Assert.False(File.Exists(first))
            ' Both counts are read after the delete, and DoesNotContain shows the main list lost
            ' the photo, so the equality means the show's own ArrayList lost it as well.
            Assert.Equal(photos.Count, form.ImageListView1.Items.Count)
            Assert.DoesNotContain(first, form.ImageListView1.Items.Cast(Of Manina.Windows.Forms.ImageListViewItem).Select(Function(i) i.FileName))
        End Using
        Using show As New PhotoStamper.SlideShow(0, True, New ArrayList From {photos(0)})
            show.Show()
            Member(show, "SlideShow_KeyDown", show, New KeyEventArgs(Keys.Delete))
            ' With slide show on and its only photo deleted, the show stops Timer1.
            Assert.False(show.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ReadXmlTagValueGivesTheDefaultOnlyForAMissingElement()
        Dim doc As New XmlDocument()
        doc.LoadXml("<Settings><Empty /><Name>Camera</Name></Settings>")
        Dim settings As XmlNode = doc.DocumentElement

        Assert.Equal("Camera", PhotoStamper.PhotoStamper.readXmlTagValue(settings, "Name", "x"))
        ' <Empty /> exists, so its empty text comes back rather than the default.
        Assert.Equal(String.Empty, PhotoStamper.PhotoStamper.readXmlTagValue(settings, "Empty", "x"))
        Assert.Equal("x", PhotoStamper.PhotoStamper.readXmlTagValue(settings, "Missing", "x"))
    End Sub

End Class
