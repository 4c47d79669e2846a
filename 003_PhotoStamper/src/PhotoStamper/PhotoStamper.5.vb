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

    ''' <summary>
    ''' The running main window, which the other windows work through.
    ''' </summary>
    Friend Shared objPhotoStamper As PhotoStamper

    ' The designer's controls under the names the code uses.
    Private ComboBoxPath, RibbonExplorerSidebar1 As ExpTreeLib.ExpTree
    Private SplitContainer1 As PictureBox
    Private RibbonButtonLockWorkspace As RibbonButton
    Friend pictureBox1NoMetaData, ShowEngravedToolStripMenuItem As RibbonCheckBox
    Friend ListView_ThumbNails As ImageListView

    ' Controls the code uses that the designer does not hold.
    Friend WithEvents RibbonButtonUseText, RibbonButtonInfoLeftTabMenu, GalleryDropDown1, ExifInfoButton, RibbonButton2, RibbonButton10,
        RibbonButton31, RibbonButton32, RibbonButton33, RibbonButton34, RibbonButton36, RibbonButton39, RibbonButton40, RibbonButton41,
        RibbonButton44, RibbonButton45, RibbonButton46, RibbonButton49, RibbonButton50, RibbonButton51, RibbonButton52, RibbonButton53,
        RibbonButton54, RibbonButton55, RibbonButton69 As New RibbonButton
    Friend WithEvents RibbonTextBox2 As New RibbonTextBox
    Friend WithEvents DeleteMenuItem As New ToolStripMenuItem

    ''' <summary>
    ''' The file the preview shows, String.Empty when it shows none.
    ''' </summary>
    Friend pictureBox1fileName As String = String.Empty

    Public Sub New()
        InitializeComponent()
        objPhotoStamper = Me
        ComboBoxPath = ExpTree1
        RibbonExplorerSidebar1 = ExpTree1
        SplitContainer1 = PictureBox1
        RibbonButtonLockWorkspace = RibbonButton29
        pictureBox1NoMetaData = RibbonCheckBox1
        ShowEngravedToolStripMenuItem = RibbonCheckBox1
        ListView_ThumbNails = ImageListView1
        StampRows = {cmbStampSpot, cmbImageSize, cmbOpenAction, RibbonComboBox1, RibbonComboBox3, RibbonComboBox5}
        StampRowsTxt = {cmbStampFont, cmbDefaultImageSize, cmbDeleteAction, RibbonComboBox2, RibbonComboBox4, RibbonComboBox6}
        StampRowsTxtLbl = {RibbonLabel13, RibbonLabel21, RibbonLabel2, RibbonLabel5, RibbonLabel7, RibbonLabel9}
        StampRowsGrp = {RibbonItemGroup2, RibbonItemGroup3, RibbonItemGroup4, RibbonItemGroup5, RibbonItemGroup6, RibbonItemGroup7}
        textBoxRename = New TextBox With {.Visible = False}
        ImageListView1.Controls.Add(textBoxRename)
        ImageListView1.ContextMenuStrip = ThumbnailContextMenu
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
        ' A folder given at the start opens also when there are no settings yet.
        If _pendingTreeNode IsNot Nothing Then ComboBoxPath.ExpandANode(_pendingTreeNode, True)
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
    ''' The whole file read into memory, so the file is not kept open while the image lives.
    ''' </summary>
    Protected Friend Shared Function loadImageInMemory(ByVal fileName As String) As MemoryStream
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
            Using output As New FileStream(fileName, FileMode.Create)
                output.Write(data, 0, 2)
                ' An encoder that keeps no property items leaves the EXIF segment to be written here.
                If bmp.PropertyIdList.Length > 0 AndAlso Not (data(2) = &HFF AndAlso data(3) = &HE1) Then
                    Dim exifSegment As Byte() = Exif.ToApp1Segment(bmp.PropertyItems)
                    output.Write(exifSegment, 0, exifSegment.Length)
                End If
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
        RibbonExplorerSidebar1.Refresh()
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

    Private Sub rotateImage(ByVal fType As RotateFlipType)
        Throw New NotImplementedException()
    End Sub

    Friend Function rotateSingleFile(ByVal fileName As String, ByVal fType As RotateFlipType) As Integer
        Throw New NotImplementedException()
    End Function

    Private Sub PerformUndo()
        Throw New NotImplementedException()
    End Sub

    Private Sub PerformRedo()
        Throw New NotImplementedException()
    End Sub

    Private Sub PerformPaste()
        Throw New NotImplementedException()
    End Sub

    Private Sub StampButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Throw New NotImplementedException()
    End Sub

    Friend Function stampImage(ByVal photo As Image, ByVal fileName As String) As Image
        Throw New NotImplementedException()
    End Function

End Class
End Namespace
