namespace PhotoStamper {
    public partial class OptionsWindow : System.Windows.Forms.Form {

        private void OnTextColorClick(object a, System.EventArgs b) {
            ColorDialog1.Color = ColorTextButton.BackColor;
            if (ColorDialog1.ShowDialog() == System.Windows.Forms.DialogResult.OK) {
                ColorTextButton.BackColor = ColorDialog1.Color;
                RefreshPreview();
            }
        }

        private void OnCloseClick(object a, System.EventArgs b) {
            PhotoStamper.OptionsTab = OptionsTabs.SelectedIndex;
            this.Close();
        }

        private void OnOutlineColorClick(object a, System.EventArgs b) {
            ColorDialog1.Color = ColorOutlineButton.BackColor;
            if (ColorDialog1.ShowDialog() == System.Windows.Forms.DialogResult.OK) {
                ColorOutlineButton.BackColor = ColorDialog1.Color;
                RefreshPreview();
            }
        }

        private string FormatDateLabel(System.DateTime a, string b) {
            return a.ToString(b) + " (" + b + ")";
        }

        private void LoadSettingsIntoControls(object a, System.EventArgs b) {
            // Fill the controls
            OptionsTabs.SelectTab(PhotoStamper.OptionsTab);
            lastThumbnailSize = PhotoStamper.thumbnailSize;
            lastUseExifThumbnails = PhotoStamper.useExifThumbnails;
            numThumbnailSize.Value = lastThumbnailSize;
            SnapThumbnailSize(null, null);
            ColorTextButton.BackColor = PhotoStamper.textColor;
            ColorOutlineButton.BackColor = PhotoStamper.outlineColor;
            cmbTextStyle.SelectedIndex = PhotoStamper.outlineMethod;
            System.DateTime objNow = System.DateTime.Now;

            // Date formats
            short intIndex = 0;
            for (intIndex = 0;
                intIndex <= DateFormats.Length - 1;
                intIndex = unchecked((short)(intIndex + 1)))
                cmbDateFormat.Items.Add(FormatDateLabel(objNow, DateFormats[intIndex]));

            cmbDateFormat.SelectedItem = FormatDateLabel(objNow, PhotoStamper.dateFormat);

            // This loop adds the time formats to their list
            for (intIndex = 0; intIndex <= TimeFormats.Length - 1; intIndex = unchecked((short)(intIndex + 1)))
                cmbTimeFormat.Items.Add(FormatDateLabel(objNow, TimeFormats[intIndex]));

            cmbTimeFormat.SelectedItem = FormatDateLabel(objNow, PhotoStamper.timeFormat);
            chkUseRecycleBin.Checked = PhotoStamper.useRecycleBin;
            numInterval.Value = new decimal(
                PhotoStamper.slideShowInterval / Microsoft.VisualBasic.Conversion.Val("1000.0"));

            for (intIndex = 0;
                intIndex <= PhotoStamper.cameraNames.Count - 1;
                intIndex = unchecked((short)(intIndex + 1))) {
                System.Data.DataRow NewRow = cameraTable.NewRow();
                NewRow[CAMERA] = PhotoStamper.cameraNames[intIndex];
                NewRow[PATH] = PhotoStamper.cameraPaths[intIndex];
                NewRow[SUBDIR] = PhotoStamper.cameraSubdirs[intIndex];
                NewRow[DELETE] = PhotoStamper.cameraDelete[intIndex];
                cameraTable.Rows.Add(NewRow);
            }

            for (intIndex = 0; intIndex <= FileNameFormats.Length - 1; intIndex = unchecked((short)(intIndex + 1))) {
                if (FileNameFormats[intIndex].StartsWith("#"))
                    cmbFileNameFormat.Items.Add(FileNameFormats[intIndex]);
                else cmbFileNameFormat.Items.Add(
                    FormatDateLabel(objNow, FileNameFormats[intIndex]));
            }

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

            for (int iNewRow = 0; iNewRow <= System.Math.Round(
                PhotoStamper.showInfo.Length / Microsoft.VisualBasic.Conversion.Val("2") - 1); iNewRow++) {
                bool Checked = Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(PhotoStamper.showInfo[iNewRow, 1]);
                ShowInfoList.Items.Add(PhotoStamper.showInfo[iNewRow, 0], Checked);
            }

            if (PhotoStamper.downloadToCurrentFolder)
                radDownloadLocation0.Checked = true;
            else
                radDownloadLocation1.Checked = true;
            lastShellMenu = IsShellMenuRegistered();
            chkShellMenu.Checked = lastShellMenu;
            lastFileMenus = AreFileMenusRegistered();
            chkFileMenus.Checked = lastFileMenus;
            lastJpegEntries = AreImageEntriesRegistered(ImageType.Jpeg);
            chkJpegEntries.Checked = lastJpegEntries;
            lastTiffEntries = AreImageEntriesRegistered(ImageType.Tiff);
            chkTiffEntries.Checked = lastTiffEntries;
            RefreshPreview();
        }

