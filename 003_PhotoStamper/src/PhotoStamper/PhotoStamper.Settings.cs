/*
 * Stores the form's layout and options in a per-user registry key, reads them back, and rebuilds
 * the picture list from the JPEG files of the selected folder. SaveSettings writes window
 * geometry, stamp row texts, list contents, paths, colours, camera entries, tool strip placement
 * and print options under RegistryKeyPath. LoadSettings reads the same value names back, mostly
 * passing each field's current value as the default so that a missing value leaves it unchanged.
 * RefreshPictureList fills picturesInfo and the photo list view in the same order, so a list
 * item's Index also indexes picturesInfo. IndexOfPicture and IndexOfName search such lists by each
 * element's late-bound fileName member.
 */
using System;
using System.Collections;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;

namespace PhotoStamper
{
    public partial class PhotoStamper : System.Windows.Forms.Form
    {
        // Methods
        private void SaveSettings()
        {
            // CreateSubKey opens the key if it exists and creates it otherwise, so saving works on
            // first run before any settings were stored.
            RegistryKey key1 = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RegistryKeyPath);
            // Geometry is written only while the window has a positive position and a usable size.
            // A minimized window, which Windows moves to large negative coordinates, therefore
            // never overwrites the last good layout. The non-short-circuit & evaluates all four
            // tests, with the same result as &&.
            if ((((this.Left > 0) & (this.Top > 0)) & (this.Width > 180)) & (this.Height > 50))
            {
                key1.SetValue("Width", RuntimeHelpers.GetObjectValue(this.Width));
                key1.SetValue("Height", RuntimeHelpers.GetObjectValue(this.Height));
                key1.SetValue("Left", RuntimeHelpers.GetObjectValue(this.Left));
                key1.SetValue("Top", RuntimeHelpers.GetObjectValue(this.Top));
                key1.SetValue("LeftPanelWidth", RuntimeHelpers.GetObjectValue(this.SplitPanels().Width));
                key1.SetValue("BottomPanelHeight", RuntimeHelpers.GetObjectValue(this.PreviewBox().Height));
                key1.SetValue("SplitterLocation", RuntimeHelpers.GetObjectValue(this.SplitPanels().SplitterDistance));
            }
            // Booleans go through SetValue as objects and are stored as their string form.
            // LoadSettings turns them back with Conversions.ToBoolean.
            key1.SetValue("RenameAllFiles", RuntimeHelpers.GetObjectValue(this.MenuItemTwentyFive().Checked));
            // Stamp rows are stored under names that start at 1, so StampRows[0] is saved as value
            // "1". The arrays have a fixed length, so each save overwrites the same names, and
            // this subkey is not deleted first.
            RegistryKey key2 = key1.CreateSubKey("DownStampRows");
            for (int num3 = 0; num3 <= this.StampRows.Length - 1; num3++)
            {
                key2.SetValue(checked(num3 + 1).ToString(), RuntimeHelpers.GetObjectValue(this.StampRows[num3].Text));
            }
            key2 = key1.CreateSubKey("ListStampRows");
            for (int num3 = 0; num3 <= this.StampRowsTxt.Length - 1; num3++)
            {
                key2.SetValue(checked(num3 + 1).ToString(), RuntimeHelpers.GetObjectValue(this.StampRowsTxt[num3].Text));
            }
            key1.SetValue("EnablePortrait", RuntimeHelpers.GetObjectValue(this.GetExportMenuItem().Checked));
            key1.SetValue("RotatePortraitPictures", RuntimeHelpers.GetObjectValue(rotatePortraitPictures));
            // The list subkey is deleted and then recreated so that entries from a longer earlier
            // list do not survive. DeleteSubKeyTree throws when the subkey does not exist yet, as
            // on the first save, and the catch discards that error.
            try
            {
                key1.DeleteSubKeyTree("StampTextLists");
            }
            catch (Exception exception1)
            {
                ProjectData.SetProjectError(exception1);
                ProjectData.ClearProjectError();
            }
            key2 = key1.CreateSubKey("StampTextLists");
            // Only the first row's combo box is saved, under 0-based names. On load, each stored
            // entry is added to every row's combo box.
            for (int num3 = 0; num3 <= this.GetComboBoxRowTxt1().Items.Count - 1; num3++)
            {
                key2.SetValue(num3.ToString(), RuntimeHelpers.GetObjectValue(this.GetComboBoxRowTxt1().Items[num3]));
            }
            key1.SetValue("PreT-Ledger-PC-Path", RuntimeHelpers.GetObjectValue(this.GetExpTree1().GetSelectedItem().Path));
            key1.SetValue("OutputPath", RuntimeHelpers.GetObjectValue(outputPath));
            key1.SetValue("DownloadPath", RuntimeHelpers.GetObjectValue(downloadPath));
            // Colours are stored as their 32-bit ARGB integer. LoadSettings reads them as text,
            // converts them back and skips the conversion when the value is missing.
            key1.SetValue("TextColor", RuntimeHelpers.GetObjectValue(textColor.ToArgb()));
            key1.SetValue("OutlineColor", RuntimeHelpers.GetObjectValue(outlineColor.ToArgb()));
            key1.SetValue("OutlineMethod", RuntimeHelpers.GetObjectValue(outlineMethod));
            key1.SetValue("ThumbnailSize", RuntimeHelpers.GetObjectValue(thumbnailSize));
            key1.SetValue("DateFormat", RuntimeHelpers.GetObjectValue(dateFormat));
            key1.SetValue("TimeFormat", RuntimeHelpers.GetObjectValue(timeFormat));
            key1.SetValue("UseRecycleBin", RuntimeHelpers.GetObjectValue(useRecycleBin));
            key1.SetValue("SlideShowInterval", RuntimeHelpers.GetObjectValue(slideShowInterval));
            key1.SetValue("GpsInfoFormat", RuntimeHelpers.GetObjectValue(gpsInfoFormat));
            key1.SetValue("StampFontSize", RuntimeHelpers.GetObjectValue(stampFontSize));
            // Camera entries are rewritten from scratch, for the same reason as the text lists.
            // Each index gets its own numbered subkey holding the four parallel list values at
            // that index, so the lists must have at least cameraNames.Count elements.
            try
            {
                key1.DeleteSubKeyTree("CameraSettings");
            }
            catch (Exception exception2)
            {
                ProjectData.SetProjectError(exception2);
                ProjectData.ClearProjectError();
            }
            key2 = key1.CreateSubKey("CameraSettings");
            for (int num3 = 0; num3 <= cameraNames.Count - 1; num3++)
            {
                RegistryKey cameraKey = key2.CreateSubKey(num3.ToString());
                cameraKey.SetValue("Name", RuntimeHelpers.GetObjectValue(cameraNames[num3]));
                cameraKey.SetValue("Path", RuntimeHelpers.GetObjectValue(cameraPaths[num3]));
                cameraKey.SetValue("Subdir", RuntimeHelpers.GetObjectValue(cameraSubdirs[num3]));
                cameraKey.SetValue("Delete", RuntimeHelpers.GetObjectValue(cameraDelete[num3]));
            }
            key1.SetValue("CreateSubfolder", RuntimeHelpers.GetObjectValue(createSubfolder));
            key1.SetValue("EngraveDownloading", RuntimeHelpers.GetObjectValue(engraveDownloading));
            key1.SetValue("EngraveMastering", RuntimeHelpers.GetObjectValue(engraveMastering));
            key1.SetValue("FileNameFormat", RuntimeHelpers.GetObjectValue(fileNameFormat));
            key1.SetValue("PreviewDownload", RuntimeHelpers.GetObjectValue(previewDownload));
            key1.SetValue("OpenDownloadedFolder", RuntimeHelpers.GetObjectValue(openDownloadedFolder));
            key2 = key1.CreateSubKey("StampPanelLocation");
            key2.SetValue("X", RuntimeHelpers.GetObjectValue(this.GetStampToolStrip().Location.X));
            key2.SetValue("Y", RuntimeHelpers.GetObjectValue(this.GetStampToolStrip().Location.Y));
            // The strip's docking panel is recorded as a string. LoadSettings compares these exact
            // strings, and any other value, including "Top", leaves the strip where it already is.
            if (this.GetToolStripContainer().BottomToolStripPanel.Contains(this.GetStampToolStrip()))
            {
                key2.SetValue("Align", "BottomToolStripPanel");
            }
            else if (this.GetToolStripContainer().LeftToolStripPanel.Contains(this.GetStampToolStrip()))
            {
                key2.SetValue("Align", "Left");
            }
            else if (this.GetToolStripContainer().RightToolStripPanel.Contains(this.GetStampToolStrip()))
            {
                key2.SetValue("Align", "RightToolStripPanel");
            }
            else
            {
                key2.SetValue("Align", "Top");
            }
            key2 = key1.CreateSubKey("Download");
            key1.SetValue("UpdatePeriod", RuntimeHelpers.GetObjectValue(updatePeriod));
            // The last check date is stored as eight digits, year, month and day. LoadSettings
            // parses that exact pattern.
            key1.SetValue("LastDownloadDate", RuntimeHelpers.GetObjectValue(this.LastUpdateCheck.ToString("yyyyMMdd")));
            // stampLocation is an enum. It is not a plain int, so SetValue stores its text form,
            // and LoadSettings turns that text back into the enum with Enum.Parse.
            key1.SetValue("StampLocation", RuntimeHelpers.GetObjectValue(stampLocation));
            key1.SetValue("QualitySize", RuntimeHelpers.GetObjectValue(qualitySize));
            key1.SetValue("UseExifThumbnails", RuntimeHelpers.GetObjectValue(useExifThumbnails));
            key1.SetValue("PaperStyle", RuntimeHelpers.GetObjectValue(printBorderless));
            key1.SetValue("Engraving", RuntimeHelpers.GetObjectValue(printEngrave));
            try
            {
                key1.DeleteSubKeyTree("PreLedgerRows");
            }
            catch (Exception exception3)
            {
                ProjectData.SetProjectError(exception3);
                ProjectData.ClearProjectError();
            }
            key2 = key1.CreateSubKey("PreLedgerRows");
            // showInfo is indexed as [row, 0] and [row, 1]. With two columns, Length is twice the
            // row count, so the loop bound is the last row index. For example, 10 rows give Length
            // 20, then 20 / 2 - 1 = 9, and rows 0 to 9 are written.
            int num9 = checked((int)Math.Round((double)((((double)showInfo.Length) / 2.0) - 1.0)));
            for (int num3 = 0; num3 <= num9; num3++)
            {
                // Each row becomes a numbered subkey holding its Name and text values. The subkey
                // was recreated above, so rows removed since the last save disappear.
                RegistryKey rowKey = key2.CreateSubKey(num3.ToString());
                rowKey.SetValue("Name", RuntimeHelpers.GetObjectValue(showInfo[num3, 0]));
                rowKey.SetValue("text", RuntimeHelpers.GetObjectValue(showInfo[num3, 1]));
            }
            key1.SetValue("DownloadToCurrentFolder", RuntimeHelpers.GetObjectValue(downloadToCurrentFolder));
            key1.SetValue("EnableFontMenu", RuntimeHelpers.GetObjectValue(this.GetFontMenuItem().Checked));
            key1.SetValue("DisplayStampStrip", RuntimeHelpers.GetObjectValue(this.GetRotateMenuItem().Checked));
            // All writes above go through key1 and its subkeys. Closing key1 here releases the
            // top-level handle.
            key1.Close();
        }

