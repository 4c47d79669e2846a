/*
 * Builds in code the Stamp, View, Download, Cameras and Explorer tabs of the options window, and
 * holds the format tables and state fields that the handlers use. The constructor runs the
 * designer setup, then this setup, and then hooks the window's buttons and lists to the handlers.
 * Settings are not read here: the Load event fills the controls. The combo lists rely on
 * positional agreement, because the handlers store SelectedIndex values or index the format arrays
 * with them. The order of items must therefore match the meaning of each stored number.
 */
namespace PhotoStamper {
    using System;
    using System.Drawing;
    using System.IO;
    using System.Windows.Forms;

    /// <summary>
    /// The controls of Photo Stamper's options that the window's other designer part does not hold,
    /// on tabs of their own, and the tables the window fills its lists from.
    /// </summary>
    public partial class OptionsWindow : System.Windows.Forms.Form {

        /// <summary>
        /// Column names of cameraTable, used to read and write camera rows. The grid shows the
        /// columns in the order they are added, so column 0 is the camera name, 1 and 2 are the
        /// tick boxes, and 3 is the folder path.
        /// </summary>
        private const string CAMERA = "Camera";
        private const string PATH = "Path";
        private const string SUBDIR = "Subfolders";
        private const string DELETE = "Delete";

        // The first of each list is the program's default, which Restore Defaults picks.
        private static readonly string[] DateFormats = { "MM/dd/yyyy", "dd.MM.yyyy", "yyyy-MM-dd", "dd/MM/yyyy", "d MMMM yyyy" };
        /// <summary>
        /// The position of each format is its combo index. Saving reads the array at SelectedIndex,
        /// so the list items must be added in this same order.
        /// </summary>
        private static readonly string[] TimeFormats = { "HH:mm", "HH:mm:ss", "h:mm tt" };
        private static readonly string[] FileNameFormats = { "yyyyMMdd_HHmmss", "yyyy-MM-dd HH.mm.ss", "yyyyMMdd" };

        /// <summary>
        /// Chooses which image format's Explorer entries are checked, registered or unregistered.
        /// </summary>
        private enum ImageType { Jpeg, Tiff }

        /// <summary>
        /// The shell verb of each image format's entry and the command it is given.
        /// </summary>
        private static readonly string[] extensionKeys = { "edit", "open" };
        /// <summary>
        /// Each command quotes the executable's full path beside the running program and passes the
        /// clicked file as "%1".
        /// </summary>
        private static readonly string[] menuTexts = {
            "\"" + Path.Combine(Application.StartupPath, "PhotoStamper.exe") + "\" \"%1\"",
            "\"" + Path.Combine(Application.StartupPath, "PhotoStamperView.exe") + "\" \"%1\"" };

        /// <summary>
        /// Row chosen by the last right click or row-header click. The Up, Down and Delete menu
        /// items act on this row, not on the grid's current cell.
        /// </summary>
        private short selectedCameraRow;
        /// <summary>
        /// Values as last loaded or saved. Saving compares against them, so thumbnails are reloaded
        /// and Explorer entries written only when something actually changed.
        /// </summary>
        private short lastThumbnailSize;
        private bool lastUseExifThumbnails, lastShellMenu, lastFileMenus, lastJpegEntries, lastTiffEntries;

        private ComboBox cmbTextStyle, cmbFileNameFormat, cmbUpdatePeriod, cmbQualityPower, cmbGpsInfoFormat;
        private NumericUpDown numThumbnailSize, numInterval, numFontSize;
        private Label lblThumbnailSize;
        private CheckBox chkUseRecycleBin, chkCreateSubfolder, chkEngraveDownloadTime, chkEngraveCreationDate, chkRotateVerticalPics,
            chkOpenDownloadFolder, chkUseExifThumbnails, chkShellMenu, chkFileMenus, chkJpegEntries,
            chkTiffEntries;
        private TextBox txtDownloadLocation, txtPictureFolder;
        private RadioButton radDownloadLocation0, radDownloadLocation1;
        private CheckedListBox ShowInfoList;
        private Button btnShowInfoUp, btnShowInfoDown, btnOpenFolder, btnMirror, BrowseButton1;
        private DataGrid dataViewer;
        private System.Data.DataTable cameraTable;
        private ContextMenuStrip ContextMenuStrip_DataGrid;
        private ToolStripMenuItem UpItem, DownItem;

