/*
 * Moves settings between the PhotoStamper static fields and the option controls, and keeps the
 * controls consistent while they are edited. On Load, LoadSettingsIntoControls fills the lists and
 * sets each control, and records in the last* fields the thumbnail and Explorer states. Apply and
 * OK run SaveSettingsFromControls, which writes every control back. It reloads images only when a
 * thumbnail setting changed, and registers or unregisters Explorer entries only for boxes that
 * changed. Restore Defaults sets the controls from the default* fields and saves at once. Other
 * handlers keep camera rows without names from being ticked or selected, place a browse button on
 * the folder cell, reorder the info list, and redraw the sample stamp.
 */
namespace PhotoStamper {
    public partial class OptionsWindow : System.Windows.Forms.Form {

        /// <summary>
        /// The colour lives in the button's BackColor, which SaveSettingsFromControls reads.
        /// Cancelling the dialog leaves both the colour and the preview unchanged.
        /// </summary>
        private void OnTextColorClick(object sender, System.EventArgs e) {
            ColorDialog1.Color = ColorTextButton.BackColor;
            if (ColorDialog1.ShowDialog() == System.Windows.Forms.DialogResult.OK) {
                ColorTextButton.BackColor = ColorDialog1.Color;
                RefreshPreview();
            }
        }

        /// <summary>
        /// Saves nothing, so edits made since the last Apply are dropped. The tab index is kept so
        /// that the next Load reopens on the same tab.
        /// </summary>
        private void OnCloseClick(object sender, System.EventArgs e) {
            PhotoStamper.OptionsTab = OptionsTabs.SelectedIndex;
            this.Close();
        }

        private void OnOutlineColorClick(object sender, System.EventArgs e) {
            ColorDialog1.Color = ColorOutlineButton.BackColor;
            if (ColorDialog1.ShowDialog() == System.Windows.Forms.DialogResult.OK) {
                ColorOutlineButton.BackColor = ColorDialog1.Color;
                RefreshPreview();
            }
        }

        /// <summary>
        /// Builds the combo text as the sample followed by the format, for example the current date
        /// in yyyy-MM-dd, then " (yyyy-MM-dd)". Items and selections built from the same moment
        /// produce equal strings.
        /// </summary>
        private string FormatDateLabel(System.DateTime date, string format) {
            return date.ToString(format) + " (" + format + ")";
        }