        private void OnSaveAndCloseClick(object a, System.EventArgs b) {
            SaveSettingsFromControls(null, null);
            this.OnCloseClick(null, null);
        }

        private void SaveSettingsFromControls(object a, System.EventArgs b) {
            PhotoStamper.textColor = ColorTextButton.BackColor;
            PhotoStamper.outlineColor = ColorOutlineButton.BackColor;
            PhotoStamper.outlineMethod = unchecked((short)cmbTextStyle.SelectedIndex);
            PhotoStamper.thumbnailSize = unchecked((short)System.Math.Min(numThumbnailSize.Value, 256));
            PhotoStamper.dateFormat = DateFormats[cmbDateFormat.SelectedIndex];
            PhotoStamper.timeFormat = TimeFormats[cmbTimeFormat.SelectedIndex];
            PhotoStamper.cameraNames.Clear();
            PhotoStamper.cameraPaths.Clear();
            PhotoStamper.cameraSubdirs.Clear();
            PhotoStamper.cameraDelete.Clear();
            int intIndex = 0;
            for (intIndex = 0; intIndex <= cameraTable.Rows.Count - 1; intIndex = unchecked((short)(intIndex + 1))) {
                System.Data.DataRow aNewRow = cameraTable.Rows[intIndex];
                if (aNewRow[CAMERA].ToString().Trim().Length > 0) {
                    PhotoStamper.cameraNames.Add(aNewRow[CAMERA].ToString().Trim());
                    PhotoStamper.cameraPaths.Add(aNewRow[PATH].ToString().Trim());
                    PhotoStamper.cameraSubdirs.Add(aNewRow[SUBDIR]);
                    PhotoStamper.cameraDelete.Add(aNewRow[DELETE]);
                }
            }

            PhotoStamper.useRecycleBin = chkUseRecycleBin.Checked;
            PhotoStamper.slideShowInterval = System.Convert.ToInt16(numInterval.Value * 1000);
            PhotoStamper.fileNameFormat = FileNameFormats[cmbFileNameFormat.SelectedIndex];
            PhotoStamper.downloadPath = txtDownloadLocation.Text;
            PhotoStamper.createSubfolder = chkCreateSubfolder.Checked;
            PhotoStamper.engraveDownloading = chkEngraveDownloadTime.Checked;
            PhotoStamper.engraveMastering = chkEngraveCreationDate.Checked;
            PhotoStamper.outputPath = txtPictureFolder.Text;
            PhotoStamper.rotatePortraitPictures = chkRotateVerticalPics.Checked;
            PhotoStamper.openDownloadedFolder = chkOpenDownloadFolder.Checked;
            PhotoStamper.updatePeriod = unchecked((short)cmbUpdatePeriod.SelectedIndex);
            PhotoStamper.stampLocation = (PhotoStamper.StampLocations)cmbStampLocation.SelectedIndex;
            PhotoStamper.qualitySize = unchecked((short)cmbQualityPower.SelectedIndex);
            PhotoStamper.gpsInfoFormat = unchecked((short)cmbGpsInfoFormat.SelectedIndex);
            PhotoStamper.stampFontSize = System.Convert.ToInt16(numFontSize.Value);
            PhotoStamper.useExifThumbnails = chkUseExifThumbnails.Checked;

            for (intIndex = 0;
                intIndex <= System.Math.Round(PhotoStamper.showInfo.Length / Microsoft.VisualBasic.Conversion.Val("2") - 1);
                intIndex = unchecked((short)(intIndex + 1))) {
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

        private void OnResetDefaultsClick(object a, System.EventArgs b) {
            // Restore every control
            numThumbnailSize.Value = PhotoStamper.defaultThumbnailSize;
            SnapThumbnailSize(null, null);
            ColorTextButton.BackColor = PhotoStamper.defaultTextColor;
            ColorOutlineButton.BackColor = PhotoStamper.defaultOutlineColor;
            cmbTextStyle.SelectedIndex = PhotoStamper.defaultOutlineMethod;
            cmbDateFormat.SelectedIndex = 0;
            cmbTimeFormat.SelectedIndex = 0;
            chkUseRecycleBin.Checked = PhotoStamper.defaultUseRecycleBin;
            numInterval.Value = new decimal(PhotoStamper.defaultSlideShowInterval / Microsoft.VisualBasic.Conversion.Val("1000.0"));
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

            int iNewRow = 0;
            for (iNewRow = 0; iNewRow <= System.Math.Round(
                PhotoStamper.defaultShowInfo.Length / Microsoft.VisualBasic.Conversion.Val("2") - 1); iNewRow++) {
                bool Checked = Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(PhotoStamper.defaultShowInfo[iNewRow, 1]);
                ShowInfoList.Items.Add(PhotoStamper.defaultShowInfo[iNewRow, 0], Checked);
            }

            btnShowInfoUp.Enabled = false;
            btnShowInfoDown.Enabled = false;
            RegisterShellMenu();
            RegisterFileMenus();
            chkShellMenu.Checked = true;
            chkFileMenus.Checked = true;
            chkJpegEntries.Checked = true;
            chkTiffEntries.Checked = true;
            SaveSettingsFromControls(null, null);
        }

        private void SnapThumbnailSize(object a, System.EventArgs b) {
            int intLeftOvers;
            int intQuotient = System.Math.DivRem(System.Convert.ToInt32(numThumbnailSize.Value), 20, out intLeftOvers);

            if (intLeftOvers < 10) {
                numThumbnailSize.Value = unchecked(intQuotient * 20);
            }
            else {
                numThumbnailSize.Value = unchecked((intQuotient + 1) * 20);
            }

            lblThumbnailSize.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(
                                        numThumbnailSize.Value) + " (" + Microsoft.VisualBasic.CompilerServices.Conversions.ToString(
                                        System.Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(
                                            numThumbnailSize.Value)));
        }

        private void OnGridMouseDown(object a, System.Windows.Forms.MouseEventArgs b) {
            System.Windows.Forms.DataGrid.HitTestInfo hitTest = dataViewer.HitTest(b.X, b.Y);
            try {
                // The left button pressed on a cell
                if (b.Button == System.Windows.Forms.MouseButtons.Left && hitTest.Type == System.Windows.Forms.DataGrid.HitTestType.Cell) {
                    if (hitTest.Column == 1 || hitTest.Column == 2) {
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(
                                dataViewer[hitTest.Row, 0].ToString().Trim(), "", false) == 0)
                            dataViewer[hitTest.Row, hitTest.Column] = false;
                        return;
                    }
                }

                if (b.Button == System.Windows.Forms.MouseButtons.Right || b.Button == System.Windows.Forms.MouseButtons.Left &&
                    hitTest.Type == System.Windows.Forms.DataGrid.HitTestType.RowHeader) {
                    btnMirror.Focus();
                    dataViewer.Focus();
                    btnOpenFolder.Hide();
                    int intIndex = 0;
                    for (intIndex = 0;
                        intIndex <= cameraTable.Rows.Count - 1;
                        intIndex = unchecked((short)(intIndex + 1))) {
                        dataViewer.UnSelect(intIndex);
                    }

                    dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(hitTest.Row, 0);
                    // A row that is not empty
                    if (dataViewer[hitTest.Row, 0].ToString().Trim().Length > 0) {
                        dataViewer.Select(hitTest.Row);
                        selectedCameraRow = unchecked((short)hitTest.Row);
                        // A right click also opens the row's menu; a left click only selects the row
                        if (b.Button == System.Windows.Forms.MouseButtons.Right) {
                            UpItem.Visible = selectedCameraRow > 0;
                            DownItem.Visible = selectedCameraRow < unchecked(cameraTable.Rows.Count - 1);
                            ContextMenuStrip_DataGrid.Show(dataViewer, new System.Drawing.Point(b.X, b.Y));
                        }
                    }
                }
            }
            catch (System.Exception ex) {
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }

        private void OnGridCurrentCellChanged(object a, System.EventArgs b) {
            System.Windows.Forms.DataGridCell cell = dataViewer.CurrentCell;
            if (cell.ColumnNumber == 0 && cell.RowNumber > 0 &&
                Microsoft.VisualBasic.CompilerServices.Operators.CompareString(
                    dataViewer[unchecked(cell.RowNumber - 1), 0].ToString().Trim(), "", false) == 0) {
                dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(unchecked(cell.RowNumber - 1), 0);
            }
            else if (cell.ColumnNumber > 0 && dataViewer[cell.RowNumber, 0].ToString().Trim().Length == 0) {
                dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(cell.RowNumber, 0);
            }

            // On the folder cell, the browse button shows at the cell's right edge
            cell = dataViewer.CurrentCell;
            if (cell.ColumnNumber == 3) {
                btnOpenFolder.Left = unchecked(dataViewer.GetCurrentCellBounds().Right - btnOpenFolder.Width);
                btnOpenFolder.Top = dataViewer.GetCurrentCellBounds().Top;
                btnOpenFolder.Height = dataViewer.GetCurrentCellBounds().Height;
                btnOpenFolder.Visible = true;
            }
            else {
                btnOpenFolder.Visible = false;
            }

        }

        private void OnBrowseCameraFolderClick(object a, System.EventArgs b) {
            dataViewer.Focus();
            FolderBrowserDialog1.SelectedPath = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(
                Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(dataViewer[dataViewer.CurrentCell], null,
                    "TrimEnd", new object[0] { }, null, null, null));
            FolderBrowserDialog1.Description = "请选择图片库根子文件夹";
            FolderBrowserDialog1.ShowDialog();
            dataViewer[dataViewer.CurrentCell] = FolderBrowserDialog1.SelectedPath;
            dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(dataViewer.CurrentCell.RowNumber, 2);
            dataViewer.CurrentCell = new System.Windows.Forms.DataGridCell(dataViewer.CurrentCell.RowNumber, 3);
        }

        private void OnCameraNameChanging(object a, System.Data.DataColumnChangeEventArgs b) {
            if (b.Column.ColumnName.Equals(CAMERA) && b.ProposedValue.ToString().Trim().Length == 0) b.ProposedValue = b.Row[b.Column];
        }

        private void OnBrowseDownloadPathClick(object a, System.EventArgs b) {
            // Choose the download folder
            txtDownloadLocation.Focus();
            FolderBrowserDialog1.SelectedPath = txtDownloadLocation.Text;
            FolderBrowserDialog1.Description = "请选择下载像片存储文件夹";
            FolderBrowserDialog1.ShowDialog();
            txtDownloadLocation.Text = FolderBrowserDialog1.SelectedPath;
        }

        private void OnBrowseOutputPathClick(object a, System.EventArgs b) {
            // Choose the photo folder
            txtPictureFolder.Focus();
            FolderBrowserDialog1.SelectedPath = txtPictureFolder.Text;
            FolderBrowserDialog1.Description = "请选择像片浏览器文件夹";
            FolderBrowserDialog1.ShowDialog();
            txtPictureFolder.Text = FolderBrowserDialog1.SelectedPath;
        }

        private void OnCheckAllClick(object a, System.EventArgs b) {
            int intIndex = 0;
            for (intIndex = 0;
                intIndex <= ShowInfoList.Items.Count - 1;
                intIndex = unchecked((byte)(intIndex + 1))) {
                ShowInfoList.SetItemChecked(intIndex, true);
            }
        }

        private void OnUncheckAllClick(object a, System.EventArgs b) {
            int intIndex = 0;
            for (intIndex = 0;
                intIndex <= ShowInfoList.Items.Count - 1;
                intIndex = unchecked((byte)(intIndex + 1))) {
                ShowInfoList.SetItemChecked(intIndex, false);
            }
        }

        private void OnShowInfoSelectionChanged(object a, System.EventArgs b) {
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

        private void OnMoveUpClick(object a, System.EventArgs b) {
            MoveShowInfoItem(-1);
        }

        private void OnMoveDownClick(object a, System.EventArgs b) {
            MoveShowInfoItem(1);
        }

        private void MoveShowInfoItem(short a) {
            byte intCurrentIndex = unchecked((byte)ShowInfoList.SelectedIndex);
            string strCurrent = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(
                ShowInfoList.Items[intCurrentIndex]);
            bool booCurrentChecked;

            booCurrentChecked = ShowInfoList.GetItemChecked(intCurrentIndex);
            ShowInfoList.Items.RemoveAt(intCurrentIndex);
            intCurrentIndex = unchecked((byte)(short)(intCurrentIndex + a));
            ShowInfoList.Items.Insert(intCurrentIndex, strCurrent);
            ShowInfoList.SetItemChecked(intCurrentIndex, booCurrentChecked);
            ShowInfoList.SelectedIndex = intCurrentIndex;
        }

        private void OnDownloadPathOptionChanged(object a, System.EventArgs b) {
            txtDownloadLocation.Enabled = radDownloadLocation1.Checked;
            BrowseButton1.Enabled = radDownloadLocation1.Checked;
        }

        private void OnSelectCurrentFolderClick(object a, System.EventArgs b) {
            radDownloadLocation1.Checked = true;
        }

        private void OnInvertCheckClick(object a, System.EventArgs b) {
            int intInnerIndex = 0;
            for (intInnerIndex = 0;
                intInnerIndex <= ShowInfoList.Items.Count - 1;
                intInnerIndex = unchecked((byte)(intInnerIndex + 1))) {
                ShowInfoList.SetItemChecked(intInnerIndex, !ShowInfoList.GetItemChecked(intInnerIndex));
            }
        }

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
                objBitmap = PhotoStamper.objPhotoStamper.stampImage(true, objBitmap, strSamplePrompt,
                    unchecked((short)cmbTextStyle.SelectedIndex), ColorTextButton.BackColor, ColorOutlineButton.BackColor);
                // The preview shown before is let go.
                Panel1.Image?.Dispose();
                Panel1.Image = objBitmap;
            }
            catch (System.Exception ex) {
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }

        private void OnFormatChanged(object a, System.EventArgs b) {
            RefreshPreview();
        }

        private void OnStampOptionChanged(object a, System.EventArgs b) {
            RefreshPreview();
        }

        private void OnPreviewOptionChanged(object a, System.EventArgs b) {
            RefreshPreview();
        }

        private void MoveCameraRow(short direction) {
            short iNewIndex = unchecked((short)(selectedCameraRow + direction));
            System.Data.DataRow aNewRow = cameraTable.Rows[selectedCameraRow];
            System.Data.DataRow bNewRow = cameraTable.Rows[iNewIndex];
            object[] objItemArray = aNewRow.ItemArray;
            aNewRow.ItemArray = bNewRow.ItemArray;
            bNewRow.ItemArray = objItemArray;

            dataViewer.UnSelect(selectedCameraRow);

            dataViewer.Select(iNewIndex);
            dataViewer.CurrentRowIndex = iNewIndex;
            selectedCameraRow = iNewIndex;
        }

        private void OnDeleteCameraClick(object a, System.EventArgs b) {
            // Delete the row
            cameraTable.Rows[selectedCameraRow].Delete();
        }

        private void OnMoveCameraUpClick(object a, System.EventArgs b) {
            MoveCameraRow(unchecked((short)(-1)));
        }

        private void OnMoveCameraDownClick(object a, System.EventArgs b) {
            MoveCameraRow(unchecked((short)1));
        }
    }
}
