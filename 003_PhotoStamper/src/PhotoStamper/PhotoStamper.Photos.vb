Imports System.IO
Imports System.Drawing.Imaging
Imports Manina.Windows.Forms

Namespace PhotoStamper
Partial Public Class PhotoStamper
    Inherits System.Windows.Forms.RibbonForm

    ''' <summary>
    ''' The corner of a photo that the stamp is drawn in.
    ''' </summary>
    Friend Enum StampLocations
        TopLeft
        TopRight
        BottomLeft
        BottomRight
    End Enum

    ''' <summary>
    ''' What CheckForUpdates does with the update document: compare versions, or open its source page.
    ''' </summary>
    Friend Enum updateStatus
        WholeProgram
        UpdateExif
    End Enum

    ' The options' first values, which the Options window restores.
    Friend Const defaultThumbnailSize As Short = 120
    Friend Const defaultOutlineMethod As Integer = 3
    Friend Const defaultUseRecycleBin As Boolean = True
    Friend Const defaultSlideShowInterval As Integer = 10000
    Friend Const defaultCreateSubfolder As Boolean = True
    Friend Const defaultEngraveDownloading As Boolean = False
    Friend Const defaultEngraveMastering As Boolean = False
    Friend Const defaultRotatePortraitPictures As Boolean = False
    Friend Const defaultOpenDownloadedFolder As Boolean = True
    Friend Const defaultUpdatePeriod As Integer = 1
    Friend Const defaultStampLocation As StampLocations = StampLocations.BottomRight
    Friend Const defaultQualitySize As Integer = 1
    Friend Const defaultUseExifThumbnails As Boolean = False
    Friend Const defaultGpsInfoFormat As Integer = 0
    Friend Const defaultStampFontSize As Integer = 100

    ''' <summary>
    ''' The size of the thumbnails, which the slider sets.
    ''' </summary>
    Friend Shared Property thumbnailSize As Short
        Get
            Return CShort(objPhotoStamper.ImageListView1.ThumbnailSize.Width)
        End Get
        Set(ByVal value As Short)
            objPhotoStamper.ImageListView1.ThumbnailSize = New Size(value, value)
            objPhotoStamper.tbImageSize.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Whether the thumbnail list shows the thumbnails embedded in the photos.
    ''' </summary>
    Friend Shared Property useExifThumbnails As Boolean
        Get
            Return objPhotoStamper.ImageListView1.UseEmbeddedThumbnails = UseEmbeddedThumbnails.Always
        End Get
        Set(ByVal value As Boolean)
            objPhotoStamper.ImageListView1.UseEmbeddedThumbnails = If(value, UseEmbeddedThumbnails.Always, UseEmbeddedThumbnails.Never)
        End Set
    End Property

    ''' <summary>
    ''' The running main window, which the other windows work through.
    ''' </summary>
    Friend Shared objPhotoStamper As PhotoStamper

    ' Controls the code uses that the designer does not hold.
    Friend WithEvents RibbonButtonInfoLeftTabMenu, GalleryDropDown1, ExifInfoButton, RibbonButton2, RibbonButton55, RibbonButton69 As New RibbonButton
    Friend WithEvents RibbonTextBox2 As New RibbonTextBox
    Friend WithEvents UndoButton As New RibbonButton("Undo"), RedoButton As New RibbonButton("Redo")
    Friend WithEvents DeleteMenuItem As New ToolStripMenuItem

    ''' <summary>
    ''' The file the preview shows, String.Empty when it shows none.
    ''' </summary>
    Friend pictureBox1fileName As String = String.Empty

    Public Sub New()
        InitializeComponent()
        objPhotoStamper = Me
        StampRows = {cmbStampSpot, cmbImageSize, cmbOpenAction, RibbonComboBox1, RibbonComboBox3, RibbonComboBox5}
        StampRowsTxt = {cmbStampFont, cmbDefaultImageSize, cmbDeleteAction, RibbonComboBox2, RibbonComboBox4, RibbonComboBox6}
        StampRowsTxtLbl = {RibbonLabel13, RibbonLabel21, RibbonLabel2, RibbonLabel5, RibbonLabel7, RibbonLabel9}
        StampRowsGrp = {RibbonItemGroup2, RibbonItemGroup3, RibbonItemGroup4, RibbonItemGroup5, RibbonItemGroup6, RibbonItemGroup7}
        ' The first stamp row offers the details shown and a text of the user's own; each row passes the rest on.
        For i As Integer = 0 To showInfo.GetLength(0) - 1
            If CBool(showInfo(i, 1)) Then StampRows(0).DropDownItems.Add(New RibbonButton(showInfo(i, 0)))
        Next
        StampRows(0).DropDownItems.Add(New RibbonButton(My.Resources.PhotoStamper_TextSnapDisplay))
        For i As Short = 0 To StampRows.Length - 1
            UpdateStampRows(i)
        Next
        textBoxRename = New TextBox With {.Visible = False}
        Controls.Add(textBoxRename)
        ImageListView1.ContextMenuStrip = ThumbnailContextMenu
        ' Undo and redo: items of the Edit menu, which give the window its shortcuts, and buttons on the quick
        ' access toolbar.
        AboutMenuItem.DropDownItems.Add(New ToolStripMenuItem("Undo", Nothing, AddressOf UndoMenuClick) With {.ShortcutKeys = Keys.Control Or Keys.Z})
        AboutMenuItem.DropDownItems.Add(New ToolStripMenuItem("Redo", Nothing, AddressOf RedoMenuClick) With {.ShortcutKeys = Keys.Control Or Keys.Y})
        Ribbon1.QuickAcessToolbar.Items.Add(UndoButton)
        Ribbon1.QuickAcessToolbar.Items.Add(RedoButton)
        ' The program is started with a folder to browse, or a photo whose folder it opens at that photo.
        Dim args As String() = Environment.GetCommandLineArgs()
        If args.Length > 1 Then
            If IO.File.Exists(args(1)) Then
                _lastSelectedFile = IO.Path.GetFullPath(args(1))
                _pendingTreeNode = IO.Path.GetDirectoryName(_lastSelectedFile)
            ElseIf IO.Directory.Exists(args(1)) Then
                _pendingTreeNode = IO.Path.GetFullPath(args(1))
            End If
        End If
    End Sub

    Private Sub PhotoStamper_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadSettings()
        ' The slider shows the size the thumbnails have.
        tbImageSize.Value = ImageListView1.ThumbnailSize.Width
        ' A folder given at the start opens also when there are no settings yet.
        If _pendingTreeNode IsNot Nothing Then ExpTree1.ExpandANode(_pendingTreeNode, True)
        BuildRecentMenu()
        LoadImages()
        AutoCheckForUpdates()
    End Sub

    Private Sub PhotoStamper_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        SaveSettings()
    End Sub

    Private Sub ExpTree1_ExpTreeNodeSelected(ByVal SelPath As String, ByVal Item As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        LoadImages()
    End Sub

    Private Sub ImageListView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ImageListView1.SelectionChanged
        SelectedInfoChanged()
    End Sub

    Private Sub tbImageSize_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles tbImageSize.Scroll
        ImageListView1.ThumbnailSize = New Size(tbImageSize.Value, tbImageSize.Value)
    End Sub

    ''' <summary>
    ''' The same turn for an orientation as the viewer reads it.
    ''' </summary>
    Protected Friend Shared Sub fixOrientation(ByVal bmp As Bitmap, ByVal orientation As OrientationReader.Orientations)
        fixOrientation(bmp, CType(orientation, Exif.Orientations))
    End Sub

    ''' <summary>
    ''' The whole file read into memory, so the file is not kept open while the image lives.
    ''' </summary>
    Protected Friend Shared Function loadImageInMemory(ByVal fileName As String) As MemoryStream
        Exif.RememberItems(fileName)
        Return New MemoryStream(File.ReadAllBytes(fileName))
    End Function

    ''' <summary>
    ''' Writes a JPEG at the given quality with the bitmap's property items as its EXIF data.
    ''' </summary>
    Protected Friend Shared Sub SaveJPEG(ByVal bmp As Bitmap, ByVal fileName As String, ByVal quality As Long)
        Dim encoder As ImageCodecInfo = ImageCodecInfo.GetImageEncoders().First(Function(codec) codec.FormatID = ImageFormat.Jpeg.Guid)
        Dim parameters As New EncoderParameters(1)
        parameters.Param(0) = New EncoderParameter(Imaging.Encoder.Quality, quality)
        Using jpeg As New MemoryStream()
            bmp.Save(jpeg, encoder, parameters)
            Dim data As Byte() = jpeg.ToArray()
            ' An encoder that keeps no property items leaves the EXIF segment to be written here.
            Dim items As Imaging.PropertyItem() = Exif.ItemsOf(bmp)
            Dim exifSegment As Byte() = New Byte() {}
            If items.Length > 0 AndAlso Not (data(2) = &HFF AndAlso data(3) = &HE1) Then exifSegment = Exif.ToApp1Segment(items)
            Using output As New FileStream(fileName, FileMode.Create)
                output.Write(data, 0, 2)
                output.Write(exifSegment, 0, exifSegment.Length)
                output.Write(data, 2, data.Length - 2)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The items an enumerator of the thumbnail list gives, all of them or only those with EXIF data.
    ''' </summary>
    Private Function imageInfoLoop(ByVal items As IEnumerator, ByVal withExifOnly As Boolean) As ArrayList
        Dim list As New ArrayList()
        While items.MoveNext()
            If Not withExifOnly OrElse DirectCast(items.Current, ImageListViewItem).HasExif Then list.Add(items.Current)
        End While
        Return list
    End Function

    ''' <summary>
    ''' Shows a photo upright in the preview, or nothing for String.Empty; reload reads the file again
    ''' when the preview shows it already.
    ''' </summary>
    Friend Sub UpdatePictureBox1(ByVal fileName As String, ByVal reload As Boolean)
        If fileName = pictureBox1fileName AndAlso Not reload Then Return
        pictureBox1fileName = fileName
        Dim previous As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If previous IsNot Nothing Then previous.Dispose()
        If fileName.Length = 0 Then Return
        Try
            Using stream As MemoryStream = loadImageInMemory(fileName)
                Dim photo As New Bitmap(stream)
                fixOrientation(photo, New Exif(photo).Orientation)
                PictureBox1.Image = photo
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The preview follows the first selected photo, and the commands follow the selection.
    ''' </summary>
    Private Sub SelectedInfoChanged()
        If ImageListView1.SelectedItems.Count > 0 Then
            _lastSelectedFile = ImageListView1.SelectedItems(0).FileName
            UpdatePictureBox1(_lastSelectedFile, False)
        Else
            UpdatePictureBox1(String.Empty, False)
        End If
        UpdateMenuState()
    End Sub

    ''' <summary>
    ''' A locked workspace keeps the ribbon open; the ribbon button and the context menu item agree.
    ''' </summary>
    Private Sub ChoseTabsMode(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is ContextSaveMenuItem Then RibbonButtonLockWorkspace.Checked = ContextSaveMenuItem.Checked
        ContextSaveMenuItem.Checked = RibbonButtonLockWorkspace.Checked
        Ribbon1.Minimized = Not RibbonButtonLockWorkspace.Checked
    End Sub

    Private Sub ResetDownloadButtons()
        isDownloading = False
        isMastering = False
    End Sub

    Private Sub RefreshFolders()
        ExpTree1.Refresh()
    End Sub

    ''' <summary>
    ''' Whether deleted photos go to the recycle bin.
    ''' </summary>
    Friend ReadOnly Property currentUseRecycleBin As Boolean
        Get
            Return useRecycleBin
        End Get
    End Property

    ''' <summary>
    ''' Takes a deleted photo out of the thumbnail list.
    ''' </summary>
    Friend Sub removeThumbnailItem(ByVal index As Integer)
        ImageListView1.Items.RemoveAt(index)
        SelectedInfoChanged()
    End Sub

    ''' <summary>
    ''' Brings the photo that took a removed one's place into view.
    ''' </summary>
    Friend Sub refreshImageIndexes(ByVal index As Integer)
        If index < ImageListView1.Items.Count Then ImageListView1.EnsureVisible(index)
    End Sub

    ''' <summary>
    ''' Shows a photo's thumbnail, and its preview, again after the file was rewritten.
    ''' </summary>
    Friend Shared Sub invalidateSingleThumbnail(ByVal fileName As String)
        Dim index As Integer = objPhotoStamper.FindFileIndex(fileName)
        If index > -1 Then objPhotoStamper.ImageListView1.Items(index).Update()
        If fileName.Equals(objPhotoStamper.pictureBox1fileName) Then objPhotoStamper.UpdatePictureBox1(fileName, True)
    End Sub

    ''' <summary>
    ''' Rotates every selected photo, as one step that Undo takes back.
    ''' </summary>
    Private Sub rotateImage(ByVal fType As RotateFlipType)
        currentStep = New Dictionary(Of String, Byte())
        For Each item As ImageListViewItem In imageInfoLoop(ImageListView1.SelectedItems.GetEnumerator, False)
            If rotateSingleFile(item.FileName, fType) = 0 Then invalidateSingleThumbnail(item.FileName)
        Next
        endStep()
    End Sub

    ''' <summary>
    ''' Turns a photo upright by its EXIF orientation, then as asked, and writes it back with its
    ''' EXIF data and quality. 0 on success, -1 when the file could not be read or written.
    ''' </summary>
    Friend Function rotateSingleFile(ByVal fileName As String, ByVal fType As RotateFlipType) As Integer
        Try
            Using stream As MemoryStream = loadImageInMemory(fileName), photo As New Bitmap(stream)
                Dim original As Byte() = stream.ToArray()
                Dim exifData As New Exif(photo)
                fixOrientation(photo, exifData.Orientation)
                exifData.ResetOrientation()
                photo.RotateFlip(fType)
                exifData.SetSizeAndThumbnail()
                SaveJPEG(photo, fileName, exifData.GetPropertyItems().Quality)
                rememberChange(fileName, original)
            End Using
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

#Region "Undo"
    ''' <summary>
    ''' Each step holds the content every file it rewrote had before; Undo writes those back and
    ''' keeps what they replaced for Redo.
    ''' </summary>
    Private ReadOnly undoSteps As New Stack(Of Dictionary(Of String, Byte()))
    Private ReadOnly redoSteps As New Stack(Of Dictionary(Of String, Byte()))
    ''' <summary>
    ''' The step that a command over several photos collects; Nothing makes each change a step.
    ''' </summary>
    Private currentStep As Dictionary(Of String, Byte())

    Private Sub rememberChange(ByVal fileName As String, ByVal original As Byte())
        If currentStep Is Nothing Then
            currentStep = New Dictionary(Of String, Byte())
            currentStep(fileName) = original
            endStep()
        ElseIf Not currentStep.ContainsKey(fileName) Then
            currentStep(fileName) = original
        End If
    End Sub

    Private Sub endStep()
        If currentStep.Count > 0 Then
            undoSteps.Push(currentStep)
            redoSteps.Clear()
        End If
        currentStep = Nothing
    End Sub

    Private Sub PerformUndo()
        If undoSteps.Count > 0 Then redoSteps.Push(restoreStep(undoSteps.Pop()))
    End Sub

    Private Sub PerformRedo()
        If redoSteps.Count > 0 Then undoSteps.Push(restoreStep(redoSteps.Pop()))
    End Sub

    ''' <summary>
    ''' Writes back the contents a step kept, and returns the contents they replaced.
    ''' </summary>
    Private Function restoreStep(ByVal changedFiles As Dictionary(Of String, Byte())) As Dictionary(Of String, Byte())
        Dim replaced As New Dictionary(Of String, Byte())
        For Each change As KeyValuePair(Of String, Byte()) In changedFiles
            replaced(change.Key) = File.ReadAllBytes(change.Key)
            File.WriteAllBytes(change.Key, change.Value)
            invalidateSingleThumbnail(change.Key)
        Next
        Return replaced
    End Function
#End Region

    ''' <summary>
    ''' Copies the photos of a file list on the clipboard, as Explorer's Copy leaves it, into the folder shown.
    ''' </summary>
    Private Sub PerformPaste()
        Dim files As String() = If(Clipboard.GetFileDropList(), New Specialized.StringCollection()).Cast(Of String)().ToArray()
        ' A file manager of this desktop leaves its list as text/uri-list, which arrives as text.
        If files.Length = 0 AndAlso Clipboard.ContainsText() Then
            files = Clipboard.GetText().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries) _
                .Where(Function(line) line.StartsWith("file://")).Select(Function(line) New Uri(line).LocalPath).ToArray()
        End If
        If files.Length > 0 Then ImportFiles(files)
    End Sub

#Region "Rename"
    ''' <summary>
    ''' Opens the name of the selected photo for editing, over its thumbnail.
    ''' </summary>
    Private Sub BeginRename(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton2.Click, RibbonButton69.Click
        If ImageListView1.SelectedItems.Count = 0 Then Return
        Dim item As ImageListViewItem = ImageListView1.SelectedItems(0)
        Dim bounds As Rectangle = ImageListView1.GetItemRect(item.Index, ItemBoundsPortion.Label)
        bounds.Location = PointToClient(ImageListView1.PointToScreen(bounds.Location))
        textBoxRename.SetBounds(bounds.Left, bounds.Top, Math.Max(bounds.Width, 120), textBoxRename.Height)
        textBoxRename.BringToFront()
        textBoxRename.Text = Path.GetFileNameWithoutExtension(item.FileName)
        textBoxRename.Tag = item.FileName
        textBoxRename.Visible = True
        textBoxRename.Focus()
        textBoxRename.SelectAll()
    End Sub

    Private Sub ImageListView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ImageListView1.KeyDown
        If e.KeyCode = Keys.F2 Then BeginRename(sender, e)
    End Sub

    ''' <summary>
    ''' Enter renames the photo to the typed name with its own extension; Escape leaves it as it
    ''' was. An empty name or one that another file has already renames nothing.
    ''' </summary>
    Private Sub textBoxRename_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles textBoxRename.KeyDown
        If e.KeyCode = Keys.Escape Then
            textBoxRename.Visible = False
            ImageListView1.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Dim oldName As String = CStr(textBoxRename.Tag)
            Dim typed As String = textBoxRename.Text.Trim()
            If typed.EndsWith(Path.GetExtension(oldName), StringComparison.OrdinalIgnoreCase) Then typed = typed.Substring(0, typed.Length - Path.GetExtension(oldName).Length)
            Dim newName As String = Path.Combine(Path.GetDirectoryName(oldName), typed & Path.GetExtension(oldName))
            If typed.Length = 0 OrElse newName = oldName Then
                textBoxRename.Visible = False
            ElseIf File.Exists(newName) Then
                MessageBox.Show(Me, "The file '" & Path.GetFileName(newName) & "' already exists.", My.Resources.PhotoStamper_FileOrPathError,
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Try
                    File.Move(oldName, newName)
                    textBoxRename.Visible = False
                    _lastSelectedFile = newName
                    LoadImages()
                Catch ex As Exception
                    MessageBox.Show(Me, ex.Message, My.Resources.PhotoStamper_FileOrPathError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub textBoxRename_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles textBoxRename.Leave
        textBoxRename.Visible = False
    End Sub
#End Region

    ''' <summary>
    ''' The About window of this program, with its name and version.
    ''' </summary>
    Private Sub AboutMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles ContextRefreshMenuItem.Click, RibbonOrbMenuItem10.Click
        Using about As New AboutDialog(Application.ProductName, Application.ProductVersion)
            about.ShowDialog(Me)
        End Using
    End Sub

#Region "Photo windows"
    ''' <summary>
    ''' Opens a window on the first selected photo; when it reports the photo rewritten (Yes), its
    ''' thumbnail and preview are shown anew.
    ''' </summary>
    Private Sub ShowPhotoWindow(ByVal create As Func(Of String, Form))
        If ImageListView1.SelectedItems.Count = 0 Then Return
        Dim fileName As String = ImageListView1.SelectedItems(0).FileName
        Using window As Form = create(fileName)
            If window.ShowDialog(Me) = DialogResult.Yes Then invalidateSingleThumbnail(fileName)
        End Using
    End Sub

    Private Sub ExifInfoClick(ByVal sender As Object, ByVal e As EventArgs) Handles ExifInfoButton.Click
        ShowPhotoWindow(Function(fileName) New ExifWindow(fileName))
    End Sub

    Private Sub RedEyeClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton28.Click, ContextEffectMenuItem.Click, RibbonButton14.Click, ContextShareMenuItem.Click
        ShowPhotoWindow(Function(fileName) New RedEyeWindow(fileName))
    End Sub

    ''' <summary>
    ''' The selection shapes open the photo editor with that shape chosen.
    ''' </summary>
    Private Sub SelectionShapeClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton25.Click, ContextSendMenuItem.Click,
            RibbonButton8.Click, ContextMoveMenuItem.Click, RibbonButton9.Click, ContextUploadMenuItem.Click
        ShowPhotoWindow(Function(fileName)
                            Dim editor As New PhotoEditorForm(fileName)
                            If sender Is RibbonButton25 OrElse sender Is ContextSendMenuItem Then editor.ToolStripButtonRectangle.PerformClick()
                            If sender Is RibbonButton9 OrElse sender Is ContextUploadMenuItem Then editor.ToolStripButtonLasso.PerformClick()
                            Return editor
                        End Function)
    End Sub
#End Region

#Region "Stamp"
    ''' <summary>
    ''' The EXIF tag of each showInfo row, in the order of defaultShowInfo; 0 marks the rows worked
    ''' out otherwise (file name, date taken, dimensions, GPS position).
    ''' </summary>
    Private Shared ReadOnly infoTags As Integer() = {0, 0, &H10F, &H110, 0, &H829A, &H829D, &H8827, &H920A, &H9209, &H8822, &H9207,
        &HA403, 0, 0, &H112, &H11A, &H131, &H13B, &H8298, &H9C9B, &H10E}

    ''' <summary>
    ''' Stamps every selected photo upright and writes it back with its EXIF data, as one step that
    ''' Undo takes back.
    ''' </summary>
    Private Sub StampButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        currentStep = New Dictionary(Of String, Byte())
        For Each item As ImageListViewItem In imageInfoLoop(ImageListView1.SelectedItems.GetEnumerator, False)
            Try
                Using stream As MemoryStream = loadImageInMemory(item.FileName), photo As New Bitmap(stream)
                    Dim exifData As New Exif(photo)
                    fixOrientation(photo, exifData.Orientation)
                    exifData.ResetOrientation()
                    exifData.SetSizeAndThumbnail()
                    stampImage(photo, item.FileName)
                    SaveJPEG(photo, item.FileName, exifData.GetPropertyItems().Quality)
                    rememberChange(item.FileName, stream.ToArray())
                End Using
                invalidateSingleThumbnail(item.FileName)
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, My.Resources.PhotoStamper_StampError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
        endStep()
    End Sub

    ''' <summary>
    ''' Draws the stamp of a photo onto it: the date and time it was taken, then, with Use Text, the
    ''' details and texts the stamp rows name.
    ''' </summary>
    Friend Function stampImage(ByVal photo As Image, ByVal fileName As String) As Image
        Dim lines As New List(Of String)
        lines.Add(dateTaken(photo, fileName).ToString(dateFormat & " " & timeFormat, culture))
        If RibbonCheckBoxUseText.Checked Then
            For i As Integer = 0 To StampRows.Length - 1
                Dim row As String = StampRows(i).TextBoxText
                If row.ToLower() = My.Resources.PhotoStamper_TextSnapDisplay Then
                    lines.Add(StampRowsTxt(i).TextBoxText)
                ElseIf row.Length > 0 Then
                    lines.Add(infoValue(photo, fileName, row))
                End If
            Next
        End If
        Return stampImage(False, DirectCast(photo, Bitmap), String.Join(vbLf, lines.Where(Function(line) line.Length > 0)),
            CShort(outlineMethod), textColor, outlineColor)
    End Function

    ''' <summary>
    ''' Draws text in the stamp's corner, stampFontSize percent of a twentieth of the photo's shorter
    ''' side high (a quarter of a preview's height): outline method 0 plain, 1 shadowed, 2 thin and
    ''' 3 thick outline.
    ''' </summary>
    Friend Function stampImage(ByVal preview As Boolean, ByVal photo As Bitmap, ByVal text As String, ByVal method As Short,
                               ByVal foreColor As Color, ByVal outline As Color) As Bitmap
        Dim emSize As Single = CSng(If(preview, photo.Height / 4, Math.Min(photo.Width, photo.Height) / 20) * stampFontSize / 100)
        Dim left As Boolean = stampLocation = StampLocations.TopLeft OrElse stampLocation = StampLocations.BottomLeft
        Dim top As Boolean = stampLocation = StampLocations.TopLeft OrElse stampLocation = StampLocations.TopRight
        Using g As Graphics = Graphics.FromImage(photo), textPath As New Drawing2D.GraphicsPath(), format As New StringFormat()
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            format.Alignment = If(left, StringAlignment.Near, StringAlignment.Far)
            format.LineAlignment = If(top, StringAlignment.Near, StringAlignment.Far)
            Dim margin As Single = emSize / 2
            textPath.AddString(text, New FontFamily("Arial"), FontStyle.Bold, emSize,
                New RectangleF(margin, margin, photo.Width - 2 * margin, photo.Height - 2 * margin), format)
            Select Case method
                Case 1
                    Using shadow As Drawing2D.GraphicsPath = CType(textPath.Clone(), Drawing2D.GraphicsPath), brush As New SolidBrush(outline)
                        shadow.Transform(New Drawing2D.Matrix(1, 0, 0, 1, emSize / 12, emSize / 12))
                        g.FillPath(brush, shadow)
                    End Using
                Case 2, 3
                    Using pen As New Pen(outline, emSize / If(method = 2, 12, 6)) With {.LineJoin = Drawing2D.LineJoin.Round}
                        g.DrawPath(pen, textPath)
                    End Using
            End Select
            Using brush As New SolidBrush(foreColor)
                g.FillPath(brush, textPath)
            End Using
        End Using
        Return photo
    End Function

    ''' <summary>
    ''' When the photo was taken by its EXIF data, else the time its file was last written.
    ''' </summary>
    Friend Shared Function dateTaken(ByVal photo As Image, ByVal fileName As String) As DateTime
        For Each tag As Integer In {&H9003, &H132}
            If Array.IndexOf(photo.PropertyIdList, tag) > -1 Then
                Dim taken As DateTime
                If DateTime.TryParseExact(System.Text.Encoding.ASCII.GetString(photo.GetPropertyItem(tag).Value).TrimEnd(vbNullChar),
                        "yyyy:MM:dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, taken) Then Return taken
            End If
        Next
        Return File.GetLastWriteTime(fileName)
    End Function

    ''' <summary>
    ''' A detail of the photo by its showInfo name, as text.
    ''' </summary>
    Private Shared Function infoValue(ByVal photo As Image, ByVal fileName As String, ByVal name As String) As String
        Dim row As Integer = Enumerable.Range(0, defaultShowInfo.GetLength(0)).FirstOrDefault(Function(i) defaultShowInfo(i, 0) = name)
        Select Case row
            Case 0 : Return Path.GetFileName(fileName)
            Case 1 : Return dateTaken(photo, fileName).ToString(dateFormat & " " & timeFormat, culture)
            Case 4 : Return photo.Width & " x " & photo.Height
            Case 13 : Return New Exif(DirectCast(photo, Bitmap)).GpsLatitude
            Case 14 : Return New Exif(DirectCast(photo, Bitmap)).GpsLongitude
        End Select
        If Array.IndexOf(photo.PropertyIdList, infoTags(row)) = -1 Then Return String.Empty
        Dim item As Imaging.PropertyItem = photo.GetPropertyItem(infoTags(row))
        Select Case item.Type
            Case 1 : Return System.Text.Encoding.Unicode.GetString(item.Value).TrimEnd(vbNullChar)
            Case 2 : Return System.Text.Encoding.ASCII.GetString(item.Value).TrimEnd(vbNullChar)
            Case 3 : Return BitConverter.ToUInt16(item.Value, 0).ToString()
            Case 4 : Return BitConverter.ToUInt32(item.Value, 0).ToString()
            Case 5, 10
                Dim numerator As Long = BitConverter.ToInt32(item.Value, 0), denominator As Long = BitConverter.ToInt32(item.Value, 4)
                If denominator = 0 Then Return numerator.ToString()
                If Math.Abs(numerator) < denominator Then Return "1/" & Math.Round(denominator / numerator)
                Return (numerator / denominator).ToString("0.#", culture)
        End Select
        Return String.Empty
    End Function
#End Region

End Class
End Namespace