        private void LoadSettingsIntoControls(object sender, System.EventArgs e) {
            // Fill the controls
            OptionsTabs.SelectTab(PhotoStamper.OptionsTab);
            // Recorded before any control changes, so that saving can tell whether the thumbnail
            // settings were altered.
            lastThumbnailSize = PhotoStamper.thumbnailSize;
            lastUseExifThumbnails = PhotoStamper.useExifThumbnails;
            numThumbnailSize.Value = lastThumbnailSize;
            // Rounds the loaded size to the nearest multiple of 20 and fills the size label.
            SnapThumbnailSize(null, null);
            ColorTextButton.BackColor = PhotoStamper.textColor;
            ColorOutlineButton.BackColor = PhotoStamper.outlineColor;
            // outlineMethod must be 0 to 3, the indexes of cmbTextStyle's four items.
            cmbTextStyle.SelectedIndex = PhotoStamper.outlineMethod;
            System.DateTime objNow = System.DateTime.Now;

            // Date formats
            short intIndex = 0;
            for (intIndex = 0;
                intIndex <= DateFormats.Length - 1;
                intIndex++)
                cmbDateFormat.Items.Add(FormatDateLabel(objNow, DateFormats[intIndex]));

            // The selection matches by text. It works because objNow is the same value used to
            // build the items, so the stored format's label equals its list item.
            cmbDateFormat.SelectedItem = FormatDateLabel(objNow, PhotoStamper.dateFormat);

            // This loop adds the time formats to their list
            for (intIndex = 0; intIndex <= TimeFormats.Length - 1; intIndex++)
                cmbTimeFormat.Items.Add(FormatDateLabel(objNow, TimeFormats[intIndex]));

            cmbTimeFormat.SelectedItem = FormatDateLabel(objNow, PhotoStamper.timeFormat);
            chkUseRecycleBin.Checked = PhotoStamper.useRecycleBin;
            // Stored in milliseconds and shown in seconds: 5000 becomes 5.
            numInterval.Value = new decimal(
                PhotoStamper.slideShowInterval / 1000.0);

            // The four camera lists are parallel and read at the same index, so they must be the
            // same length.
            for (intIndex = 0;
                intIndex <= PhotoStamper.cameraNames.Count - 1;
                intIndex++) {
                System.Data.DataRow newRow = cameraTable.NewRow();
                newRow[CAMERA] = PhotoStamper.cameraNames[intIndex];
                newRow[PATH] = PhotoStamper.cameraPaths[intIndex];
                newRow[SUBDIR] = PhotoStamper.cameraSubdirs[intIndex];
                newRow[DELETE] = PhotoStamper.cameraDelete[intIndex];
                cameraTable.Rows.Add(newRow);
            }

            // Formats starting with "#" are shown as they are, and all others as a sample name.
            // Either way the item index equals the array index that saving reads.
            for (intIndex = 0; intIndex <= FileNameFormats.Length - 1; intIndex++) {
                if (FileNameFormats[intIndex].StartsWith("#"))
                    cmbFileNameFormat.Items.Add(FileNameFormats[intIndex]);
                else cmbFileNameFormat.Items.Add(
                    FormatDateLabel(objNow, FileNameFormats[intIndex]));
            }

            // The same "#" test is applied to the stored format, so that it produces the same text
            // as its list item.
            if (PhotoStamper.fileNameFormat.StartsWith("#"))
                cmbFileNameFormat.SelectedItem = PhotoStamper.fileNameFormat;
            else
                cmbFileNameFormat.SelectedItem = FormatDateLabel(objNow, PhotoStamper.fileNameFormat);

            txtDownloadLocation.Text = PhotoStamper.downloadPath;
            chkCreateSubfolder.Checked = PhotoStamper.createSubfolder;
            chkEngraveDownloadTime.Checked = PhotoStamper.engraveDownloading;
            chkEngraveCreationDate.Checked = PhotoStamper.engraveMastering;
            txtPictureFolder.Text = PhotoStamper.outputPath;
            chkRotateVerticalPics.Checked = PhotoStamper.rotatePortraitPictures;
            chkOpenDownloadFolder.Checked = PhotoStamper.openDownloadedFolder;
            cmbUpdatePeriod.SelectedIndex = PhotoStamper.updatePeriod;
            cmbStampLocation.SelectedIndex = (int)PhotoStamper.stampLocation;
            cmbQualityPower.SelectedIndex = PhotoStamper.qualitySize;
            chkUseExifThumbnails.Checked = PhotoStamper.useExifThumbnails;
            cmbGpsInfoFormat.SelectedIndex = PhotoStamper.gpsInfoFormat;
            numFontSize.Value = new decimal(PhotoStamper.stampFontSize);
            ShowInfoList.Items.Clear();

            // showInfo has two columns per row, so Length / 2 − 1 is the last row index. With 6
            // rows, Length is 12 and the loop runs over rows 0 to 5. Column 0 is the shown name
            // and column 1 is text converted to the tick state.
            for (int infoRow = 0; infoRow <= System.Math.Round(
                PhotoStamper.showInfo.Length / 2.0 - 1); infoRow++) {
                bool isChecked = Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(PhotoStamper.showInfo[infoRow, 1]);
                ShowInfoList.Items.Add(PhotoStamper.showInfo[infoRow, 0], isChecked);
            }

            // The CheckedChanged handler of the second button sets whether the path box and its
            // browse button can be used.
            if (PhotoStamper.downloadToCurrentFolder)
                radDownloadLocation0.Checked = true;
            else
                radDownloadLocation1.Checked = true;
            // Explorer states come from the registry, not from saved settings. They are stored in
            // the last* fields so that saving only writes the boxes that changed.
            lastShellMenu = IsShellMenuRegistered();
            chkShellMenu.Checked = lastShellMenu;
            lastFileMenus = AreFileMenusRegistered();
            chkFileMenus.Checked = lastFileMenus;
            lastJpegEntries = AreImageEntriesRegistered(ImageType.Jpeg);
            chkJpegEntries.Checked = lastJpegEntries;
            lastTiffEntries = AreImageEntriesRegistered(ImageType.Tiff);
            chkTiffEntries.Checked = lastTiffEntries;
            // Drawn last, once the formats, colours and style are all set.
            RefreshPreview();
        }

