' Implements the main window's command handlers. It copies dropped or chosen JPEG files into the
' current folder with overwrite prompts, and opens the photo viewer over all images or only the
' selected ones. It builds the orb menu's recent-download list and starts the download window from
' it, and checks for updates against an XML document fetched over HTTP. UpdateMenuState keeps
' ribbon items enabled to match the list, selection and focus, and the stamp-row combo boxes are
' chained so each row's choices depend on the row before. The recent-menu code reads cameraNames,
' cameraPaths, cameraSubdirs and cameraDelete as parallel lists that share one index.
Imports System.IO
Imports System.Security.Permissions
Imports ExifLib
Imports System.Xml
Imports System.Net
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO

Namespace PhotoStamper
Partial Public Class PhotoStamper
    Inherits System.Windows.Forms.RibbonForm

    ''' <summary>
    ''' One ribbon group per stamp row, indexed like StampRows. UpdateStampRows reads its item count
    ''' to tell the state apart: 2 means the extra label and text box are hidden, 4 means they are
    ''' shown.
    ''' </summary>
    Protected StampRowsGrp() As RibbonItemGroup
    ''' <summary>
    ''' Labels that UpdateStampRows adds to and removes from StampRowsGrp together with the matching
    ''' StampRowsTxt box.
    ''' </summary>
    Protected StampRowsTxtLbl() As RibbonLabel
    ''' <summary>
    ''' The _has* and _canRenameFolder flags hold the enabled state last written by UpdateMenuState,
    ''' which writes a control only when its flag changes. They start False, so on the first call a
    ''' condition that is False writes nothing, and those controls keep their designer state.
    ''' </summary>
    Private _hasItems As Boolean
    Private _hasSelection As Boolean
    Private _hasFocusedSelection As Boolean
    Private _hasRenameText As Boolean
    Private _canRenameFolder As Boolean
    Private _hasSingleSelection As Boolean

    Public WithEvents FolderBrowserDialog1 As FolderBrowserDialog

