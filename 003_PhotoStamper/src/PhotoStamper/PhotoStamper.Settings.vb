' Saves and restores the window layout, stamp text rows, filter lists, paths, colors, remembered
' cameras and display options as one XML settings file, and lists a folder's pictures in the image
' list. SaveSettings rewrites the whole file on each call, and LoadSettings reads it back element
' by element through readXmlTagValue, passing each field's current value as the default so that
' absent elements change nothing. LoadImages records the folder it lists in pathUsed, which
' SaveSettings stores when the tree has no selection. The camera settings live in four lists that
' are written and read together, so one index describes one camera across all four. fixOrientation
' turns a bitmap according to its Exif orientation tag.
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Xml
Imports System.Math
Imports ExpTreeLib
Imports ExifLib
Imports Manina.Windows.Forms

Namespace PhotoStamper
Partial Public Class PhotoStamper
    Inherits RibbonForm
    ''' <summary>
    ''' LoadImages sets this before it enumerates any files, so it holds the folder even when
    ''' listing that folder fails.
    ''' </summary>
    Protected pathUsed As String
    'Camera settings
    'Application settings (invisible)
    Private _lastUpdateCheck As DateTime
    ''' <summary>
    ''' LoadImages reselects _lastSelectedFile after a reload by exact name match; when
    ''' _pendingTreeNode is set, LoadSettings expands it instead of the saved PathUsed.
    ''' </summary>
    Private _lastSelectedFile, _pendingTreeNode As String
    ''' <summary>
    ''' Persisted under Rows with 1-based element names, so index 0 is stored as Row1.
    ''' </summary>
    Protected StampRows As RibbonComboBox()
    ''' <summary>
    ''' Persisted under RowsText with the same 1-based naming; on load, each of these combos also
    ''' receives the saved filter list.
    ''' </summary>
    Protected StampRowsTxt As RibbonComboBox()

    ''' <summary>
    ''' Save the configuration to AppData
    ''' </summary>
    Private Sub SaveSettings()
        ' CreateDirectory does nothing when the folder already exists, and it must run before the
        ' writer opens the file, which needs the folder to exist.
        Dim applicationLocalData As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & StringLookup.Lookup(698449322)
        IO.Directory.CreateDirectory(applicationLocalData)
        ' A Nothing encoding makes XmlTextWriter write UTF-8.
        Dim writer As New Xml.XmlTextWriter(applicationLocalData & "\settings.xml", Nothing)
        writer.WriteStartDocument()
        writer.WriteStartElement("Settings")
        'Save form size&position
        If (Me.Left > 0) AndAlso (Me.Top > 0) Then
            If Me.ClientSize.Width > 180 AndAlso Me.ClientSize.Height > 50 Then
                writer.WriteElementString("WinWidth", Me.ClientSize.Width)
                writer.WriteElementString("WinHeight", Me.ClientSize.Height)
                writer.WriteElementString("WinLeft", Me.Left)
                writer.WriteElementString("WinTop", Me.Top)
                ' The tree's width and the picture box's height are saved under these names, and
                ' LoadSettings restores them to the same two controls.
                writer.WriteElementString("PreviewWidth", Me.ExpTree1.Width)
                writer.WriteElementString("PreviewHeight", Me.PictureBox1.Height)
            End If
        End If
        ' Booleans and numbers are turned into text implicitly here and turned back implicitly
        ' from readXmlTagValue's string result on load.
        writer.WriteElementString("LockToControlBox", RibbonButtonLockWorkspace.Checked)
        writer.WriteStartElement("Rows")
        For i As Short = 0 To StampRows.Length - 1
            writer.WriteElementString("Row" & CStr(i + 1), StampRows(i).TextBoxText)
        Next
        writer.WriteEndElement()
        writer.WriteStartElement("RowsText")
        For i As Short = 0 To StampRowsTxt.Length - 1
            writer.WriteElementString("Row" & CStr(i + 1), StampRowsTxt(i).TextBoxText)
        Next
        writer.WriteEndElement()
        writer.WriteElementString("CustomText", RibbonCheckBoxUseText.Checked)
        writer.WriteElementString("RotatePortraitPictures", rotatePortraitPictures)
        writer.WriteStartElement("Filters")
        For i As Short = 0 To GalleryDropDown1.DropDownItems.Count - 1
            ' The element name is the looked-up prefix plus a two-digit index, so index 7 becomes
            ' prefix followed by 07. LoadSettings reads filters by child position and ignores
            ' these names.
            writer.WriteElementString(StringLookup.Lookup(698449013) & i.ToString("00"), GalleryDropDown1.DropDownItems(i).Text)
        Next
        writer.WriteEndElement()
        ' With no folder selected LoadImages lists the desktop, the folder kept in pathUsed.
        writer.WriteElementString("PathUsed", If(ExpTree1.SelectedItem Is Nothing, pathUsed, ExpTree1.SelectedItem.Path))
        writer.WriteElementString("OutputPath", outputPath)
        writer.WriteElementString("DownloadPath", downloadPath)
        ' ToArgb packs alpha, red, green and blue into one signed Integer, so fully opaque colors
        ' are stored as negative numbers. LoadSettings turns them back with Color.FromArgb.
        writer.WriteElementString("TextColor", textColor.ToArgb())
        writer.WriteElementString("OutlineColor", outlineColor.ToArgb())
        writer.WriteElementString("OutlineMethod", outlineMethod)
        ' Only the width is stored; LoadSettings rebuilds a square thumbnail size from it.
        writer.WriteElementString("ThumbSize", ImageListView1.ThumbnailSize.Width)
        writer.WriteElementString("DateFormat", dateFormat)
        writer.WriteElementString("TimeFormat", timeFormat)
        writer.WriteElementString("UseRecycleBin", useRecycleBin)
        writer.WriteElementString("SlideShowInterval", slideShowInterval)
        writer.WriteElementString("GpsInfoFormat", gpsInfoFormat)
        writer.WriteElementString("FontSize", stampFontSize)
        writer.WriteStartElement("CameraMemory")
        ' The four camera lists are parallel. Each index k becomes one CameraNN element holding
        ' that camera's name, path, subfolder and delete setting.
        For k As Short = 0 To cameraNames.Count - 1
            writer.WriteStartElement("Camera" & k.ToString("00"))
            writer.WriteElementString("Name", cameraNames(k))
            writer.WriteElementString("Path", cameraPaths(k))
            writer.WriteElementString("Subdir", cameraSubdirs(k))
            writer.WriteElementString("Delete", cameraDelete(k))
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
        writer.WriteElementString("CreateSubfolder", createSubfolder)
        writer.WriteElementString("EngraveDownloading", engraveDownloading)
        writer.WriteElementString("EngraveMastering", engraveMastering)
        writer.WriteElementString("FileNameFormat", fileNameFormat)
        writer.WriteElementString("PreviewDownload", previewDownload)
        writer.WriteElementString("OpenDownloadedFolder", openDownloadedFolder)
        writer.WriteElementString("MergeRibbons", mergeRibbons)
        writer.WriteElementString("UpdatePeriod", updatePeriod)
        ' The "s" sortable pattern is culture-independent, and it matches the ParseExact call in
        ' LoadSettings.
        writer.WriteElementString("LastBackup", _lastUpdateCheck.ToString("s"))
        writer.WriteElementString("StampLocation", stampLocation)
        writer.WriteElementString("QualitySize", qualitySize)
        ' Stores True only for the Always mode; any other mode is saved as False and reloads as
        ' Never.
        writer.WriteElementString("UseEmbeddedThumb", ImageListView1.UseEmbeddedThumbnails = UseEmbeddedThumbnails.Always)
        writer.WriteElementString("PrintBorderless", printBorderless)
        writer.WriteElementString("PrintEngrave", printEngrave)
        writer.WriteStartElement("ShowInfo")
        ' showInfo has two columns, so its total Length divided by two gives the row count. For
        ' example, 8 rows hold 16 elements, and the loop runs over k from 0 to 7.
        For k As Short = 0 To showInfo.Length / 2 - 1
            writer.WriteStartElement(StringLookup.Lookup(698449013) & k.ToString("00"))
            writer.WriteElementString("Name", showInfo(k, 0))
            writer.WriteElementString("Status", showInfo(k, 1))
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
        writer.WriteElementString("DownloadToCurrentFolder", downloadToCurrentFolder)
        writer.WriteElementString("ReduceMenuLeft", RibbonButtonInfoLeftTabMenu.Checked)
        ' Closes the Settings root element opened before the window geometry.
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Flush()
        writer.Close()
    End Sub

    ''' <summary>
    ''' Read the configuration from AppData
    ''' </summary>
    Private Sub LoadSettings()
        Try
            Dim doc As New XmlDocument()
            ' With no resolver, the document cannot load external entities or DTDs referenced by
            ' the file.
            doc.XmlResolver = Nothing
            ' The file path is LocalApplicationData plus a looked-up string. Only IOException and
            ' XmlException are caught, so a missing file (FileNotFoundException or
            ' DirectoryNotFoundException, both IOExceptions) or malformed XML leaves every setting
            ' at its current value.
            doc.Load(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & StringLookup.Lookup(698449606))
            Dim mainNode As XmlNode = doc.SelectSingleNode("Settings")
            'Read form size&position
            Me.ClientSize = New Size(readXmlTagValue(mainNode, "WinWidth", Me.ClientSize.Width), readXmlTagValue(mainNode, "WinHeight", Me.ClientSize.Height))
            Me.Left = readXmlTagValue(mainNode, "WinLeft", Me.Left)
            Me.Top = readXmlTagValue(mainNode, "WinTop", Me.Top)
            ExpTree1.Width = readXmlTagValue(mainNode, "PreviewWidth", ExpTree1.Width)
            PictureBox1.Height = readXmlTagValue(mainNode, "PreviewHeight", PictureBox1.Height)
            ' If the element is missing, the lock state falls back to the context menu item's
            ' state. The next line copies the result back so both controls agree before
            ' ChoseTabsMode is called directly with no sender.
            RibbonButtonLockWorkspace.Checked = readXmlTagValue(mainNode, "LockToControlBox", ContextSaveMenuItem.Checked)
            ContextSaveMenuItem.Checked = RibbonButtonLockWorkspace.Checked
            ChoseTabsMode(Nothing, Nothing)
            Dim rowsNode As XmlNode = mainNode("Rows")
            If rowsNode IsNot Nothing Then
                For i As Short = 0 To StampRows.Length - 1
                    StampRows(i).TextBoxText = readXmlTagValue(rowsNode, "Row" & CStr(i + 1), StampRows(i).TextBoxText)
                Next
            End If
            rowsNode = mainNode("RowsText")
            If rowsNode IsNot Nothing Then
                For i As Short = 0 To StampRowsTxt.Length - 1
                    StampRowsTxt(i).TextBoxText = readXmlTagValue(rowsNode, "Row" & CStr(i + 1), StampRowsTxt(i).TextBoxText)
                Next
            End If
            RibbonCheckBoxUseText.Checked = readXmlTagValue(mainNode, "CustomText", RibbonCheckBoxUseText.Checked)
            RibbonButtonInfoLeftTabMenu.Checked = readXmlTagValue(mainNode, "ReduceMenuLeft", RibbonButtonInfoLeftTabMenu.Checked)
            ResetDownloadButtons()
            rotatePortraitPictures = readXmlTagValue(mainNode, "RotatePortraitPictures", rotatePortraitPictures)
            Dim filtersNode As XmlNode = mainNode("Filters")
            ' Only a non-empty Filters element takes effect, so an empty one keeps the existing
            ' items. Each StampRowsTxt drop-down is cleared and refilled with one RibbonButton per
            ' saved filter, in document order.
            If (filtersNode IsNot Nothing) AndAlso filtersNode.HasChildNodes Then
                For l As Short = 0 To StampRowsTxt.Length - 1
                    StampRowsTxt(l).DropDownItems.Clear()
                    For filterIndex As Short = 0 To filtersNode.ChildNodes.Count - 1
                        StampRowsTxt(l).DropDownItems.Add(New RibbonButton())
                        StampRowsTxt(l).DropDownItems(filterIndex).Text = filtersNode.ChildNodes(filterIndex).InnerText
                    Next
                Next
            End If
            Dim sValue As String
            ' A pending tree node takes priority over the saved path, and the saved PathUsed is
            ' not read at all in that case.
            If _pendingTreeNode IsNot Nothing Then
                ExpTree1.ExpandANode(_pendingTreeNode, True)
            Else
                ' A default of Nothing, together with the length check, means a missing or empty
                ' PathUsed leaves the tree as it is.
                sValue = readXmlTagValue(mainNode, "PathUsed", Nothing)
                If (sValue IsNot Nothing) AndAlso (sValue.Length > 0) Then
                    ExpTree1.ExpandANode(sValue, True)
                End If
            End If
            outputPath = readXmlTagValue(mainNode, "OutputPath", outputPath)
            downloadPath = readXmlTagValue(mainNode, "DownloadPath", downloadPath)
            sValue = readXmlTagValue(mainNode, "TextColor", Nothing)
            If (sValue IsNot Nothing) AndAlso (sValue.Length > 0) Then
                ' Converts the stored ARGB integer text back to a Color, reversing the ToArgb in
                ' SaveSettings.
                textColor = Color.FromArgb(sValue)
            End If
            sValue = readXmlTagValue(mainNode, "OutlineColor", Nothing)
            If (sValue IsNot Nothing) AndAlso (sValue.Length > 0) Then
                outlineColor = Color.FromArgb(sValue)
            End If
            outlineMethod = readXmlTagValue(mainNode, "OutlineMethod", outlineMethod)
            ' Because only one dimension was saved, the thumbnail size is rebuilt as a square, for
            ' example 120 becomes 120x120.
            Dim thSize As Short = readXmlTagValue(mainNode, "ThumbSize", ImageListView1.ThumbnailSize.Width)
            ImageListView1.ThumbnailSize = New Size(thSize, thSize)
            dateFormat = readXmlTagValue(mainNode, "DateFormat", dateFormat)
            timeFormat = readXmlTagValue(mainNode, "TimeFormat", timeFormat)
            useRecycleBin = readXmlTagValue(mainNode, "UseRecycleBin", useRecycleBin)
            slideShowInterval = readXmlTagValue(mainNode, "SlideShowInterval", slideShowInterval)
            gpsInfoFormat = readXmlTagValue(mainNode, "GpsInfoFormat", gpsInfoFormat)
            stampFontSize = readXmlTagValue(mainNode, "FontSize", stampFontSize)
            Dim camNode As XmlNode = mainNode("CameraMemory")
            If camNode IsNot Nothing Then
                ' Cameras are appended to the lists, not replacing them. Each CameraNN child adds
                ' exactly one entry to all four lists, which keeps their indexes aligned; a
                ' missing sub-element adds an empty string.
                For Each node As XmlNode In camNode.ChildNodes
                    cameraNames.Add(readXmlTagValue(node, "Name", String.Empty))
                    cameraPaths.Add(readXmlTagValue(node, "Path", String.Empty))
                    cameraSubdirs.Add(readXmlTagValue(node, "Subdir", String.Empty))
                    cameraDelete.Add(readXmlTagValue(node, "Delete", String.Empty))
                Next
            End If
            createSubfolder = readXmlTagValue(mainNode, "CreateSubfolder", createSubfolder)
            engraveDownloading = readXmlTagValue(mainNode, "EngraveDownloading", engraveDownloading)
            engraveMastering = readXmlTagValue(mainNode, "EngraveMastering", engraveMastering)
            fileNameFormat = readXmlTagValue(mainNode, "FileNameFormat", fileNameFormat)
            previewDownload = readXmlTagValue(mainNode, "PreviewDownload", previewDownload)
            openDownloadedFolder = readXmlTagValue(mainNode, "OpenDownloadedFolder", openDownloadedFolder)
            mergeRibbons = readXmlTagValue(mainNode, "MergeRibbons", mergeRibbons)
            updatePeriod = readXmlTagValue(mainNode, "UpdatePeriod", updatePeriod)
            sValue = readXmlTagValue(mainNode, "LastBackup", Nothing)
            If (sValue IsNot Nothing) AndAlso (sValue.Length > 0) Then
                ' Parses the value written with the same "s" pattern in SaveSettings.
                _lastUpdateCheck = DateTime.ParseExact(sValue, "s", Nothing)
            End If
            sValue = readXmlTagValue(mainNode, "StampLocation", Nothing)
            If (sValue IsNot Nothing) AndAlso (sValue.Length > 0) Then
                ' Enum.Parse accepts either a member name or numeric text, so both forms of the
                ' stored value map back to a StampLocations member.
                stampLocation = [Enum].Parse(GetType(StampLocations), sValue)
            End If
            qualitySize = readXmlTagValue(mainNode, "QualitySize", qualitySize)
            ' Maps the stored boolean back to the Always or Never embedded-thumbnail mode.
            ImageListView1.UseEmbeddedThumbnails = If(readXmlTagValue(mainNode, "UseEmbeddedThumb", ImageListView1.UseEmbeddedThumbnails = UseEmbeddedThumbnails.Always), Manina.Windows.Forms.UseEmbeddedThumbnails.Always, UseEmbeddedThumbnails.Never)
            printBorderless = readXmlTagValue(mainNode, "PrintBorderless", printBorderless)
            printEngrave = readXmlTagValue(mainNode, "PrintEngrave", printEngrave)
            Dim infoNode As XmlNode = mainNode("ShowInfo")
            If infoNode IsNot Nothing Then
                ' Rows are filled by position, from 0 up to the saved child count minus one. Rows
                ' beyond that count keep their current values.
                For i As Short = 0 To infoNode.ChildNodes.Count - 1
                    Dim nChild As XmlNode = infoNode.ChildNodes(i)
                    showInfo(i, 0) = readXmlTagValue(nChild, "Name", String.Empty)
                    showInfo(i, 1) = readXmlTagValue(nChild, "Status", String.Empty)
                Next
            End If
            downloadToCurrentFolder = readXmlTagValue(mainNode, "DownloadToCurrentFolder", downloadToCurrentFolder)
            RibbonCheckBoxUseText.Checked = readXmlTagValue(mainNode, "CustomText", RibbonCheckBoxUseText.Checked)
            RibbonButtonInfoLeftTabMenu.Checked = readXmlTagValue(mainNode, "ReduceMenuLeft", RibbonButtonInfoLeftTabMenu.Checked)
        Catch IOe As System.IO.IOException
        Catch XMLe As XmlException
        End Try
    End Sub

    ''' <summary>
    ''' mainNode(name) returns the first child element with that name, or Nothing. An element that
    ''' is present but empty therefore returns "", not the default, which is why callers that need a
    ''' value check Length &gt; 0. Callers rely on implicit conversion of the string result to
    ''' Boolean, numeric and other types.
    ''' </summary>
    Protected Friend Shared Function readXmlTagValue(ByVal mainNode As XmlNode, ByVal name As String, ByVal defValue As String) As String
        Dim toReturn As String = defValue
        Dim node As XmlElement = mainNode(name)
        If node IsNot Nothing Then
            Dim value As String = node.InnerText
            If value IsNot Nothing Then
                toReturn = value
            End If
        End If
        Return toReturn
    End Function

    ''' <summary>
    ''' A linear scan using String.Equals, which compares ordinally and is case-sensitive. It
    ''' returns -1 when no item has that exact file name.
    ''' </summary>
    Private Function FindFileIndex(ByVal FullFileName As String) As Integer
        For i As Integer = 0 To ImageListView1.Items.Count - 1
            If ImageListView1.Items(i).FileName.Equals(FullFileName) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Reads a property, whose name comes from the lookup string, from each element through late
    ''' binding. Returns the first index whose value equals elementName, or -1 when none does.
    ''' </summary>
    Private Function FindIndexInList(ByVal list As ArrayList, ByVal elementName As String) As Integer
        For i As Integer = 0 To list.Count - 1
            If CallByName(list(i), StringLookup.Lookup(698442045), CallType.Get).Equals(elementName) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ' Rotate images based on orientation information
    Protected Friend Shared Sub fixOrientation(ByVal bmp As Bitmap, ByVal orientation As Exif.Orientations)
        ' Changes the bitmap in place. A normal orientation, or any value not listed here, leaves
        ' it unchanged.
        Select Case orientation
            Case Exif.Orientations.flipHorizontal
                bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Case Exif.Orientations.rotate180
                bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
            Case Exif.Orientations.flipVertical
                ' Rotating 180 degrees and then mirroring horizontally gives the same result as a
                ' vertical flip.
                bmp.RotateFlip(RotateFlipType.Rotate180FlipX)
            Case Exif.Orientations.rotate90_flipHorizontal
                bmp.RotateFlip(RotateFlipType.Rotate90FlipX)
            Case Exif.Orientations.rotate90
                bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
            Case Exif.Orientations.rotate90_flipVertical
                ' Rotating 270 degrees and then mirroring horizontally gives the same result as a
                ' 90-degree rotation followed by a vertical flip.
                bmp.RotateFlip(RotateFlipType.Rotate270FlipX)
            Case Exif.Orientations.rotate270
                bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        End Select
    End Sub

    ' Search images inside of the selected Directory
    Protected Friend Sub LoadImages()
        ' Clears the preview before the list is rebuilt.
        UpdatePictureBox1(String.Empty, False)
        Dim selectedFolder As String
        ' With no selection, or with the Desktop node selected, the desktop directory path is
        ' listed.
        If (ExpTree1.SelectedItem Is Nothing) OrElse ExpTree1.SelectedItem.DisplayName.Equals("Desktop") Then
            selectedFolder = CShItem.DesktopDirectoryPath
        Else
            selectedFolder = ExpTree1.SelectedItem.Path
        End If
        ' Suspending layout batches the clear and all the item additions into a single relayout at
        ' ResumeLayout.
        ImageListView1.SuspendLayout()
        ImageListView1.Items.Clear()
        Try
            pathUsed = selectedFolder
            ' GetFiles returns full paths. Path.Combine returns its second argument unchanged when
            ' that argument is rooted, so each item is files(i) as returned.
            Dim files() As String = IO.Directory.GetFiles(selectedFolder, "*.*")
            Dim f As String
            For i As Short = 0 To files.Length - 1
                f = files(i).ToLower()
                ' The extension is tested on a lowercased copy, so .JPG and .Png match while the
                ' original path casing is kept for the item.
                If f.EndsWith(".jpg") OrElse f.EndsWith(".png") Then
                    ImageListView1.Items.Add(IO.Path.Combine(selectedFolder, files(i)))
                End If
            Next
            Dim itemCountString As String = " image"
            ' Only counts above one get the plural: 0 gives "0 image", 1 gives "1 image" and 3
            ' gives "3 images".
            If ImageListView1.Items.Count > 1 Then itemCountString &= "s"
            Try
                StatusLabel.Text = ImageListView1.Items.Count & itemCountString
            Catch ex As Exception
            End Try
        Catch ex As ArgumentException
        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            ' ArgumentException and ThreadAbortException are swallowed silently; any other failure
            ' while listing is shown as a warning box.
            MessageBox.Show(Me, ex.Message, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        'selecting the selectedFile to deselect the other photos and load info only of it
        Try
            ' Reselects the previously chosen file if it is in the new listing; otherwise, when no
            ' file was chosen before, it scrolls to the first item.
            If (_lastSelectedFile IsNot Nothing) Then
                Dim selectedIndex As Integer = FindFileIndex(_lastSelectedFile)
                If (selectedIndex > -1) Then
                    ImageListView1.Items(selectedIndex).Selected = True
                    ImageListView1.EnsureVisible(selectedIndex)
                End If
            ElseIf (ImageListView1.Items.Count > 0) Then
                ImageListView1.EnsureVisible(0)
            End If
        Catch ex As Exception
        End Try
        ' Layout is resumed before UpdateMenuState, so the menu state is updated against the
        ' finished list.
        ImageListView1.ResumeLayout()
        UpdateMenuState()
    End Sub

End Class
End Namespace