        /// <summary>
        /// The callers pass False, False.
        /// </summary>
        public OptionsWindow(bool a, bool b) {
            // Must run first: the setup below adds tabs to OptionsTabs and items to
            // cmbStampLocation, which it does not create itself.
            InitializeComponent();
            InitializePhotoStamperControls();
            Load += LoadSettingsIntoControls;
            ButtonOK.Click += OnSaveAndCloseClick;
            ButtonCancel.Click += OnCloseClick;
            ButtonApply.Click += SaveSettingsFromControls;
            ButtonRestoreDefaults.Click += OnResetDefaultsClick;
            ColorTextButton.Click += OnTextColorClick;
            ColorOutlineButton.Click += OnOutlineColorClick;
            cmbDateFormat.SelectedIndexChanged += OnFormatChanged;
            cmbTimeFormat.SelectedIndexChanged += OnFormatChanged;
            cmbTextStyle.SelectedIndexChanged += OnStampOptionChanged;
            cmbStampLocation.SelectedIndexChanged += OnPreviewOptionChanged;
        }

        /// <summary>
        /// A width of 0 or a null text leaves the control's own value. Check boxes, radio buttons
        /// and labels are auto-sized, so a width of 0 lets them fit their text. The control is
        /// returned with its own type so that the call can assign it straight to a field.
        /// </summary>
        private static T Place<T>(Control parent, T control, int left, int top, int width, string text) where T : Control {
            control.Location = new Point(left, top);
            if (width > 0) control.Width = width;
            if (text != null) control.Text = text;
            if (control is CheckBox || control is RadioButton || control is Label) control.AutoSize = true;
            parent.Controls.Add(control);
            return control;
        }

        /// <summary>
        /// Tabs are appended, so their order follows the calls. The index saved as OptionsTab on
        /// close refers to this order.
        /// </summary>
        private TabPage AddTab(string text) {
            TabPage page = new TabPage(text);
            OptionsTabs.TabPages.Add(page);
            return page;
        }

        private void InitializePhotoStamperControls() {
            // Indexes are cast to and from PhotoStamper.StampLocations, so this order must match
            // that enum.
            cmbStampLocation.Items.AddRange(new object[] { "Top Left", "Top Right", "Bottom Left", "Bottom Right" });

            TabPage stamp = AddTab("Stamp");
            Place(stamp, new Label(), 8, 12, 0, "Outline:");
            // The selected index is stored as outlineMethod and passed to stampImage as the text
            // style.
            cmbTextStyle = Place(stamp, new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList }, 120, 8, 160, null);
            cmbTextStyle.Items.AddRange(new object[] { "None", "Shadow", "Thin Outline", "Thick Outline" });
            Place(stamp, new Label(), 8, 40, 0, "Font Size (%):");
            numFontSize = Place(stamp, new NumericUpDown { Minimum = 10, Maximum = 400 }, 120, 36, 70, null);
            Place(stamp, new Label(), 8, 68, 0, "GPS Format:");
            cmbGpsInfoFormat = Place(stamp, new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList }, 120, 64, 160, null);
            cmbGpsInfoFormat.Items.AddRange(new object[] { "Degrees, Minutes, Seconds", "Decimal Degrees" });
            ShowInfoList = Place(stamp, new CheckedListBox { Height = 120, CheckOnClick = true }, 8, 96, 220, null);
            btnShowInfoUp = Place(stamp, new Button(), 236, 96, 60, "Up");
            btnShowInfoDown = Place(stamp, new Button(), 236, 126, 60, "Down");
            ShowInfoList.SelectedIndexChanged += OnShowInfoSelectionChanged;
            btnShowInfoUp.Click += OnMoveUpClick;
            btnShowInfoDown.Click += OnMoveDownClick;
            Place(stamp, new Button(), 236, 156, 60, "All").Click += OnCheckAllClick;
            Place(stamp, new Button(), 236, 186, 60, "None").Click += OnUncheckAllClick;