#Region "Download Images"

    ''' <summary>
    ''' Only paths containing ".jpg" or ".jpeg" anywhere, in any case, are copied into pathUsed.
    ''' Each copied file is added to or refreshed in ImageListView1, and the copied files become the
    ''' new selection. The substring test means a name such as photo.jpg.bak also passes.
    ''' </summary>
    Private Sub ImportFiles(ByRef files() As String)
        Dim filesCopied As Boolean = False
        Dim doImageCopy As Boolean = False
        ' Holds the user's latest overwrite answer across loop passes. Starting at Yes lets a
        ' first file with no name clash copy without a prompt.
        Dim fastDownload As MessageBoxPro.Buttons = MessageBoxPro.Buttons.Yes
        ' List indices of the copied files. They are selected in a separate pass after the loop,
        ' so earlier copies are not unselected by later ones.
        Dim selectedIndices As New ArrayList()
        Dim newFileIndex As Short

        ' Layout stays suspended for the whole loop and resumes once the selection is set, so many
        ' added items cause one relayout.
        ImageListView1.SuspendLayout()
        For Each file As String In files
            Dim lowerFile As String
            Dim fileName As String
            Dim copyPath As String
            Dim fileExists As Boolean
            Dim pathInfo As FileInfo

            lowerFile = file.ToLower()
            If Not (lowerFile.Contains(".jpg") OrElse lowerFile.Contains(".jpeg")) _
                        Then
                Continue For
            End If
            fileName = System.IO.Path.GetFileName(file)
            copyPath = System.IO.Path.Combine(pathUsed, fileName)
            ' A file already in the destination folder is skipped rather than copied onto itself.
            ' The match is an exact, case-sensitive string comparison.
            If copyPath.Equals(file) Then
                Continue For
            End If
            Try
                fileExists = IO.File.Exists(copyPath)

                ' After YesToAll or NoToAll no further prompts appear. Any other answer is reset
                ' to Yes here, so a No or Cancel given for one file does not carry over to the
                ' next.
                If fastDownload <> MessageBoxPro.Buttons.NoToAll AndAlso _
                        fastDownload <> MessageBoxPro.Buttons.YesToAll Then
                    fastDownload = MessageBoxPro.Buttons.Yes

                    If fileExists Then
                        fastDownload = MessageBoxPro.Show(MessageBoxPro.BuildFileOverwriteMessage(fileName), _
                                MessageBoxPro.ConfirmReplace, _
                                MessageBoxPro.Icons.ReplaceFile, _
                                CType(62, MessageBoxPro.Buttons), 3)
                    End If
                End If
                ' Yes and YesToAll copy. NoToAll copies only when no file of that name exists yet.
                ' No skips the file, and Cancel ends the loop below. Example: NoToAll given on
                ' file 2 of 3 skips file 2, and file 3, if absent from the destination, is copied
                ' without a prompt.
                Select Case fastDownload
                    Case MessageBoxPro.Buttons.Yes, MessageBoxPro.Buttons.YesToAll
                        doImageCopy = True
                    Case Else
                        doImageCopy = (fastDownload = MessageBoxPro.Buttons.NoToAll AndAlso _
                                Not fileExists)
                End Select
                If doImageCopy Then
                    pathInfo = My.Computer.FileSystem.GetFileInfo(file)

                    ' Overwrite is passed as True because any clash has already been confirmed by
                    ' the user.
                    IO.File.Copy(file, copyPath, True)
                    filesCopied = True
                    ' A result of -1 means the path is not in the list yet, so it is appended and
                    ' gets the last index. Otherwise the existing item is refreshed so it shows
                    ' the new file's contents.
                    newFileIndex = FindFileIndex(copyPath)
                    If newFileIndex = -1 Then
                        ImageListView1.Items.Add(copyPath)
                        newFileIndex = ImageListView1.Items.Count - 1
                    Else
                        ImageListView1.Items(newFileIndex).Update()
                    End If
                    selectedIndices.Add(newFileIndex)
                ElseIf fastDownload = MessageBoxPro.Buttons.Cancel Then
                    Exit For
                End If
            Catch ex As IO.PathTooLongException
                MessageBox.Show(Me, Me.pathUsed & My.Resources.PhotoStamper_DownloadPathTooLong, My.Resources.PhotoStamper_FileOrPathError, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit For
            Catch ex As IO.FileLoadException
                MessageBox.Show(Me, ex.Message, My.Resources.PhotoStamper_DownloadAccessError, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As IO.FileNotFoundException
                MessageBox.Show(Me, My.Resources.PhotoStamper_DownloadFileNotFound1 & fileName & My.Resources.PhotoStamper_DownloadFileNotFound2, _
                    My.Resources.PhotoStamper_FileOrPathError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As IO.IOException
                MessageBox.Show(Me, My.Resources.PhotoStamper_DownloadIOException, _
                    My.Resources.PhotoStamper_FileOrPathError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit For
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, _
                    My.Resources.PhotoStamper_FileOrPathError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit For
            End Try
        Next
        ' The selection changes only when at least one copy succeeded. Skips and cancels leave the
        ' user's current selection as it was.
        If filesCopied Then
            ImageListView1.ClearSelection()
            ' newFileIndex is reused here as the loop counter into selectedIndices.
            For newFileIndex = 0 To selectedIndices.Count - 1
                ImageListView1.Items(CInt(selectedIndices.Item(newFileIndex))).Selected = True
                ImageListView1.EnsureVisible(CInt(selectedIndices.Item(newFileIndex)))
            Next
            If selectedIndices.Count > 0 Then
                ' Gives the list focus, which UpdateMenuState reads when deciding whether delete
                ' is available.
                ImageListView1.Select()
            End If
            SelectedInfoChanged()
        End If
        ImageListView1.ResumeLayout()
        ' Runs even when nothing was copied, so the ribbon state matches the list either way.
        UpdateMenuState()
    End Sub

    ''' <summary>
    ''' Opens the viewer over every image that imageInfoLoop returns from the whole list. It starts
    ''' at the position of the first selected file within that list, or at 0 when nothing is
    ''' selected.
    ''' </summary>
    Private Sub ShowPhotoEditor(ByVal stampTest As Boolean)
        Dim selectedImages As ArrayList = imageInfoLoop(ImageListView1.Items.GetEnumerator, False)
        If selectedImages.Count > 0 Then
            Try
                Dim dlgIndex As Integer = 0
                If ImageListView1.SelectedItems.Count > 0 Then
                    dlgIndex = FindIndexInList(selectedImages, ImageListView1.SelectedItems(0).FileName)
                End If
                Dim viewer As New PhotoViewer(CShort(dlgIndex), stampTest, selectedImages)
                viewer.ShowDialog()
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here explicitly.
                viewer.Dispose()
                UpdateMenuState()
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, My.Resources.PhotoStamper_StampError, _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same as ShowPhotoEditor, but the viewer gets only the selected images and always starts at
    ''' the first of them.
    ''' </summary>
    Private Sub ShowSelectedPhotoEditor(ByVal stampTest As Boolean)
        Dim selectedImages As ArrayList = imageInfoLoop(ImageListView1.SelectedItems.GetEnumerator, False)
        If selectedImages.Count > 0 Then
            Try
                Dim viewer As New PhotoViewer(0, stampTest, selectedImages)
                viewer.ShowDialog()
                viewer.Dispose()
                UpdateMenuState()
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, My.Resources.PhotoStamper_StampError, _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the recent list with a fixed layout that RecentItemClick depends on: a title
    ''' separator at 0, one button per camera from 1 to n, a separator only if n &gt; 0, then the
    ''' browse button and the preferences button last. With 2 cameras the items are title, cam, cam,
    ''' separator, browse, preferences, so Count is 6 and browse sits at Count-2 = 4.
    ''' </summary>
    Private Sub BuildRecentMenu()
        Ribbon1.OrbDropDown.RecentItems.Clear()
        Dim rcntBrowse As RibbonButton
        Dim rcntPref As RibbonButton
        Dim rcntTitle As New RibbonSeparator(My.Resources.PhotoStamper_RecentlyDownloaded)
        Ribbon1.OrbDropDown.RecentItems.Add(rcntTitle)
        Dim rcntItem As RibbonButton
        Dim rcntSep As RibbonSeparator
        For i As Short = 0 To cameraNames.Count - 1
            rcntItem = New RibbonButton(cameraNames.Item(i).ToString & _
                My.Resources.PhotoStamper_DownloadFromLeft & _
                cameraPaths.Item(i).ToString & _
                My.Resources.PhotoStamper_DownloadFromRight)
            rcntItem.Image = ImageResources.GetImage012()
            rcntItem.SmallImage = ImageResources.GetImage012()
            AddHandler rcntItem.Click, AddressOf RecentItemClick
            ' A camera with no stored path is listed but cannot be clicked.
            If cameraPaths.Item(i) = String.Empty Then
                rcntItem.Enabled = False
            End If
            Ribbon1.OrbDropDown.RecentItems.Add(rcntItem)
        Next

        ' With no cameras the list is just title, browse and preferences, so browse still sits at
        ' Count-2 and preferences at Count-1.
        If cameraNames.Count > 0 Then
            rcntSep = New RibbonSeparator()
            Ribbon1.OrbDropDown.RecentItems.Add(rcntSep)
        End If

        rcntBrowse = New RibbonButton(My.Resources.PhotoStamper_DownloadSelectFolderButton)
        AddHandler rcntBrowse.Click, AddressOf RecentItemClick
        rcntBrowse.Image = ImageResources.GetImage012()
        rcntBrowse.SmallImage = ImageResources.GetImage012()
        Ribbon1.OrbDropDown.RecentItems.Add(rcntBrowse)

        rcntPref = New RibbonButton(My.Resources.PhotoStamper_PreferencesButton)
        AddHandler rcntPref.Click, AddressOf RecentItemClick
        rcntPref.Image = ImageResources.GetImage012()
        rcntPref.SmallImage = ImageResources.GetImage012()
        Ribbon1.OrbDropDown.RecentItems.Add(rcntPref)
    End Sub
    ''' <summary>
    ''' Finds where the clicked button sits in the recent list and picks the download source from
    ''' that position. It then opens DownloadWindow from that source to the download target and
    ''' saves the dialog's preview choice.
    ''' </summary>
    Private Sub RecentItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = -1
        For i As Short = 0 To Ribbon1.OrbDropDown.RecentItems.Count
            If sender Is Ribbon1.OrbDropDown.RecentItems(i) Then
                index = i
                Exit For
            End If
        Next
        If index > -1 Then
            Dim useSubdirs As Boolean = False
            Dim useEject As Boolean = False
            Dim cameraLabel As String = Nothing
            Dim useFilesFrom As String
            ' The second-to-last entry asks for a folder, and cancelling the folder dialog
            ' abandons the download. The last entry downloads from the folder selected in the
            ' tree.
            If index = Ribbon1.OrbDropDown.RecentItems.Count - 2 Then
                If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                useFilesFrom = FolderBrowserDialog1.SelectedPath
            ElseIf index = Ribbon1.OrbDropDown.RecentItems.Count - 1 Then
                useFilesFrom = ExpTree1.SelectedItem.Path
            Else
                ' Subtracts one to skip the title separator, turning the list position into an
                ' index into the camera lists. Example: the button at position 2 maps to camera 1.
                index -= 1
                useFilesFrom = cameraPaths(index)
                useSubdirs = cameraSubdirs(index)
                useEject = cameraDelete(index)
                cameraLabel = cameraNames(index)
            End If
            ' The resource text for My Computer is not a real folder, so it is replaced with the
            ' desktop directory path. The same mapping is applied to the target below.
            If useFilesFrom.Equals(My.Resources.PhotoStamper_PathMyComputer) Then
                useFilesFrom = ExpTreeLib.CShItem.DesktopDirectoryPath
            End If
            ' IIf evaluates both arguments, so the tree's selected path is read even when
            ' downloadPath is used. The Object result is converted to String on assignment.
            Dim useDownloadTo As String = IIf(downloadToCurrentFolder, ExpTree1.SelectedItem.Path, downloadPath)

            If useDownloadTo.Equals(My.Resources.PhotoStamper_PathMyComputer) Then
                useDownloadTo = ExpTreeLib.CShItem.DesktopDirectoryPath
            End If

            Dim downloadDlg As New DownloadWindow(cameraLabel, useFilesFrom, useDownloadTo, useSubdirs, useEject)
            ' The preview checkbox is copied in before the dialog opens and read back after it
            ' closes, so the choice persists between downloads.
            downloadDlg.RibbonCheckBox1.Checked = previewDownload
            downloadDlg.ShowDialog()
            previewDownload = downloadDlg.RibbonCheckBox1.Checked

            ' The tree is refreshed so any newly created download folders appear in it.
            ExpTree1.Refresh()
            ' The tree jumps to the dialog's output folder only when that preference is on and the
            ' user did not cancel.
            If openDownloadedFolder AndAlso Not (downloadDlg.cancelPressed) Then
                outputPath = downloadDlg.pathOut
                ExpTree1.ExpandANode(outputPath, True)
            End If
            downloadDlg.Dispose()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The tree is refreshed before the images are loaded, so the image load sees the current
    ''' folder state.
    ''' </summary>
    Private Sub RefreshAndLoadImages()
        ExpTree1.Refresh()
        LoadImages()
    End Sub

    ''' <summary>
    ''' Fetches an XML document and reads three attributes of its root element. Any failure is
    ''' swallowed and leaves the three strings empty, which the branches below treat as failure.
    ''' WholeProgram compares versions and offers the download page, while the other mode opens the
    ''' address in the second attribute.
    ''' </summary>
    Private Sub CheckForUpdates(ByVal ex As updateStatus, ByVal notify As Boolean)
        Dim downloadPage As String
        Dim verNum As String = String.Empty
        Dim updateSource As String = String.Empty
        Dim remoteVersion As Version = Nothing
        downloadPage = String.Empty
        Try
            Dim updateDoc As XmlDocument
            Dim updateRequest As HttpWebRequest
            Dim verInfo As String = StringLookup.Lookup(698442982)
            ' The program's .config file may point the check at another address.
            Dim updateAddress As String = If(My.Settings.UpdateAddress = String.Empty, AboutWindow.decode(verInfo), My.Settings.UpdateAddress)
            updateRequest = CType(HttpWebRequest.Create(updateAddress), HttpWebRequest)
            ' The Using block disposes the response once the document has been loaded from its
            ' stream.
            Using updateResponse As HttpWebResponse = CType(updateRequest.GetResponse(), HttpWebResponse)
                updateDoc = New XmlDocument()
                updateDoc.Load(updateResponse.GetResponseStream())
            End Using
            ' XmlElement.GetAttribute returns an empty string for a missing attribute, so a
            ' missing attribute and a failed request look the same from here on.
            verNum = updateDoc.DocumentElement.GetAttribute(StringLookup.Lookup(698443589))
            updateSource = updateDoc.DocumentElement.GetAttribute(StringLookup.Lookup(698443595))
            downloadPage = updateDoc.DocumentElement.GetAttribute(StringLookup.Lookup(698443609))
        Catch ex2 As Exception
        End Try

        ' An empty version string raises a network error only when notify is set. A silent
        ' automatic check shows nothing on failure, because TryParse also fails and the last
        ' branch needs notify.
        If ex = updateStatus.WholeProgram Then
            If notify AndAlso verNum = String.Empty Then
                MessageBox.Show(Me, My.Resources.PhotoStamper_UpdateNetworkError, My.Resources.PhotoStamper_StampError, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Version.TryParse(verNum, remoteVersion) AndAlso remoteVersion > New Version(Application.ProductVersion) Then
                If MessageBox.Show(Me, My.Resources.PhotoStamper_UpdateUpdateFound1 & _
                    verNum & My.Resources.PhotoStamper_UpdateUpdateFound2, _
                            My.Resources.PhotoStamper_Updater, _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Only http or https addresses are handed to the shell, and anything else is
                    ' silently not opened.
                    If IsWebAddress(downloadPage) Then
                        System.Diagnostics.Process.Start(downloadPage)
                    End If
                End If
            ElseIf notify Then
                MessageBox.Show(Me, My.Resources.PhotoStamper_UpdateNoUpdate, StringLookup.Lookup(698443312), _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        ElseIf updateSource = String.Empty Then
            MessageBox.Show(Me, My.Resources.PhotoStamper_UpdateExifError, _
                        My.Resources.PhotoStamper_StampError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If IsWebAddress(updateSource) Then
                System.Diagnostics.Process.Start(updateSource)
            End If
        End If
    End Sub

    Private Shared Function IsWebAddress(ByVal address As String) As Boolean
        Return address IsNot Nothing AndAlso _
            (address.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse _
             address.StartsWith("https://", StringComparison.OrdinalIgnoreCase))
    End Function

    Private Sub CheckForUpdatesClick(ByVal sender As Object, ByVal e As EventArgs)
        CheckForUpdates(updateStatus.WholeProgram, True)
    End Sub
    Private Sub OpenDownloadPageClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonOrbMenuItem8.Click
        CheckForUpdates(updateStatus.UpdateExif, True)
    End Sub
    ''' <summary>
    ''' updatePeriod 0 to 3 means at least 1, 7 or 14 days or one month since the last check. Any
    ''' other value never triggers a check. The timestamp is set whether or not the check succeeded.
    ''' Example: with period 1 and a last check 8 days ago, a check runs.
    ''' </summary>
    Private Sub AutoCheckForUpdates()
        If (updatePeriod = 0 AndAlso _lastUpdateCheck < DateTime.Now.AddDays(-1)) OrElse _
                (updatePeriod = 1 AndAlso _lastUpdateCheck < DateTime.Now.AddDays(-7)) OrElse _
                (updatePeriod = 2 AndAlso _lastUpdateCheck < DateTime.Now.AddDays(-14)) OrElse _
                (updatePeriod = 3 AndAlso _lastUpdateCheck < DateTime.Now.AddMonths(-1)) Then
            CheckForUpdates(updateStatus.WholeProgram, False)
            _lastUpdateCheck = DateTime.Now
        End If
    End Sub


    ''' <summary>
    ''' Works out five conditions in order: the list has items, there is a selection, the first
    ''' selected image has EXIF data, there is a selection plus rename text, and there is a focused
    ''' selection. The last one also feeds the folder-rename check. Each group of controls is
    ''' written only when its cached flag changes.
    ''' </summary>
    Private Sub UpdateMenuState()
        Dim imgFocused As Integer
        ' The list counts as focused only while the inline rename box is hidden, so typing a new
        ' name does not enable delete.
        If ImageListView1.Focused AndAlso Not textBoxRename.Visible Then
            imgFocused = 1
        Else
            imgFocused = 0
        End If
        Dim enabledStatus As Boolean
        Dim hasItems As Boolean
        Dim imgFocusedBool As Boolean = (Not imgFocused.Equals(0))
        Dim selectedImages As ArrayList

        ' Counts what imageInfoLoop returns, not the raw item count, so the two can differ.
        hasItems = (imageInfoLoop(ImageListView1.Items.GetEnumerator, False).Count > 0)
        If _hasItems <> hasItems Then
            _hasItems = hasItems
            PrintMenuItem.Enabled = hasItems
            RibbonButton23.Enabled = hasItems
            RibbonButton22.Enabled = hasItems
            RibbonButton6.Enabled = hasItems
            RibbonButton20.Enabled = hasItems
            ToolsMenuItem.Enabled = hasItems
            RibbonButton26.Enabled = hasItems
        End If

        selectedImages = imageInfoLoop(ImageListView1.SelectedItems.GetEnumerator, False)

        enabledStatus = (selectedImages.Count > 0)
        If _hasSelection <> enabledStatus Then
            _hasSelection = enabledStatus
            RibbonButton17.Enabled = enabledStatus
            ZoomMenuItem.Enabled = enabledStatus
            RibbonButton13.Enabled = enabledStatus
            RibbonButton11.Enabled = enabledStatus
            RibbonButton27.Enabled = enabledStatus
            HelpMenuItem.Enabled = enabledStatus
            SettingsMenuItem.Enabled = enabledStatus
            RibbonButton19.Enabled = enabledStatus
            RibbonButton15.Enabled = enabledStatus
            RibbonButton21.Enabled = enabledStatus
            RibbonButton24.Enabled = enabledStatus
            LanguageMenuItem.Enabled = enabledStatus
            RibbonButton28.Enabled = enabledStatus
            RibbonButton14.Enabled = enabledStatus
            RibbonButton55.Enabled = enabledStatus
            RibbonButton30.Enabled = enabledStatus
            RibbonButton25.Enabled = enabledStatus
            RibbonButton7.Enabled = enabledStatus
            RibbonButton8.Enabled = enabledStatus
            RotateMenuItem.Enabled = enabledStatus
            RibbonButton9.Enabled = enabledStatus
        End If

        ' AndAlso stops selectedImages.Item(0) from being read when the selection is empty. Only
        ' the first selected image's HasExif is checked.
        enabledStatus = If((enabledStatus AndAlso selectedImages.Item(0).HasExif), True, False)

        If _hasSingleSelection <> enabledStatus Then
            _hasSingleSelection = enabledStatus
            ExifInfoButton.Enabled = enabledStatus
        End If

        ' A VB string comparison treats Nothing as empty, so this is True for any non-empty rename
        ' text when images are selected.
        enabledStatus = If(selectedImages.Count > 0 AndAlso RibbonTextBox2.TextBoxText > String.Empty, True, False)

        If _hasRenameText <> enabledStatus Then
            _hasRenameText = enabledStatus
            RibbonButton2.Enabled = enabledStatus
            RibbonButton69.Enabled = enabledStatus
        End If

        ' Uses the raw SelectedItems count, unlike the checks above, and requires the focus
        ' condition worked out earlier.
        enabledStatus = If(ImageListView1.SelectedItems.Count > 0 AndAlso imgFocusedBool, True, False)
        If _hasFocusedSelection <> enabledStatus Then
            _hasFocusedSelection = enabledStatus
            DeleteMenuItem.Enabled = enabledStatus
            RibbonButton21.Enabled = enabledStatus
        End If

        ' Reuses the focused-selection result, so these items are enabled when the tree allows
        ' folder renaming or a focused selection exists.
        enabledStatus = If(ExpTree1.AllowFolderRename OrElse enabledStatus, True, False)
        If _canRenameFolder <> enabledStatus Then
            _canRenameFolder = enabledStatus
            EraseMenuItem.Enabled = enabledStatus
            RibbonButton18.Enabled = enabledStatus
        End If
    End Sub
    ''' <summary>
    ''' When a row's text matches the snap display text, the row's label and text box are added to
    ''' its group (2 items become 4). Otherwise they are removed again (4 become 2) and the text is
    ''' cleared. The next row is then refilled with this row's options minus the one chosen, or all
    ''' of them when the snap entry is chosen. It is shown only if this row has text, and its text
    ''' is cleared. Example: options A, B, C with B chosen give the next row A and C.
    ''' </summary>
    Private Sub UpdateStampRows(ByVal index As Short)
        If Not StampRows(index) Is Nothing Then
            Dim nextIndex As Short = index + 1
            If StampRows(index).TextBoxText.ToLower() = My.Resources.PhotoStamper_TextSnapDisplay Then
                If StampRowsGrp(index).Items.Count = 2 Then
                    StampRowsGrp(index).Items.Add(StampRowsTxtLbl(index))
                    StampRowsGrp(index).Items.Add(StampRowsTxt(index))
                End If
            ElseIf StampRowsGrp(index).Items.Count = 4 Then
                StampRowsGrp(index).Items.RemoveRange(2, 2)
                StampRowsTxt(index).TextBoxText = String.Empty
            End If
            ' The last row has no following row to refill.
            If index < StampRows.Length - 1 Then
                StampRows(nextIndex).DropDownItems.Clear()
                If StampRows(index).TextBoxText.Length > 0 Then
                    For j As Integer = 0 To StampRows(index).DropDownItems.Count - 1
                        If StampRows(index).TextBoxText.ToLower() = My.Resources.PhotoStamper_TextSnapDisplay OrElse _
                                StampRows(index).TextBoxText <> _
                            StampRows(index).DropDownItems.Item(j).Text Then
                            StampRows(nextIndex).DropDownItems.Add(New RibbonButton())
                            StampRows(nextIndex).DropDownItems.Item(StampRows(nextIndex).DropDownItems.Count - 1).Text = _
                                StampRows(index).DropDownItems.Item(j).Text
                        End If
                    Next
                    ' An empty row hides the next one, so rows are filled strictly in order.
                    StampRowsGrp(nextIndex).Visible = True
                Else
                    StampRowsGrp(nextIndex).Visible = False
                End If
                StampRows(nextIndex).TextBoxText = String.Empty
            End If
        End If
    End Sub

#Region "Ribbon Events"


    ''' <summary>
    ''' Each handler here passes its fixed row number, so the combo box-to-row mapping lives in
    ''' these Handles clauses.
    ''' </summary>
    Private Sub StampRow0Changed(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStampSpot.TextBoxTextChanged
        UpdateStampRows(0)
    End Sub

    Private Sub StampRow1Changed(ByVal sender As Object, ByVal e As EventArgs) Handles cmbImageSize.TextBoxTextChanged
        UpdateStampRows(1)
    End Sub

    Private Sub StampRow2Changed(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOpenAction.TextBoxTextChanged
        UpdateStampRows(2)
    End Sub

    Private Sub StampRow3Changed(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonComboBox1.TextBoxTextChanged
        UpdateStampRows(3)
    End Sub

    Private Sub StampRow4Changed(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonComboBox3.TextBoxTextChanged
        UpdateStampRows(4)
    End Sub

    Private Sub StampRow5Changed(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonComboBox5.TextBoxTextChanged
        UpdateStampRows(5)
    End Sub

    Private Sub StampRow6Changed(ByVal sender As Object, ByVal e As EventArgs)
        UpdateStampRows(6)
    End Sub

    Private Sub StampRow7Changed(ByVal sender As Object, ByVal e As EventArgs)
        UpdateStampRows(7)
    End Sub

    Private Sub StampRow0DropDownChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStampSpot.DropDownItemClicked
        UpdateStampRows(0)
    End Sub

    Private Sub StampRow1DropDownChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbImageSize.DropDownItemClicked
        UpdateStampRows(1)
    End Sub

    Private Sub StampRow2DropDownChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOpenAction.DropDownItemClicked
        UpdateStampRows(2)
    End Sub

    Private Sub StampRow3DropDownChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonComboBox1.DropDownItemClicked
        UpdateStampRows(3)
    End Sub

    Private Sub StampRow4DropDownChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonComboBox3.DropDownItemClicked
        UpdateStampRows(4)
    End Sub

    Private Sub StampRow5DropDownChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonComboBox5.DropDownItemClicked
        UpdateStampRows(5)
    End Sub

    ''' <summary>
    ''' Rotate90FlipNone turns clockwise and Rotate270FlipNone turns a quarter turn
    ''' counter-clockwise. The menu handlers pass the same values as their ribbon buttons.
    ''' </summary>
    Private Sub RotateClockwiseClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton13.Click
        rotateImage(RotateFlipType.Rotate90FlipNone)
    End Sub
    Private Sub RotateClockwiseMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles ContextStampMenuItem.Click, PrintMenuItem.Click, ImportMenuItem.Click
        rotateImage(RotateFlipType.Rotate90FlipNone)
    End Sub
    Private Sub RotateCounterClockwiseClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton11.Click
        rotateImage(RotateFlipType.Rotate270FlipNone)
    End Sub
    Private Sub RotateCounterClockwiseMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles ContextDeleteAllMenuItem.Click, SettingsMenuItem.Click, ExportMenuItem.Click
        rotateImage(RotateFlipType.Rotate270FlipNone)
    End Sub
    Private Sub Rotate180Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton27.Click
        rotateImage(RotateFlipType.Rotate180FlipNone)
    End Sub
    Private Sub Rotate180MenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles ContextOpenMenuItem.Click, HelpMenuItem.Click, ReportMenuItem.Click
        rotateImage(RotateFlipType.Rotate180FlipNone)
    End Sub
    ''' <summary>
    ''' Passes Nothing for both sender and event arguments when forwarding the call.
    ''' </summary>
    Private Sub StampOperationClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton19.Click
        StampButtonClick(Nothing, Nothing)
    End Sub
    Private Sub UndoClick(ByVal sender As Object, ByVal e As EventArgs) Handles UndoButton.Click
        PerformUndo()
    End Sub
    Private Sub UndoMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        PerformUndo()
    End Sub
    Private Sub RedoClick(ByVal sender As Object, ByVal e As EventArgs) Handles RedoButton.Click
        PerformRedo()
    End Sub
    Private Sub RedoMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        PerformRedo()
    End Sub
    Private Sub PasteClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton18.Click
        PerformPaste()
    End Sub
    Private Sub PasteMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles ContextPasteMenuItem.Click, EraseMenuItem.Click, DownloadMenuItem.Click
        PerformPaste()
    End Sub
    Private Sub OpenEditorClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton20.Click
        ShowPhotoEditor(False)
    End Sub
    Private Sub OpenEditorMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        ShowPhotoEditor(False)
    End Sub
    Private Sub OpenEditorButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton22.Click
        ShowPhotoEditor(False)
    End Sub
    Private Sub OpenSelectedClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton23.Click
        ShowPhotoEditor(True)
    End Sub
    Private Sub OpenSelectedMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles SlideShowToolStripMenuItem.Click, RibbonOrbMenuItem11.Click
        ShowPhotoEditor(True)
    End Sub
    Private Sub OpenSelectedButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton26.Click
        ShowPhotoEditor(True)
    End Sub
    Private Sub ShowSelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton21.Click
        ShowSelectedPhotoEditor(False)
    End Sub
    Private Sub ShowSelectionMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        ShowSelectedPhotoEditor(False)
    End Sub
    Private Sub ShowSelectionAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton24.Click
        ShowSelectedPhotoEditor(True)
    End Sub
    Private Sub RefreshFoldersClick(ByVal sender As Object, ByVal e As EventArgs)
        RefreshFolders()
    End Sub
    ''' <summary>
    ''' Both refresh handlers refresh the tree and then reload the images.
    ''' </summary>
    Private Sub RefreshFoldersMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        RefreshAndLoadImages()
    End Sub
    Private Sub RefreshFoldersButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonOrbMenuItem6.Click
        RefreshAndLoadImages()
    End Sub
    Private Sub CheckUpdatesButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonOrbMenuItem7.Click
        CheckForUpdates(updateStatus.WholeProgram, True)
    End Sub
    Private Sub OpenProductPageClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonOrbMenuItem9.Click
        CheckForUpdates(updateStatus.UpdateExif, True)
    End Sub
    Private Sub ShowOptionsClick(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonOrbOptionButton1.Click
        ' The Options window lives in its own assembly beside the program, which references this one.
        Dim optionsDlg As Object = Activator.CreateInstance(Type.GetType("PhotoStamper.OptionsWindow, PhotoStamperOptions", True), False, False)
        ' These calls are late-bound on Object and are resolved at run time.
        optionsDlg.ShowDialog()
        optionsDlg.Dispose()
    End Sub

#End Region
End Class
End Namespace