        private void OnSaveAndCloseClick(object sender, System.EventArgs e) {
            // Saves first. OnCloseClick then records the tab and closes.
            SaveSettingsFromControls(null, null);
            this.OnCloseClick(null, null);
        }

        private void SaveSettingsFromControls(object sender, System.EventArgs e) {
            PhotoStamper.textColor = ColorTextButton.BackColor;
            PhotoStamper.outlineColor = ColorOutlineButton.BackColor;
            PhotoStamper.outlineMethod = cmbTextStyle.SelectedIndex;
            // The saved size is at most 256, so a box value of 260 or 280 is stored as 256.
            PhotoStamper.thumbnailSize = (short)System.Math.Min(numThumbnailSize.Value, 256);
            // A selection must exist, because the index reads the format arrays directly.
            PhotoStamper.dateFormat = DateFormats[cmbDateFormat.SelectedIndex];
            PhotoStamper.timeFormat = TimeFormats[cmbTimeFormat.SelectedIndex];
            // The four lists are rebuilt from the table. Rows whose name is blank are left out,
            // and names and paths are trimmed, so "  Cam " is saved as "Cam".
            PhotoStamper.cameraNames.Clear();
            PhotoStamper.cameraPaths.Clear();
            PhotoStamper.cameraSubdirs.Clear();
            PhotoStamper.cameraDelete.Clear();
            int intIndex = 0;
            for (intIndex = 0; intIndex <= cameraTable.Rows.Count - 1; intIndex++) {
                System.Data.DataRow row = cameraTable.Rows[intIndex];
                if (row[CAMERA].ToString().Trim().Length > 0) {
                    PhotoStamper.cameraNames.Add(row[CAMERA].ToString().Trim());
                    PhotoStamper.cameraPaths.Add(row[PATH].ToString().Trim());
                    PhotoStamper.cameraSubdirs.Add(row[SUBDIR]);
                    PhotoStamper.cameraDelete.Add(row[DELETE]);
                }
            }

            PhotoStamper.useRecycleBin = chkUseRecycleBin.Checked;
            // Seconds back to milliseconds. The box's maximum of 32 gives 32000, which fits in an
            // Int16 (at most 32767).
            PhotoStamper.slideShowInterval = System.Convert.ToInt16(numInterval.Value * 1000);
            PhotoStamper.fileNameFormat = FileNameFormats[cmbFileNameFormat.SelectedIndex];
            PhotoStamper.downloadPath = txtDownloadLocation.Text;
            PhotoStamper.createSubfolder = chkCreateSubfolder.Checked;
            PhotoStamper.engraveDownloading = chkEngraveDownloadTime.Checked;
            PhotoStamper.engraveMastering = chkEngraveCreationDate.Checked;
            PhotoStamper.outputPath = txtPictureFolder.Text;
            PhotoStamper.rotatePortraitPictures = chkRotateVerticalPics.Checked;
            PhotoStamper.openDownloadedFolder = chkOpenDownloadFolder.Checked;
            PhotoStamper.updatePeriod = cmbUpdatePeriod.SelectedIndex;
            PhotoStamper.stampLocation = (PhotoStamper.StampLocations)cmbStampLocation.SelectedIndex;
            PhotoStamper.qualitySize = cmbQualityPower.SelectedIndex;
            PhotoStamper.gpsInfoFormat = cmbGpsInfoFormat.SelectedIndex;
            PhotoStamper.stampFontSize = System.Convert.ToInt16(numFontSize.Value);
            PhotoStamper.useExifThumbnails = chkUseExifThumbnails.Checked;

            // Writes the list back in its displayed order. The item order and the tick states
            // become the new showInfo rows.
            for (intIndex = 0;
                intIndex <= System.Math.Round(PhotoStamper.showInfo.Length / 2.0 - 1);
                intIndex++) {
                PhotoStamper.showInfo[intIndex, 0] = System.Convert.ToString(ShowInfoList.Items[intIndex]);
                PhotoStamper.showInfo[intIndex, 1] = System.Convert.ToString(ShowInfoList.GetItemChecked(intIndex));
            }

            PhotoStamper.downloadToCurrentFolder = radDownloadLocation0.Checked;
            // The thumbnail size changed
            if (lastThumbnailSize != PhotoStamper.thumbnailSize) {
                lastThumbnailSize = PhotoStamper.thumbnailSize;
                ReloadImages();
            }

            if (lastUseExifThumbnails != PhotoStamper.useExifThumbnails) {
                lastUseExifThumbnails = PhotoStamper.useExifThumbnails;
                PhotoStamper.objPhotoStamper.LoadImages();
            }

            // Each Explorer box touches the registry only when it differs from the state last
            // loaded or saved.
            if (lastShellMenu != chkShellMenu.Checked) {
                lastShellMenu = chkShellMenu.Checked;
                if (lastShellMenu)
                    RegisterShellMenu();
                else
                    UnregisterShellMenu();
            }

            if (lastFileMenus != chkFileMenus.Checked) {
                lastFileMenus = chkFileMenus.Checked;
                if (lastFileMenus)
                    RegisterFileMenus();
                else
                    UnregisterFileMenus();
            }

            if (lastJpegEntries != chkJpegEntries.Checked) {
                lastJpegEntries = chkJpegEntries.Checked;
                if (lastJpegEntries)
                    RegisterImageEntries(ImageType.Jpeg);
                else
                    UnregisterImageEntries(ImageType.Jpeg);
            }

            if (lastTiffEntries != chkTiffEntries.Checked) {
                lastTiffEntries = chkTiffEntries.Checked;
                if (lastTiffEntries)
                    RegisterImageEntries(ImageType.Tiff);
                else
                    UnregisterImageEntries(ImageType.Tiff);
            }
        }