        private void LoadSettings()
        {
            string[] collection1;
            // One try block covers the whole load. The first exception, for example from calling a
            // method on a subkey that OpenSubKey returned as null, stops loading silently.
            // Settings read before it keep their loaded values, and those after it keep their
            // current values.
            try
            {
                // OpenSubKey returns null when nothing has been saved yet. The first GetValue call
                // then throws, and the catch leaves the form's defaults in place.
                RegistryKey key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RegistryKeyPath);
                this.Width = Conversions.ToInteger(key1.GetValue("Width", RuntimeHelpers.GetObjectValue(this.Width)));
                this.Height = Conversions.ToInteger(key1.GetValue("Height", RuntimeHelpers.GetObjectValue(this.Height)));
                this.Left = Conversions.ToInteger(key1.GetValue("Left", RuntimeHelpers.GetObjectValue(this.Left)));
                this.Top = Conversions.ToInteger(key1.GetValue("Top", RuntimeHelpers.GetObjectValue(this.Top)));
                // Each read passes the control's current value as the default, so an absent value
                // is a no-op rather than a zero.
                this.SplitPanels().Width = Conversions.ToInteger(key1.GetValue("LeftPanelWidth", RuntimeHelpers.GetObjectValue(this.SplitPanels().Width)));
                this.PreviewBox().Height = Conversions.ToInteger(key1.GetValue("BottomPanelHeight", RuntimeHelpers.GetObjectValue(this.PreviewBox().Height)));
                this.SplitPanels().SplitterDistance = Conversions.ToInteger(key1.GetValue("SplitterLocation", RuntimeHelpers.GetObjectValue(this.SplitPanels().SplitterDistance)));
                this.MenuItemTwentyFive().Checked = Conversions.ToBoolean(key1.GetValue("RenameAllFiles", RuntimeHelpers.GetObjectValue(this.MenuItemTwentyFive().Checked)));
                // The handler is called directly, with null sender and arguments, after the
                // checked state has been restored.
                this.MenuItemTwentyFive_CheckedChanged(null, null);
                RegistryKey key2 = key1.OpenSubKey("DownStampRows");
                for (int num3 = 0; num3 <= this.StampRows.Length - 1; num3++)
                {
                    this.StampRows[num3].Text = Conversions.ToString(key2.GetValue(checked(num3 + 1).ToString(), this.StampRows[num3].Text));
                }
                key2 = key1.OpenSubKey("ListStampRows");
                // The null check is inside the loop, so a missing ListStampRows subkey leaves
                // every row's text as it was.
                for (int num3 = 0; num3 <= this.StampRowsTxt.Length - 1; num3++)
                {
                    if (key2 != null)
                    {
                        this.StampRowsTxt[num3].Text = Conversions.ToString(key2.GetValue(checked(num3 + 1).ToString(), this.StampRowsTxt[num3].Text));
                    }
                }
                this.GetExportMenuItem().Checked = Conversions.ToBoolean(key1.GetValue("EnablePortrait", RuntimeHelpers.GetObjectValue(this.GetExportMenuItem().Checked)));
                // The second menu item is given the same checked state as the export item just
                // loaded.
                this.MenuItemTwo().Checked = this.GetExportMenuItem().Checked;
                rotatePortraitPictures = Conversions.ToBoolean(key1.GetValue("RotatePortraitPictures", RuntimeHelpers.GetObjectValue(rotatePortraitPictures)));
                key2 = key1.OpenSubKey("StampTextLists");
                // Every stored text list entry is appended to every row's combo box. Existing
                // items are not cleared first, so entries already present stay.
                collection1 = key2.GetValueNames();
                for (int num3 = 0; num3 <= collection1.Length - 1; num3++)
                {
                    for (int num4 = 0; num4 <= this.StampRowsTxt.Length - 1; num4++)
                    {
                        this.StampRowsTxt[num4].Items.Add(RuntimeHelpers.GetObjectValue(key2.GetValue(collection1[num3])));
                    }
                }
                // GetValue has no default here. A missing value gives null, and the selected path
                // is only changed for a non-empty string.
                string text1 = Conversions.ToString(key1.GetValue("PreT-Ledger-PC-Path"));
                if ((text1 != null) && (text1.Length > 0))
                {
                    this.GetExpTree1().SetSelectedPath(text1);
                }
                outputPath = Conversions.ToString(key1.GetValue("OutputPath", outputPath));
                downloadPath = Conversions.ToString(key1.GetValue("DownloadPath", downloadPath));
                text1 = Conversions.ToString(key1.GetValue("TextColor"));
                if ((text1 != null) && (text1.Length > 0))
                {
                    textColor = Color.FromArgb(Conversions.ToInteger(text1));
                }
                text1 = Conversions.ToString(key1.GetValue("OutlineColor"));
                if ((text1 != null) && (text1.Length > 0))
                {
                    outlineColor = Color.FromArgb(Conversions.ToInteger(text1));
                }
                // The numeric options were stored from the fields' own values and are narrowed
                // back to short here. A stored number outside the short range makes
                // Conversions.ToShort throw and ends the load.
                outlineMethod = Conversions.ToShort(key1.GetValue("OutlineMethod", outlineMethod));
                thumbnailSize = Conversions.ToShort(key1.GetValue("ThumbnailSize", thumbnailSize));
                dateFormat = Conversions.ToString(key1.GetValue("DateFormat", dateFormat));
                timeFormat = Conversions.ToString(key1.GetValue("TimeFormat", timeFormat));
                useRecycleBin = Conversions.ToBoolean(key1.GetValue("UseRecycleBin", RuntimeHelpers.GetObjectValue(useRecycleBin)));
                slideShowInterval = Conversions.ToShort(key1.GetValue("SlideShowInterval", RuntimeHelpers.GetObjectValue(slideShowInterval)));
                gpsInfoFormat = Conversions.ToShort(key1.GetValue("GpsInfoFormat", RuntimeHelpers.GetObjectValue(gpsInfoFormat)));
                stampFontSize = Conversions.ToShort(key1.GetValue("StampFontSize", RuntimeHelpers.GetObjectValue(stampFontSize)));
                key2 = key1.OpenSubKey("CameraSettings");
                // Cameras are rebuilt by enumerating the numbered subkeys and appending to the
                // four lists. Entries already in the lists are kept, and the four lists stay
                // aligned because each subkey adds one element to each.
                collection1 = key2.GetSubKeyNames();
                for (int num3 = 0; num3 <= collection1.Length - 1; num3++)
                {
                    RegistryKey cameraKey = key2.OpenSubKey(collection1[num3]);
                    cameraNames.Add(RuntimeHelpers.GetObjectValue(cameraKey.GetValue("Name")));
                    cameraPaths.Add(RuntimeHelpers.GetObjectValue(cameraKey.GetValue("Path")));
                    cameraSubdirs.Add(RuntimeHelpers.GetObjectValue(cameraKey.GetValue("Subdir")));
                    cameraDelete.Add(RuntimeHelpers.GetObjectValue(cameraKey.GetValue("Delete")));
                }
                createSubfolder = Conversions.ToBoolean(key1.GetValue("CreateSubfolder", RuntimeHelpers.GetObjectValue(createSubfolder)));
                engraveDownloading = Conversions.ToBoolean(key1.GetValue("EngraveDownloading", RuntimeHelpers.GetObjectValue(engraveDownloading)));
                engraveMastering = Conversions.ToBoolean(key1.GetValue("EngraveMastering", RuntimeHelpers.GetObjectValue(engraveMastering)));
                fileNameFormat = Conversions.ToString(key1.GetValue("FileNameFormat", fileNameFormat));
                previewDownload = Conversions.ToBoolean(key1.GetValue("PreviewDownload", RuntimeHelpers.GetObjectValue(previewDownload)));
                openDownloadedFolder = Conversions.ToBoolean(key1.GetValue("OpenDownloadedFolder", RuntimeHelpers.GetObjectValue(openDownloadedFolder)));
                key2 = key1.OpenSubKey("StampPanelLocation");
                // X and Y are read without defaults. A missing value converts from null to 0.
                this.GetStampToolStrip().Location = new Point(Conversions.ToInteger(key2.GetValue("X")), Conversions.ToInteger(key2.GetValue("Y")));
                // Align is read without a default, so a missing Align value throws here on
                // ToString and ends the load.
                string text2 = key2.GetValue("Align").ToString();
                if (Operators.CompareString(text2, "BottomToolStripPanel", false) == 0)
                {
                    // Adding the strip to another panel's Controls collection moves it there from
                    // its current parent.
                    this.GetToolStripContainer().BottomToolStripPanel.Controls.Add(this.GetStampToolStrip());
                }
                else if (Operators.CompareString(text2, "Left", false) == 0)
                {
                    this.GetToolStripContainer().LeftToolStripPanel.Controls.Add(this.GetStampToolStrip());
                }
                else if (Operators.CompareString(text2, "RightToolStripPanel", false) == 0)
                {
                    this.GetToolStripContainer().RightToolStripPanel.Controls.Add(this.GetStampToolStrip());
                }
                key2 = key1.OpenSubKey("Download");
                updatePeriod = Conversions.ToShort(key1.GetValue("UpdatePeriod", RuntimeHelpers.GetObjectValue(updatePeriod)));
                text1 = Conversions.ToString(key1.GetValue("LastDownloadDate"));
                if ((text1 != null) && (text1.Length > 0))
                {
                    // The text must be exactly eight digits in the saved year, month, day pattern,
                    // otherwise ParseExact throws and ends the load.
                    this.LastUpdateCheck = DateTime.ParseExact(text1, "yyyyMMdd", null);
                }
                text1 = Conversions.ToString(key1.GetValue("StampLocation"));
                if ((text1 != null) && (text1.Length > 0))
                {
                    // Enum.Parse accepts either a member name or its numeric text. The result is
                    // converted to an integer and then cast back to StampLocations.
                    stampLocation = (StampLocations)Conversions.ToInteger(Enum.Parse(typeof(StampLocations), text1));
                }
                qualitySize = Conversions.ToShort(key1.GetValue("QualitySize", RuntimeHelpers.GetObjectValue(qualitySize)));
                useExifThumbnails = Conversions.ToBoolean(key1.GetValue("UseExifThumbnails", RuntimeHelpers.GetObjectValue(useExifThumbnails)));
                printBorderless = Conversions.ToBoolean(key1.GetValue("PaperStyle", RuntimeHelpers.GetObjectValue(printBorderless)));
                printEngrave = Conversions.ToBoolean(key1.GetValue("Engraving", RuntimeHelpers.GetObjectValue(printEngrave)));
                key2 = key1.OpenSubKey("PreLedgerRows");
                collection1 = key2.GetSubKeyNames();
                // Rows are filled by their position in the subkey enumeration, not by the number
                // in each subkey's name.
                for (int num3 = 0; num3 <= collection1.Length - 1; num3++)
                {
                    RegistryKey rowKey = key2.OpenSubKey(collection1[num3]);
                    showInfo[num3, 0] = Conversions.ToString(rowKey.GetValue("Name"));
                    showInfo[num3, 1] = Conversions.ToString(rowKey.GetValue("text"));
                }
                downloadToCurrentFolder = Conversions.ToBoolean(key1.GetValue("DownloadToCurrentFolder", RuntimeHelpers.GetObjectValue(downloadToCurrentFolder)));
                this.GetFontMenuItem().Checked = Conversions.ToBoolean(key1.GetValue("EnableFontMenu", RuntimeHelpers.GetObjectValue(this.GetFontMenuItem().Checked)));
                // The first menu item is given the same checked state as the font menu item.
                this.MenuItemOne().Checked = this.GetFontMenuItem().Checked;
                this.GetRotateMenuItem().Checked = Conversions.ToBoolean(key1.GetValue("DisplayStampStrip", RuntimeHelpers.GetObjectValue(this.GetRotateMenuItem().Checked)));
                // The stamp strip's visibility follows the loaded checked state of the menu item.
                this.GetStampToolStrip().Visible = this.GetRotateMenuItem().Checked;
                key1.Close();
            }
            catch (Exception exception1)
            {
                ProjectData.SetProjectError(exception1);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Does a linear search of picturesInfo and returns the index of the first element whose
        /// fileName equals text exactly, case included, or -1 when none matches. fileName is read
        /// by late binding, so an element without that member throws at run time.
        /// </summary>
        private int IndexOfPicture(string text)
        {
            int num = -1;
            for (int index = 0; index <= this.picturesInfo.Count - 1; index++)
            {
                if (Conversions.ToString(NewLateBinding.LateGet(this.picturesInfo[index], null, "fileName", new object[0], null, null, null)).Equals(text))
                {
                    num = index;
                    break;
                }
            }
            return num;
        }

        /// <summary>
        /// Does the same search as IndexOfPicture over the list g supplied by the caller. Each
        /// element's late-bound fileName is compared exactly, and -1 is returned when there is no
        /// match.
        /// </summary>
        private int IndexOfName(ArrayList g, string text)
        {
            int num = -1;
            for (int num3 = 0; num3 <= g.Count - 1; num3++)
            {
                if (Conversions.ToString(NewLateBinding.LateGet(g[num3], null, "fileName", new object[0], null, null, null)).Equals(text))
                {
                    num = num3;
                    break;
                }
            }
            return num;
        }

        private void RefreshPictureList()
        {
            string text1;
            // A missing selection, or one whose display name is "Desktop", is mapped to the
            // desktop directory path.
            if ((this.GetExpTree1().GetSelectedItem() == null) || this.GetExpTree1().GetSelectedItem().DisplayName.Equals("Desktop"))
            {
                text1 = CShItem.DesktopDirectoryPath;
            }
            else
            {
                text1 = this.GetExpTree1().GetSelectedItem().Path;
            }
            this.GetPhotoList().Items.Clear();
            // The thumbnail images are cleared before ImageSize is set to a square of
            // thumbnailSize pixels.
            this.GetImageListThumbNails().Images.Clear();
            this.GetImageListThumbNails().ImageSize = new Size(thumbnailSize, thumbnailSize);
            this.picturesInfo.Clear();

            try
            {
                // pathUsed is set before the folder is read, so it records the folder even when
                // GetFiles throws.
                this.pathUsed = text1;
                // The extension test is done on a lower-cased copy, so ".JPG" and ".Jpeg" also
                // match. GetFiles returns paths that include the folder, and Path.Combine returns
                // its second argument unchanged when that is rooted.
                string[] strArray = Directory.GetFiles(text1, "*.*");
                for (int num1 = 0; num1 <= strArray.Length - 1; num1++)
                {
                    string text5 = strArray[num1].ToLower();
                    if (text5.EndsWith(".jpg") || text5.EndsWith(".jpeg"))
                    {
                        picturesInfo.Add(SinglePictureInfo.createNew(Path.Combine(text1, strArray[num1])));
                    }
                }
                // The array has one slot per collected picture, since Count - 1 + 1 equals Count.
                // For an empty folder it is empty and nothing is added.
                System.Windows.Forms.ListViewItem[] itemArray = new System.Windows.Forms.ListViewItem[checked(this.picturesInfo.Count - 1 + 1)];
                for (int num1 = 0; num1 <= itemArray.Length - 1; num1++)
                {
                    SinglePictureInfo picture = (SinglePictureInfo)picturesInfo[num1];
                    itemArray[num1] = new System.Windows.Forms.ListViewItem(Path.GetFileName(picture.fileName));
                    itemArray[num1].Position = new Point(-500, -500);
                    itemArray[num1].ToolTipText = itemArray[num1].Text;
                    // The item's key is its file name, which lets the reselection step below find
                    // it through Items[SelectedPictureName].
                    itemArray[num1].Name = itemArray[num1].Text;
                }
                // The items are added in picturesInfo order, so an item's Index is also the
                // position of its SinglePictureInfo.
                this.GetPhotoList().Items.AddRange(itemArray);
                this.GetStatusProgressBar().Maximum = this.picturesInfo.Count;
                string text2 = "picture";
                // The noun is plural only for more than one picture. The texts are "1 picture
                // found." and "3 pictures found.", but also "0 picture found." for an empty
                // folder.
                if (this.picturesInfo.Count > 1)
                {
                    text2 = text2 + "s";
                }
                text2 = text2 + " found.";
                for (int num1 = 0; num1 <= this.picturesInfo.Count - 1; num1++)
                {
                    // Value is set to num1 + 1, so it reaches Maximum on the last picture. The
                    // status text shows num1 before each thumbnail is added. With 3 pictures it
                    // reads "0/3", "1/3" and "2/3", then "3 pictures found.".
                    this.GetStatusProgressBar().Value = checked(num1 + 1);
                    string text3 = ((SinglePictureInfo)this.picturesInfo[num1]).fileName;
                    try
                    {
                        this.GetStatusTextLabel().Text = Conversions.ToString(num1) + "/" + Conversions.ToString(this.picturesInfo.Count) + " " + text2;
                    }
                    catch (Exception exception1)
                    {
                        ProjectData.SetProjectError(exception1);
                        ProjectData.ClearProjectError();
                    }
                    this.AddThumbnail(text3, -1);
                }
                try
                {
                    this.GetStatusTextLabel().Text = Conversions.ToString(this.picturesInfo.Count) + " " + text2;
                }
                catch (Exception exception2)
                {
                    ProjectData.SetProjectError(exception2);
                    ProjectData.ClearProjectError();
                }
            }
            catch (ArgumentException exception3)
            {
                ProjectData.SetProjectError(exception3);
                ProjectData.ClearProjectError();
            }
            catch (ThreadAbortException exception4)
            {
                ProjectData.SetProjectError(exception4);
                ProjectData.ClearProjectError();
            }
            catch (Exception exception5)
            {
                ProjectData.SetProjectError(exception5);
                MessageBox.Show(this, exception5.Message, "Wait...", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ProjectData.ClearProjectError();
            }
            // The progress bar is hidden and the count label shown after every refresh, including
            // one that failed.
            this.GetStatusProgressBar().Visible = false;
            this.GetStatusCountLabel().Visible = true;
            try
            {
                // The previously selected picture is looked up by its file-name key. If that file
                // is no longer in the folder, the lookup returns null and nothing is selected.
                if (this.SelectedPictureName != null)
                {
                    System.Windows.Forms.ListViewItem item = this.GetPhotoList().Items[this.SelectedPictureName];
                    if (item != null)
                    {
                        item.Selected = true;
                        this.GetPhotoList().Select();
                        item.EnsureVisible();
                        // item.Index indexes picturesInfo directly, which relies on both lists
                        // having been filled in the same order above.
                        UpdatePictureBox1(Conversions.ToString(NewLateBinding.LateGet(this.picturesInfo[item.Index], null, "fileName", new object[0], null, null, null)), true);
                    }
                }
            }
            catch (Exception exception6)
            {
                ProjectData.SetProjectError(exception6);
                ProjectData.ClearProjectError();
            }
        }
    }
}