            TabPage view = AddTab("View");
            Place(view, new Label(), 8, 12, 0, "Thumbnail Size:");
            // The step of 20 and the snapping when the box loses focus keep the size a multiple of
            // 20, for example 120, 140 or 160.
            numThumbnailSize = Place(view, new NumericUpDown { Minimum = 40, Maximum = 280, Increment = 20, Value = 120 }, 140, 8, 70, null);
            lblThumbnailSize = Place(view, new Label(), 220, 12, 0, null);
            numThumbnailSize.Leave += SnapThumbnailSize;
            chkUseExifThumbnails = Place(view, new CheckBox(), 8, 40, 0, "Use the thumbnails embedded in the photos");
            Place(view, new Label(), 8, 72, 0, "Slide Show Interval (s):");
            // The interval is kept in milliseconds as a Short, so at most 32 seconds.
            numInterval = Place(view, new NumericUpDown { Minimum = 1, Maximum = 32 }, 140, 68, 70, null);
            chkUseRecycleBin = Place(view, new CheckBox(), 8, 100, 0, "Move deleted photos to the recycle bin");
            Place(view, new Label(), 8, 132, 0, "Check for Updates:");
            cmbUpdatePeriod = Place(view, new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList }, 140, 128, 120, null);
            // Only the index is stored, as updatePeriod; the same holds for the quality list as
            // qualitySize.
            cmbUpdatePeriod.Items.AddRange(new object[] { "Daily", "Weekly", "Every 14 days", "Monthly", "Never" });
            Place(view, new Label(), 8, 160, 0, "Quality:");
            cmbQualityPower = Place(view, new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList }, 140, 156, 120, null);
            cmbQualityPower.Items.AddRange(new object[] { "Best", "Normal", "Small" });

            TabPage download = AddTab("Download");
            // Both radio buttons sit on the same page, so checking one unchecks the other.
            radDownloadLocation0 = Place(download, new RadioButton(), 8, 8, 0, "Download into the current folder");
            radDownloadLocation1 = Place(download, new RadioButton(), 8, 32, 0, "Download into:");
            txtDownloadLocation = Place(download, new TextBox(), 130, 30, 190, null);
            BrowseButton1 = Place(download, new Button(), 324, 29, 30, "...");
            // Only the second button's change is handled. This is enough, because every switch
            // between the two changes its Checked state.
            radDownloadLocation1.CheckedChanged += OnDownloadPathOptionChanged;
            BrowseButton1.Click += OnBrowseDownloadPathClick;
            Place(download, new Label(), 8, 62, 0, "Photo Folder:");
            txtPictureFolder = Place(download, new TextBox(), 130, 58, 190, null);
            Place(download, new Button(), 324, 57, 30, "...").Click += OnBrowseOutputPathClick;
            Place(download, new Label(), 8, 90, 0, "File Names:");
            cmbFileNameFormat = Place(download, new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList }, 130, 86, 224, null);
            chkCreateSubfolder = Place(download, new CheckBox(), 8, 116, 0, "Create a subfolder for each download");
            chkEngraveDownloadTime = Place(download, new CheckBox(), 8, 138, 0, "Stamp photos while downloading");
            chkEngraveCreationDate = Place(download, new CheckBox(), 8, 160, 0, "Stamp the date taken");
            chkRotateVerticalPics = Place(download, new CheckBox(), 8, 182, 0, "Turn portrait photos upright");
            chkOpenDownloadFolder = Place(download, new CheckBox(), 8, 204, 0, "Open the folder downloaded into");

            TabPage cameras = AddTab("Cameras");
            // Both tick-box columns default to false, so a newly typed row starts with both boxes
            // unticked.
            cameraTable = new System.Data.DataTable("Cameras");
            cameraTable.Columns.Add(CAMERA, typeof(string));
            cameraTable.Columns.Add(SUBDIR, typeof(bool)).DefaultValue = false;
            cameraTable.Columns.Add(DELETE, typeof(bool)).DefaultValue = false;
            cameraTable.Columns.Add(PATH, typeof(string));
            // Fires before a cell value is stored, which lets OnCameraNameChanging replace a blank
            // name.
            cameraTable.ColumnChanging += OnCameraNameChanging;
            dataViewer = Place(cameras, new DataGrid { DataSource = cameraTable, Height = 200, CaptionVisible = false }, 8, 8, 350, null);
            dataViewer.MouseDown += OnGridMouseDown;
            dataViewer.CurrentCellChanged += OnGridCurrentCellChanged;
            // The button is a child of the grid, so its position uses the grid's coordinates,
            // which are the same coordinates GetCurrentCellBounds returns.
            btnOpenFolder = Place(dataViewer, new Button { Visible = false }, 0, 0, 24, "...");
            btnOpenFolder.Click += OnBrowseCameraFolderClick;
            // Kept one pixel wide and out of the tab order. OnGridMouseDown focuses it and then
            // the grid, so the grid loses and regains focus before it changes the selection.
            btnMirror = Place(cameras, new Button { Width = 0, TabStop = false }, 0, 0, 1, null);
            // Not attached to the grid. OnGridMouseDown shows it at the click point after hiding
            // Up on the first row and Down on the last.
            ContextMenuStrip_DataGrid = new ContextMenuStrip();
            UpItem = new ToolStripMenuItem("Up", null, OnMoveCameraUpClick);
            DownItem = new ToolStripMenuItem("Down", null, OnMoveCameraDownClick);
            ContextMenuStrip_DataGrid.Items.AddRange(new ToolStripItem[] { UpItem, DownItem, new ToolStripMenuItem("Delete", null, OnDeleteCameraClick) });

            TabPage shell = AddTab("Explorer");
            // These boxes are set on Load from what is found in the registry. On save, only a box
            // whose state differs from the last one leads to registering or unregistering entries.
            chkShellMenu = Place(shell, new CheckBox(), 8, 8, 0, "Add 'Browse with Photo Stamper' for folders");
            chkFileMenus = Place(shell, new CheckBox(), 8, 32, 0, "Add 'View with Photo Stamper' for JPEG images");
            chkJpegEntries = Place(shell, new CheckBox(), 8, 56, 0, "Edit JPEG images with Photo Stamper");
            chkTiffEntries = Place(shell, new CheckBox(), 8, 80, 0, "Open JPEG images with the Photo Stamper viewer");
        }
    }
}