        private void ReloadImages() {
            PhotoStamper.objPhotoStamper.LoadImages();
        }

        /// <summary>
        /// Applies at once: the defaults are saved by the call at the end, without needing Apply.
        /// </summary>
        private void OnResetDefaultsClick(object sender, System.EventArgs e) {
            // Restore every control
            numThumbnailSize.Value = PhotoStamper.defaultThumbnailSize;
            SnapThumbnailSize(null, null);
            ColorTextButton.BackColor = PhotoStamper.defaultTextColor;
            ColorOutlineButton.BackColor = PhotoStamper.defaultOutlineColor;
            cmbTextStyle.SelectedIndex = PhotoStamper.defaultOutlineMethod;
            // Index 0 of each format list is the default.
            cmbDateFormat.SelectedIndex = 0;
            cmbTimeFormat.SelectedIndex = 0;
            chkUseRecycleBin.Checked = PhotoStamper.defaultUseRecycleBin;
            numInterval.Value = new decimal(PhotoStamper.defaultSlideShowInterval / 1000.0);
            cmbFileNameFormat.SelectedIndex = 0;
            chkCreateSubfolder.Checked = PhotoStamper.defaultCreateSubfolder;
            chkEngraveDownloadTime.Checked = PhotoStamper.defaultEngraveDownloading;
            chkEngraveCreationDate.Checked = PhotoStamper.defaultEngraveMastering;
            chkRotateVerticalPics.Checked = PhotoStamper.defaultRotatePortraitPictures;
            chkOpenDownloadFolder.Checked = PhotoStamper.defaultOpenDownloadedFolder;
            cmbUpdatePeriod.SelectedIndex = PhotoStamper.defaultUpdatePeriod;
            cmbStampLocation.SelectedIndex = (int)PhotoStamper.defaultStampLocation;
            cmbQualityPower.SelectedIndex = PhotoStamper.defaultQualitySize;
            chkUseExifThumbnails.Checked = PhotoStamper.defaultUseExifThumbnails;
            cmbGpsInfoFormat.SelectedIndex = PhotoStamper.defaultGpsInfoFormat;
            numFontSize.Value = new decimal(PhotoStamper.defaultStampFontSize);
            ShowInfoList.Items.Clear();

            int infoRow = 0;
            for (infoRow = 0; infoRow <= System.Math.Round(
                PhotoStamper.defaultShowInfo.Length / 2.0 - 1); infoRow++) {
                bool isChecked = Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(PhotoStamper.defaultShowInfo[infoRow, 1]);
                ShowInfoList.Items.Add(PhotoStamper.defaultShowInfo[infoRow, 0], isChecked);
            }

            // The list was rebuilt with nothing selected, so neither move button has an item to
            // act on.
            btnShowInfoUp.Enabled = false;
            btnShowInfoDown.Enabled = false;
            // Ticking all four boxes before saving makes SaveSettingsFromControls register any
            // image entries whose last state was off.
            RegisterShellMenu();
            RegisterFileMenus();
            chkShellMenu.Checked = true;
            chkFileMenus.Checked = true;
            chkJpegEntries.Checked = true;
            chkTiffEntries.Checked = true;
            SaveSettingsFromControls(null, null);
        }

        /// <summary>
        /// Rounds to the nearest multiple of 20 with halves going up. For 129, DivRem gives 6 with
        /// remainder 9, so the value becomes 120. For 130, the remainder is 10, so it becomes 140.
        /// </summary>
        private void SnapThumbnailSize(object sender, System.EventArgs e) {
            int intLeftOvers;
            int intQuotient = System.Math.DivRem(System.Convert.ToInt32(numThumbnailSize.Value), 20, out intLeftOvers);

            if (intLeftOvers < 10) {
                numThumbnailSize.Value = intQuotient * 20;
            }
            else {
                numThumbnailSize.Value = (intQuotient + 1) * 20;
            }

            lblThumbnailSize.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(
                                        numThumbnailSize.Value) + " (" + Microsoft.VisualBasic.CompilerServices.Conversions.ToString(
                                        System.Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(
                                            numThumbnailSize.Value)));
        }

        /// <summary>
        /// A left click on either tick box of a row with no camera name forces the box back to
        /// false and stops there. Any exception thrown while handling the click is caught, and the
        /// click then does nothing further.
        /// </summary>
        private void OnGridMouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
            System.Windows.Forms.DataGrid.HitTestInfo hitTest = dataViewer.HitTest(e.X, e.Y);
            try {
                // The left button pressed on a cell
                if (e.Button == System.Windows.Forms.MouseButtons.Left && hitTest.Type == System.Windows.Forms.DataGrid.HitTestType.Cell) {
                    if (hitTest.Column == 1 || hitTest.Column == 2) {
                        if (dataViewer[hitTest.Row, 0].ToString().Trim().Length == 0)
                            dataViewer[hitTest.Row, hitTest.Column] = false;
                        return;
                    }
                }

                // && binds tighter than ||, so this branch runs for a right click anywhere, or for
                // a left click on a row header.
                if (e.Button == System.Windows.Forms.MouseButtons.Right || e.Button == System.Windows.Forms.MouseButtons.Left &&
                    hitTest.Type == System.Windows.Forms.DataGrid.HitTestType.RowHeader) {
                    btnMirror.Focus();
                    dataViewer.Focus();
                    btnOpenFolder.Hide();
                    int intIndex = 0;
                    for (intIndex = 0;
                        intIndex <= cameraTable.Rows.Count - 1;
                        intIndex++) {
                        dataViewer.UnSelect(intIndex);
                    }

                    // Moves to the name column first, so the OnGridCurrentCellChanged checks run
                    // on the clicked row. Only named rows are selected and remembered.
                    dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(hitTest.Row, 0);
                    // A row that is not empty
                    if (dataViewer[hitTest.Row, 0].ToString().Trim().Length > 0) {
                        dataViewer.Select(hitTest.Row);
                        selectedCameraRow = (short)hitTest.Row;
                        // A right click also opens the row's menu; a left click only selects the row
                        if (e.Button == System.Windows.Forms.MouseButtons.Right) {
                            // Up is hidden on the first row and Down on the last, so MoveCameraRow
                            // never gets an index outside the table.
                            UpItem.Visible = selectedCameraRow > 0;
                            DownItem.Visible = selectedCameraRow < cameraTable.Rows.Count - 1;
                            ContextMenuStrip_DataGrid.Show(dataViewer, new System.Drawing.Point(e.X, e.Y));
                        }
                    }
                }
            }
            catch (System.Exception) {
            }
        }

        /// <summary>
        /// Stops editing from skipping over a blank row. Entering a name cell below a row with no
        /// name moves back to that row's name; for example, row 2's name goes to row 1's name.
        /// Entering another column of an unnamed row moves to its name.
        /// </summary>
        private void OnGridCurrentCellChanged(object sender, System.EventArgs e) {
            System.Windows.Forms.DataGridCell cell = dataViewer.CurrentCell;
            if (cell.ColumnNumber == 0 && cell.RowNumber > 0 &&
                dataViewer[cell.RowNumber - 1, 0].ToString().Trim().Length == 0) {
                dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(cell.RowNumber - 1, 0);
            }
            else if (cell.ColumnNumber > 0 && dataViewer[cell.RowNumber, 0].ToString().Trim().Length == 0) {
                dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(cell.RowNumber, 0);
            }

            // On the folder cell, the browse button shows at the cell's right edge
            cell = dataViewer.CurrentCell;
            if (cell.ColumnNumber == 3) {
                // The button takes the cell's top and height and is aligned to its right edge.
                btnOpenFolder.Left = dataViewer.GetCurrentCellBounds().Right - btnOpenFolder.Width;
                btnOpenFolder.Top = dataViewer.GetCurrentCellBounds().Top;
                btnOpenFolder.Height = dataViewer.GetCurrentCellBounds().Height;
                btnOpenFolder.Visible = true;
            }
            else {
                btnOpenFolder.Visible = false;
            }

        }

        /// <summary>
        /// Starts the dialog at the cell's text with trailing spaces removed. If the dialog is
        /// cancelled, SelectedPath keeps that starting text, so the cell keeps its trimmed text.
        /// </summary>
        private void OnBrowseCameraFolderClick(object sender, System.EventArgs e) {
            dataViewer.Focus();
            FolderBrowserDialog1.SelectedPath = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(
                Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(dataViewer[dataViewer.CurrentCell], null,
                    "TrimEnd", new object[0] { }, null, null, null));
            FolderBrowserDialog1.Description = "请选择图片库根子文件夹";
            FolderBrowserDialog1.ShowDialog();
            dataViewer[dataViewer.CurrentCell] = FolderBrowserDialog1.SelectedPath;
            // Leaving the folder cell and coming back makes the grid run OnGridCurrentCellChanged
            // again, which places the browse button at the cell.
            dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(dataViewer.CurrentCell.RowNumber, 2);
            dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(dataViewer.CurrentCell.RowNumber, 3);
        }

        private void OnCameraNameChanging(object sender, System.Data.DataColumnChangeEventArgs e) {
            // A blank or all-space name is replaced by the row's current value, so an existing
            // name cannot be cleared by editing.
            if (e.Column.ColumnName.Equals(CAMERA) && e.ProposedValue.ToString().Trim().Length == 0) e.ProposedValue = e.Row[e.Column];
        }

        private void OnBrowseDownloadPathClick(object sender, System.EventArgs e) {
            // Choose the download folder
            txtDownloadLocation.Focus();
            // If the dialog is cancelled, SelectedPath keeps the box's text, so the box is
            // unchanged.
            FolderBrowserDialog1.SelectedPath = txtDownloadLocation.Text;
            FolderBrowserDialog1.Description = "请选择下载像片存储文件夹";
            FolderBrowserDialog1.ShowDialog();
            txtDownloadLocation.Text = FolderBrowserDialog1.SelectedPath;
        }

        private void OnBrowseOutputPathClick(object sender, System.EventArgs e) {
            // Choose the photo folder
            txtPictureFolder.Focus();
            // As with the download folder, cancelling leaves the box's text as it was.
            FolderBrowserDialog1.SelectedPath = txtPictureFolder.Text;
            FolderBrowserDialog1.Description = "请选择像片浏览器文件夹";
            FolderBrowserDialog1.ShowDialog();
            txtPictureFolder.Text = FolderBrowserDialog1.SelectedPath;
        }

        private void OnCheckAllClick(object sender, System.EventArgs e) {
            int intIndex = 0;
            for (intIndex = 0;
                intIndex <= ShowInfoList.Items.Count - 1;
                intIndex++) {
                ShowInfoList.SetItemChecked(intIndex, true);
            }
        }

        private void OnUncheckAllClick(object sender, System.EventArgs e) {
            int intIndex = 0;
            for (intIndex = 0;
                intIndex <= ShowInfoList.Items.Count - 1;
                intIndex++) {
                ShowInfoList.SetItemChecked(intIndex, false);
            }
        }

        private void OnShowInfoSelectionChanged(object sender, System.EventArgs e) {
            // Enable the two arrow buttons
            if (ShowInfoList.SelectedIndex == 0) {
                btnShowInfoUp.Enabled = false;
            }
            else {
                btnShowInfoUp.Enabled = true;
            }

            if (ShowInfoList.SelectedIndex == ShowInfoList.Items.Count - 1) {
                btnShowInfoDown.Enabled = false;
            }
            else {
                btnShowInfoDown.Enabled = true;
            }
        }

        private void OnMoveUpClick(object sender, System.EventArgs e) {
            MoveShowInfoItem(-1);
        }

        private void OnMoveDownClick(object sender, System.EventArgs e) {
            MoveShowInfoItem(1);
        }

        /// <summary>
        /// Removes the item and reinserts it one place away, keeping its tick. For example, moving
        /// item 3 up reinserts it at 2 and selects it there. Selecting it re-runs
        /// OnShowInfoSelectionChanged, and the disabled buttons at either end keep the new index in
        /// range.
        /// </summary>
        private void MoveShowInfoItem(short direction) {
            byte intCurrentIndex = (byte)ShowInfoList.SelectedIndex;
            string strCurrent = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(
                ShowInfoList.Items[intCurrentIndex]);
            bool booCurrentChecked;

            booCurrentChecked = ShowInfoList.GetItemChecked(intCurrentIndex);
            ShowInfoList.Items.RemoveAt(intCurrentIndex);
            intCurrentIndex = (byte)(intCurrentIndex + direction);
            ShowInfoList.Items.Insert(intCurrentIndex, strCurrent);
            ShowInfoList.SetItemChecked(intCurrentIndex, booCurrentChecked);
            ShowInfoList.SelectedIndex = intCurrentIndex;
        }

        private void OnDownloadPathOptionChanged(object sender, System.EventArgs e) {
            txtDownloadLocation.Enabled = radDownloadLocation1.Checked;
            BrowseButton1.Enabled = radDownloadLocation1.Checked;
        }

        private void OnSelectCurrentFolderClick(object sender, System.EventArgs e) {
            radDownloadLocation1.Checked = true;
        }

        private void OnInvertCheckClick(object sender, System.EventArgs e) {
            int intInnerIndex = 0;
            for (intInnerIndex = 0;
                intInnerIndex <= ShowInfoList.Items.Count - 1;
                intInnerIndex++) {
                // Flips each item's tick state.
                ShowInfoList.SetItemChecked(intInnerIndex, !ShowInfoList.GetItemChecked(intInnerIndex));
            }
        }

        /// <summary>
        /// Draws the sample stamp on a bitmap the size of Panel1, filled with the control colour,
        /// using the current time in the chosen date and time formats. Any exception keeps the
        /// preview already shown; for example, creating a Bitmap with a width of 0 throws.
        /// </summary>
        private void RefreshPreview() {
            System.Drawing.Bitmap objBitmap;
            try {
                objBitmap = new System.Drawing.Bitmap(this.Panel1.ClientRectangle.Width, this.Panel1.ClientRectangle.Height,
                    System.Drawing.Imaging.PixelFormat.Format24bppRgb);
                System.Drawing.Graphics objGraphics = System.Drawing.Graphics.FromImage(objBitmap);
                using (System.Drawing.SolidBrush background = new System.Drawing.SolidBrush(System.Drawing.SystemColors.Control))
                    objGraphics.FillRectangle(background, 0, 0, objBitmap.Width, objBitmap.Height);
                objGraphics.Dispose();
                System.DateTime objNow = System.DateTime.Now;
                string strSamplePrompt =
                    objNow.ToString(DateFormats[cmbDateFormat.SelectedIndex]) + " " +
                    objNow.ToString(TimeFormats[cmbTimeFormat.SelectedIndex]);
                // stampImage receives the chosen style index and both colours, and returns the
                // bitmap that is shown.
                objBitmap = PhotoStamper.objPhotoStamper.stampImage(true, objBitmap, strSamplePrompt,
                    (short)cmbTextStyle.SelectedIndex, ColorTextButton.BackColor, ColorOutlineButton.BackColor);
                // The preview shown before is let go.
                Panel1.Image?.Dispose();
                Panel1.Image = objBitmap;
            }
            catch (System.Exception) {
            }
        }

        private void OnFormatChanged(object sender, System.EventArgs e) {
            RefreshPreview();
        }

        private void OnStampOptionChanged(object sender, System.EventArgs e) {
            RefreshPreview();
        }

        private void OnPreviewOptionChanged(object sender, System.EventArgs e) {
            RefreshPreview();
        }

        /// <summary>
        /// Swaps the two rows' values rather than the row objects, so the table's row order stays
        /// the same and only the contents move. The selection then follows to the new index.
        /// </summary>
        private void MoveCameraRow(short direction) {
            short iNewIndex = (short)(selectedCameraRow + direction);
            System.Data.DataRow row = cameraTable.Rows[selectedCameraRow];
            System.Data.DataRow otherRow = cameraTable.Rows[iNewIndex];
            object[] items = row.ItemArray;
            row.ItemArray = otherRow.ItemArray;
            otherRow.ItemArray = items;

            dataViewer.UnSelect(selectedCameraRow);

            dataViewer.Select(iNewIndex);
            dataViewer.CurrentRowIndex = iNewIndex;
            selectedCameraRow = iNewIndex;
        }

        /// <summary>
        /// Acts on the row stored by the last right click, not on the grid's current cell.
        /// </summary>
        private void OnDeleteCameraClick(object sender, System.EventArgs e) {
            // Delete the row
            cameraTable.Rows[selectedCameraRow].Delete();
        }

        private void OnMoveCameraUpClick(object sender, System.EventArgs e) {
            MoveCameraRow(-1);
        }

        private void OnMoveCameraDownClick(object sender, System.EventArgs e) {
            MoveCameraRow(1);
        }
    }
}
