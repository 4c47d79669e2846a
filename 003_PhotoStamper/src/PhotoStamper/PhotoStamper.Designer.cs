using System.ComponentModel;
using System.Drawing;
using System.Diagnostics;
using Microsoft.VisualBasic;
using System.Threading;
using Microsoft.DirectX.DirectDraw;
using System.Windows.Forms;
using System.Security.Principal;

namespace PhotoStamper
{
    public partial class PhotoStamper : System.Windows.Forms.Form
    {
        #region  Windows Form Designer generated code 
        /// <summary>
        /// Builds the whole form; layout is suspended for every container first, so changes apply
        /// in one pass when resumed at the end.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources;
            System.Windows.Forms.TreeNode treeNode1 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595334990));
            System.Windows.Forms.TreeNode treeNode2 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595331582), 11, 11, new System.Windows.Forms.TreeNode[] {
            treeNode1});
            System.Windows.Forms.TreeNode treeNode3 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595334990));
            System.Windows.Forms.TreeNode treeNode4 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595331531), 6, 6, new System.Windows.Forms.TreeNode[] {
            treeNode3});
            System.Windows.Forms.TreeNode treeNode5 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595334990));
            System.Windows.Forms.TreeNode treeNode6 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595331545), 10, 10, new System.Windows.Forms.TreeNode[] {
            treeNode5});
            System.Windows.Forms.TreeNode treeNode7 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595331505), 23, 23);
            System.Windows.Forms.TreeNode treeNode8 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595334990));
            System.Windows.Forms.TreeNode treeNode9 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595331471), 24, 24, new System.Windows.Forms.TreeNode[] {
            treeNode8});
            System.Windows.Forms.TreeNode treeNode10 = new System.Windows.Forms.TreeNode(ClassIdLookup.Lookup(-1595326721), 4, 4, new System.Windows.Forms.TreeNode[] {
            treeNode2,
            treeNode4,
            treeNode6,
            treeNode7,
            treeNode9});
            resources = new System.ComponentModel.ComponentResourceManager(typeof(PhotoStamper));
            FolderBrowserDialog1 = new System.Windows.Forms.FolderBrowserDialog();
            SetImageListThumbNails(new System.Windows.Forms.ImageList(components));
            SetSplitter1(new System.Windows.Forms.Splitter());
            SetTimer1(new System.Windows.Forms.Timer(components));
            SetToolStripContainer(new System.Windows.Forms.ToolStripContainer());
            SetImageContextMenu(new System.Windows.Forms.ContextMenuStrip(components));
            SetRotateMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetPhotoList(new PhotoListView());
            SetSplitter(new System.Windows.Forms.Splitter());
            SetPreviewBox(new System.Windows.Forms.PictureBox());
            SetSplitPanels(new System.Windows.Forms.SplitContainer());
            SetExpTree1(new FolderTreeView());
            SetOptionsPanel(new System.Windows.Forms.Panel());
            SetComboBoxRowTxt8(new System.Windows.Forms.ComboBox());
            SetComboBoxRowTxt7(new System.Windows.Forms.ComboBox());
            SetComboBoxRowTxt6(new System.Windows.Forms.ComboBox());
            SetComboBoxRowTxt5(new System.Windows.Forms.ComboBox());
            SetComboBoxRowTxt4(new System.Windows.Forms.ComboBox());
            SetComboBoxRowTxt3(new System.Windows.Forms.ComboBox());
            SetComboBoxRowTxt2(new System.Windows.Forms.ComboBox());
            SetComboBoxRowTxt1(new System.Windows.Forms.ComboBox());
            SetFifthLabel(new System.Windows.Forms.Label());
            SetComboBoxRow8(new System.Windows.Forms.ComboBox());
            SetLabelRow7(new System.Windows.Forms.Label());
            SetComboBoxRow7(new System.Windows.Forms.ComboBox());
            SetLabelRow6(new System.Windows.Forms.Label());
            SetComboBoxRow6(new System.Windows.Forms.ComboBox());
            SetLabelRow5(new System.Windows.Forms.Label());
            SetComboBoxRow5(new System.Windows.Forms.ComboBox());
            SetLabelRow4(new System.Windows.Forms.Label());
            SetComboBoxRow4(new System.Windows.Forms.ComboBox());
            SetThirdLabel(new System.Windows.Forms.Label());
            SetComboBoxRow3(new System.Windows.Forms.ComboBox());
            SetFourthLabel(new System.Windows.Forms.Label());
            SetThirdComboBox(new System.Windows.Forms.ComboBox());
            SetSecondLabel(new System.Windows.Forms.Label());
            SetFirstComboBox(new System.Windows.Forms.ComboBox());
            SetStatusLabel(new System.Windows.Forms.Label());
            SetLabelRowTxt8(new System.Windows.Forms.Label());
            SetLabelRowTxt7(new System.Windows.Forms.Label());
            SetLabelRowTxt6(new System.Windows.Forms.Label());
            SetLabelRowTxt5(new System.Windows.Forms.Label());
            SetLabelRowTxt4(new System.Windows.Forms.Label());
            SetLabelRowTxt3(new System.Windows.Forms.Label());
            SetLabelRowTxt2(new System.Windows.Forms.Label());
            SetLabelRowTxt1(new System.Windows.Forms.Label());
            SetMainToolStrip(new System.Windows.Forms.ToolStrip());
            SetCropButton(new System.Windows.Forms.ToolStripButton());
            SetToolbarSeparator1(new System.Windows.Forms.ToolStripSeparator());
            SetToolbarDropDown1(new System.Windows.Forms.ToolStripDropDownButton());
            SetToolbarSeparator2(new System.Windows.Forms.ToolStripSeparator());
            SetToolbarButton1(new System.Windows.Forms.ToolStripButton());
            SetCropSeparator(new System.Windows.Forms.ToolStripSeparator());
            SetSplitButton(new System.Windows.Forms.ToolStripSplitButton());
            SetExportMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetToolbarDropDown2(new System.Windows.Forms.ToolStripDropDownButton());
            SetDropDownMenuItem1(new System.Windows.Forms.ToolStripMenuItem());
            SetDropDownMenuItem2(new System.Windows.Forms.ToolStripMenuItem());
            SetDropDownSeparator1(new System.Windows.Forms.ToolStripSeparator());
            SetDropDownMenuItem3(new System.Windows.Forms.ToolStripMenuItem());
            SetDropDownMenuItem4(new System.Windows.Forms.ToolStripMenuItem());
            SetScaleSeparator(new System.Windows.Forms.ToolStripSeparator());
            SetFontMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetToolbarSeparator3(new System.Windows.Forms.ToolStripSeparator());
            SetToolbarButton2(new System.Windows.Forms.ToolStripButton());
            SetToolbarButton3(new System.Windows.Forms.ToolStripButton());
            SetToolbarButton4(new System.Windows.Forms.ToolStripButton());
            SetToolbarSeparator4(new System.Windows.Forms.ToolStripSeparator());
            SetToolbarButton5(new System.Windows.Forms.ToolStripButton());
            SetToolbarButton6(new System.Windows.Forms.ToolStripButton());
            SetToolbarButton7(new System.Windows.Forms.ToolStripButton());
            SetToolbarButton8(new System.Windows.Forms.ToolStripButton());
            SetToolbarOpenButton(new System.Windows.Forms.ToolStripButton());
            SetRotateButton(new System.Windows.Forms.ToolStripButton());
            SetRedoButton(new System.Windows.Forms.ToolStripButton());
            SetUndoButton(new System.Windows.Forms.ToolStripButton());
            SetPositionButton(new System.Windows.Forms.ToolStripButton());
            SetToolStripGoogleMap(new System.Windows.Forms.ToolStripButton());
            SetToolbarSeparator5(new System.Windows.Forms.ToolStripSeparator());
            SetFlipButton(new System.Windows.Forms.ToolStripButton());
            SetToolbarSeparator6(new System.Windows.Forms.ToolStripSeparator());
            SetToolbarButton9(new System.Windows.Forms.ToolStripButton());
            SetMainMenuStrip(new System.Windows.Forms.MenuStrip());
            SetTopMenu1(new System.Windows.Forms.ToolStripMenuItem());
            SetCropMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetToolSeparator(new System.Windows.Forms.ToolStripSeparator());
            SetMenuItemTwentySix(new System.Windows.Forms.ToolStripMenuItem());
            SetTextMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetWatermarkMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetTextSeparator(new System.Windows.Forms.ToolStripSeparator());
            SetTopMenu1Item1(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu2(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu2Item1(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu2Item2(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu2Item3(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu2Separator1(new System.Windows.Forms.ToolStripSeparator());
            SetZoomMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu2Separator2(new System.Windows.Forms.ToolStripSeparator());
            SetToolsMenu(new System.Windows.Forms.ToolStripMenuItem());
            SetStampMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetClearMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetResetMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetModeMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetColorMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetOpacityMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetScaleMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetViewMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetFlipMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetAboutMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetHelpMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu2Item4(new System.Windows.Forms.ToolStripMenuItem());
            SetLocateInGoogleMapsMenuItem1(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu3(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu3Item1(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu3Item2(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu3Separator1(new System.Windows.Forms.ToolStripSeparator());
            SetTopMenu3Item3(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu3Item4(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu3Separator2(new System.Windows.Forms.ToolStripSeparator());
            SetTopMenu3Item5(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu3Separator3(new System.Windows.Forms.ToolStripSeparator());
            SetMenuItemOne(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTwo(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTwentyFive(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu3Separator4(new System.Windows.Forms.ToolStripSeparator());
            SetTopMenu3Item6(new System.Windows.Forms.ToolStripMenuItem());
            SetTopMenu4(new System.Windows.Forms.ToolStripMenuItem());
            SetOpenMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetFileMenu(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTwentyEight(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTwentyNine(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemThirty(new System.Windows.Forms.ToolStripMenuItem());
            SetSeparatorSix(new System.Windows.Forms.ToolStripSeparator());
            SetSaveMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetSaveAsMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetFileSeparator(new System.Windows.Forms.ToolStripSeparator());
            SetMenuItemTwentySeven(new System.Windows.Forms.ToolStripMenuItem());
            SetSeparatorFive(new System.Windows.Forms.ToolStripSeparator());
            SetFileMenuItem1(new System.Windows.Forms.ToolStripMenuItem());
            SetStatusBar(new System.Windows.Forms.StatusStrip());
            SetStatusProgressBar(new System.Windows.Forms.ToolStripProgressBar());
            SetStatusCountLabel(new System.Windows.Forms.ToolStripStatusLabel());
            SetStatusTextLabel(new System.Windows.Forms.ToolStripStatusLabel());
            SetPrintDialog(new System.Windows.Forms.PrintDialog());
            SetPrintDocument(new System.Drawing.Printing.PrintDocument());
            SetPrintPreviewDialog(new System.Windows.Forms.PrintPreviewDialog());
            SetContextMenuOne(new System.Windows.Forms.ContextMenuStrip(components));
            SetMenuItemFive(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemThree(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemFour(new System.Windows.Forms.ToolStripMenuItem());
            SetSeparatorTwo(new System.Windows.Forms.ToolStripSeparator());
            SetMenuItemSix(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemSeven(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemEight(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemNine(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTen(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemEleven(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTwelve(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemThirteen(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemFourteen(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemFifteen(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemSixteen(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemSeventeen(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemEighteen(new System.Windows.Forms.ToolStripMenuItem());
            SetLocateInGoogleMapsMenuItem(new System.Windows.Forms.ToolStripMenuItem());
            SetContextMenuTwo(new System.Windows.Forms.ContextMenuStrip(components));
            SetMenuItemTwenty(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTwentyOne(new System.Windows.Forms.ToolStripMenuItem());
            SetSeparatorThree(new System.Windows.Forms.ToolStripSeparator());
            SetMenuItemNineteen(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTwentyFour(new System.Windows.Forms.ToolStripMenuItem());
            SetMenuItemTwentyThree(new System.Windows.Forms.ToolStripMenuItem());
            SetSeparatorFour(new System.Windows.Forms.ToolStripSeparator());
            SetMenuItemTwentyTwo(new System.Windows.Forms.ToolStripMenuItem());
            GetToolStripContainer().ContentPanel.SuspendLayout();
            GetToolStripContainer().TopToolStripPanel.SuspendLayout();
            GetToolStripContainer().SuspendLayout();
            GetImageContextMenu().SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)PreviewBox()).BeginInit();
            SplitPanels().Panel1.SuspendLayout();
            SplitPanels().Panel2.SuspendLayout();
            SplitPanels().SuspendLayout();
            GetOptionsPanel().SuspendLayout();
            GetMainToolStrip().SuspendLayout();
            GetMainMenuStrip().SuspendLayout();
            GetStatusBar().SuspendLayout();
            ContextMenuOne().SuspendLayout();
            GetContextMenuTwo().SuspendLayout();
            SuspendLayout();
            // 
            // FolderBrowserDialog1
            // 
            this.FolderBrowserDialog1.Description = "Please select the working folder";
            this.FolderBrowserDialog1.ShowNewFolderButton = false;
            // 
            // ImageListThumbNails
            // 
            GetImageListThumbNails().ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit;
            GetImageListThumbNails().ImageSize = new System.Drawing.Size(256, 256);
            GetImageListThumbNails().TransparentColor = System.Drawing.Color.Transparent;
            // 
            // Splitter1
            // 
            GetSplitter1().Location = new System.Drawing.Point(200, 0);
            GetSplitter1().Name = "Splitter4";
            GetSplitter1().Size = new System.Drawing.Size(3, 390);
            GetSplitter1().TabIndex = 50;
            GetSplitter1().TabStop = false;
            // 
            // Timer1
            // 
            GetTimer1().Interval = 500;
            // 
            // ToolStripContainer
            // 
            GetToolStripContainer().BottomToolStripPanel.ContextMenuStrip = GetImageContextMenu();
            GetToolStripContainer().ContentPanel.Controls.Add(GetPhotoList());
            GetToolStripContainer().ContentPanel.Controls.Add(Splitter());
            GetToolStripContainer().ContentPanel.Controls.Add(PreviewBox());
            GetToolStripContainer().ContentPanel.Controls.Add(GetSplitter1());
            GetToolStripContainer().ContentPanel.Controls.Add(SplitPanels());
            GetToolStripContainer().ContentPanel.Size = new System.Drawing.Size(665, 390);
            GetToolStripContainer().Dock = System.Windows.Forms.DockStyle.Fill;
            GetToolStripContainer().LeftToolStripPanelVisible = false;
            GetToolStripContainer().Location = new System.Drawing.Point(0, 24);
            GetToolStripContainer().Name = "ToolStripContainer1";
            GetToolStripContainer().RightToolStripPanelVisible = false;
            GetToolStripContainer().Size = new System.Drawing.Size(665, 415);
            GetToolStripContainer().TabIndex = 13;
            GetToolStripContainer().Text = "ToolStripContainer1";
            GetToolStripContainer().TopToolStripPanel.ContextMenuStrip = GetImageContextMenu();
            GetToolStripContainer().TopToolStripPanel.Controls.Add(GetMainToolStrip());
            // 
            // ImageContextMenu
            // 
            GetImageContextMenu().Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetRotateMenuItem()});
            GetImageContextMenu().Name = ClassIdLookup.Lookup(-1595332670);
            GetImageContextMenu().Size = new System.Drawing.Size(152, 26);
            // 
            // RotateMenuItem
            // 
            GetRotateMenuItem().Checked = true;
            GetRotateMenuItem().CheckOnClick = true;
            GetRotateMenuItem().CheckState = System.Windows.Forms.CheckState.Checked;
            GetRotateMenuItem().Name = "keepWorkingDirectoryPresetToolStripMenuItem";
            GetRotateMenuItem().Size = new System.Drawing.Size(151, 22);
            GetRotateMenuItem().Text = "Keep working directory/preset";
            // 
            // PhotoList
            // 
            GetPhotoList().AllowDrop = true;
            GetPhotoList().ItemColor(System.Drawing.Color.FromArgb(224, 224, 224));
            GetPhotoList().Dock = System.Windows.Forms.DockStyle.Fill;
            GetPhotoList().SkipLabelIndex(-1);
            GetPhotoList().BorderColor(System.Drawing.Color.FromArgb(234, 234, 234));
            GetPhotoList().HideSelection = false;
            GetPhotoList().LabelEdit = true;
            GetPhotoList().LargeImageList = GetImageListThumbNails();
            GetPhotoList().Location = new System.Drawing.Point(203, 0);
            GetPhotoList().Name = ClassIdLookup.Lookup(-1595331831);
            GetPhotoList().SelectedColor(System.Drawing.SystemColors.ActiveCaption);
            GetPhotoList().BorderWidth((short)3);
            GetPhotoList().ShowItemToolTips = true;
            GetPhotoList().Size = new System.Drawing.Size(462, 171);
            GetPhotoList().TabIndex = 6;
            GetPhotoList().UseCompatibleStateImageBehavior = false;
            // 
            // Splitter
            // 
            Splitter().Cursor = System.Windows.Forms.Cursors.HSplit;
            Splitter().Dock = System.Windows.Forms.DockStyle.Bottom;
            Splitter().Location = new System.Drawing.Point(203, 171);
            Splitter().MinSize = 40;
            Splitter().Name = "Splitter3";
            Splitter().Size = new System.Drawing.Size(462, 3);
            Splitter().TabIndex = 60;
            Splitter().TabStop = false;
            // 
            // PreviewBox
            // 
            PreviewBox().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            PreviewBox().Dock = System.Windows.Forms.DockStyle.Bottom;
            PreviewBox().Location = new System.Drawing.Point(203, 174);
            PreviewBox().Name = "pbImage";
            PreviewBox().Size = new System.Drawing.Size(462, 216);
            PreviewBox().SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            PreviewBox().TabIndex = 7;
            PreviewBox().TabStop = false;
            // 
            // SplitPanels
            // 
            SplitPanels().Dock = System.Windows.Forms.DockStyle.Left;
            SplitPanels().Location = new System.Drawing.Point(0, 0);
            SplitPanels().Name = "pnlForStampSetting";
            SplitPanels().Orientation = System.Windows.Forms.Orientation.Horizontal;
            // 
            // SplitPanels.Panel1
            // 
            SplitPanels().Panel1.Controls.Add(GetExpTree1());
            // 
            // SplitPanels.Panel2
            // 
            SplitPanels().Panel2.AutoScroll = true;
            SplitPanels().Panel2.Controls.Add(GetOptionsPanel());
            SplitPanels().Size = new System.Drawing.Size(200, 390);
            SplitPanels().SplitterDistance = 194;
            SplitPanels().SplitterWidth = 3;
            SplitPanels().TabIndex = 40;
            SplitPanels().TabStop = false;
            // 
            // ExpTree1
            // 
            GetExpTree1().AllowDrop = true;
            GetExpTree1().Cursor = System.Windows.Forms.Cursors.Default;
            GetExpTree1().Dock = System.Windows.Forms.DockStyle.Fill;
            GetExpTree1().es(false);
            GetExpTree1().Location = new System.Drawing.Point(0, 0);
            GetExpTree1().Name = "userInputStampEditControl1";
            treeNode1.Name = "";
            treeNode1.Text = ClassIdLookup.Lookup(-1595334990);
            treeNode2.ImageIndex = 11;
            treeNode2.Name = "";
            treeNode2.SelectedImageIndex = 11;
            treeNode2.Text = ClassIdLookup.Lookup(-1595331582);
            treeNode3.Name = "";
            treeNode3.Text = ClassIdLookup.Lookup(-1595334990);
            treeNode4.ImageIndex = 6;
            treeNode4.Name = "";
            treeNode4.SelectedImageIndex = 6;
            treeNode4.Text = ClassIdLookup.Lookup(-1595331531);
            treeNode5.Name = "";
            treeNode5.Text = ClassIdLookup.Lookup(-1595334990);
            treeNode6.ImageIndex = 10;
            treeNode6.Name = "";
            treeNode6.SelectedImageIndex = 10;
            treeNode6.Text = ClassIdLookup.Lookup(-1595331545);
            treeNode7.ImageIndex = 23;
            treeNode7.Name = "";
            treeNode7.SelectedImageIndex = 23;
            treeNode7.Text = ClassIdLookup.Lookup(-1595331505);
            treeNode8.Name = "";
            treeNode8.Text = ClassIdLookup.Lookup(-1595334990);
            treeNode9.ImageIndex = 24;
            treeNode9.Name = "";
            treeNode9.SelectedImageIndex = 24;
            treeNode9.Text = ClassIdLookup.Lookup(-1595331471);
            treeNode10.ImageIndex = 4;
            treeNode10.Name = "";
            treeNode10.SelectedImageIndex = 4;
            treeNode10.Text = ClassIdLookup.Lookup(-1595326721);
            GetExpTree1().es(treeNode10);
            GetExpTree1().er(false);
            GetExpTree1().Size = new System.Drawing.Size(200, 194);
            GetExpTree1().eq(FolderTreeView.RootFolder.Desktop);
            GetExpTree1().TabIndex = 4;
            // 
            // OptionsPanel
            // 
            GetOptionsPanel().AutoScroll = true;
            GetOptionsPanel().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            GetOptionsPanel().Controls.Add(GetComboBoxRowTxt8());
            GetOptionsPanel().Controls.Add(GetComboBoxRowTxt7());
            GetOptionsPanel().Controls.Add(GetComboBoxRowTxt6());
            GetOptionsPanel().Controls.Add(GetComboBoxRowTxt5());
            GetOptionsPanel().Controls.Add(GetComboBoxRowTxt4());
            GetOptionsPanel().Controls.Add(GetComboBoxRowTxt3());
            GetOptionsPanel().Controls.Add(GetComboBoxRowTxt2());
            GetOptionsPanel().Controls.Add(GetComboBoxRowTxt1());
            GetOptionsPanel().Controls.Add(FifthLabel());
            GetOptionsPanel().Controls.Add(FourthComboBox());
            GetOptionsPanel().Controls.Add(GetLabelRow7());
            GetOptionsPanel().Controls.Add(GetComboBoxRow7());
            GetOptionsPanel().Controls.Add(GetLabelRow6());
            GetOptionsPanel().Controls.Add(GetComboBoxRow6());
            GetOptionsPanel().Controls.Add(GetLabelRow5());
            GetOptionsPanel().Controls.Add(GetComboBoxRow5());
            GetOptionsPanel().Controls.Add(GetLabelRow4());
            GetOptionsPanel().Controls.Add(GetComboBoxRow4());
            GetOptionsPanel().Controls.Add(ThirdLabel());
            GetOptionsPanel().Controls.Add(GetComboBoxRow3());
            GetOptionsPanel().Controls.Add(FourthLabel());
            GetOptionsPanel().Controls.Add(ThirdComboBox());
            GetOptionsPanel().Controls.Add(SecondLabel());
            GetOptionsPanel().Controls.Add(FirstComboBox());
            GetOptionsPanel().Controls.Add(StatusLabel());
            GetOptionsPanel().Controls.Add(GetLabelRowTxt8());
            GetOptionsPanel().Controls.Add(GetLabelRowTxt7());
            GetOptionsPanel().Controls.Add(GetLabelRowTxt6());
            GetOptionsPanel().Controls.Add(GetLabelRowTxt5());
            GetOptionsPanel().Controls.Add(GetLabelRowTxt4());
            GetOptionsPanel().Controls.Add(GetLabelRowTxt3());
            GetOptionsPanel().Controls.Add(GetLabelRowTxt2());
            GetOptionsPanel().Controls.Add(GetLabelRowTxt1());
            GetOptionsPanel().Dock = System.Windows.Forms.DockStyle.Fill;
            GetOptionsPanel().Location = new System.Drawing.Point(0, 0);
            GetOptionsPanel().Name = "pnlRight";
            GetOptionsPanel().Size = new System.Drawing.Size(200, 193);
            GetOptionsPanel().TabIndex = 0;
            // 
            // ComboBoxRowTxt8
            // 
            GetComboBoxRowTxt8().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRowTxt8().Location = new System.Drawing.Point(47, 427);
            GetComboBoxRowTxt8().Name = "cbBackColorB";
            GetComboBoxRowTxt8().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRowTxt8().TabIndex = 25;
            GetComboBoxRowTxt8().Visible = false;
            // 
            // ComboBoxRowTxt7
            // 
            GetComboBoxRowTxt7().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRowTxt7().Location = new System.Drawing.Point(47, 400);
            GetComboBoxRowTxt7().Name = "cbBackColorG";
            GetComboBoxRowTxt7().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRowTxt7().TabIndex = 23;
            GetComboBoxRowTxt7().Visible = false;
            // 
            // ComboBoxRowTxt6
            // 
            GetComboBoxRowTxt6().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRowTxt6().Location = new System.Drawing.Point(47, 373);
            GetComboBoxRowTxt6().Name = "cbBackColorA";
            GetComboBoxRowTxt6().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRowTxt6().TabIndex = 21;
            GetComboBoxRowTxt6().Visible = false;
            // 
            // ComboBoxRowTxt5
            // 
            GetComboBoxRowTxt5().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRowTxt5().Location = new System.Drawing.Point(47, 346);
            GetComboBoxRowTxt5().Name = "cbImageTypeOptions";
            GetComboBoxRowTxt5().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRowTxt5().TabIndex = 19;
            GetComboBoxRowTxt5().Visible = false;
            // 
            // ComboBoxRowTxt4
            // 
            GetComboBoxRowTxt4().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRowTxt4().Location = new System.Drawing.Point(47, 319);
            GetComboBoxRowTxt4().Name = "cbDrawSmooth";
            GetComboBoxRowTxt4().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRowTxt4().TabIndex = 17;
            GetComboBoxRowTxt4().Visible = false;
            // 
            // ComboBoxRowTxt3
            // 
            GetComboBoxRowTxt3().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRowTxt3().Location = new System.Drawing.Point(47, 292);
            GetComboBoxRowTxt3().Name = "cbPreviewHeaderSize";
            GetComboBoxRowTxt3().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRowTxt3().TabIndex = 15;
            GetComboBoxRowTxt3().Visible = false;
            // 
            // ComboBoxRowTxt2
            // 
            GetComboBoxRowTxt2().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRowTxt2().Location = new System.Drawing.Point(47, 265);
            GetComboBoxRowTxt2().Name = "cbBackColorR";
            GetComboBoxRowTxt2().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRowTxt2().TabIndex = 13;
            GetComboBoxRowTxt2().Visible = false;
            // 
            // ComboBoxRowTxt1
            // 
            GetComboBoxRowTxt1().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRowTxt1().Location = new System.Drawing.Point(47, 238);
            GetComboBoxRowTxt1().Name = "cbLegendScale";
            GetComboBoxRowTxt1().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRowTxt1().TabIndex = 11;
            GetComboBoxRowTxt1().Visible = false;
            // 
            // FifthLabel
            // 
            FifthLabel().AutoSize = true;
            FifthLabel().Location = new System.Drawing.Point(4, 214);
            FifthLabel().Name = "lblDateColor";
            FifthLabel().Size = new System.Drawing.Size(13, 13);
            FifthLabel().TabIndex = 17;
            FifthLabel().Text = "B";
            FifthLabel().Visible = false;
            // 
            // FourthComboBox
            // 
            FourthComboBox().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            FourthComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            FourthComboBox().Location = new System.Drawing.Point(20, 211);
            FourthComboBox().Name = "cbTextAlignY";
            FourthComboBox().Size = new System.Drawing.Size(4, 21);
            FourthComboBox().TabIndex = 24;
            FourthComboBox().Visible = false;
            // 
            // LabelRow7
            // 
            GetLabelRow7().AutoSize = true;
            GetLabelRow7().Location = new System.Drawing.Point(4, 187);
            GetLabelRow7().Name = "lblBackColorB";
            GetLabelRow7().Size = new System.Drawing.Size(13, 13);
            GetLabelRow7().TabIndex = 15;
            GetLabelRow7().Text = "B";
            GetLabelRow7().Visible = false;
            // 
            // ComboBoxRow7
            // 
            GetComboBoxRow7().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRow7().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            GetComboBoxRow7().Location = new System.Drawing.Point(20, 184);
            GetComboBoxRow7().Name = "cbLegendOffsetY";
            GetComboBoxRow7().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRow7().TabIndex = 22;
            GetComboBoxRow7().Visible = false;
            // 
            // LabelRow6
            // 
            GetLabelRow6().AutoSize = true;
            GetLabelRow6().Location = new System.Drawing.Point(4, 160);
            GetLabelRow6().Name = "Label4";
            GetLabelRow6().Size = new System.Drawing.Size(13, 13);
            GetLabelRow6().TabIndex = 13;
            GetLabelRow6().Text = "G";
            GetLabelRow6().Visible = false;
            // 
            // ComboBoxRow6
            // 
            GetComboBoxRow6().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRow6().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            GetComboBoxRow6().Location = new System.Drawing.Point(20, 157);
            GetComboBoxRow6().Name = "cbTextAlignX";
            GetComboBoxRow6().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRow6().TabIndex = 20;
            GetComboBoxRow6().Visible = false;
            // 
            // LabelRow5
            // 
            GetLabelRow5().AutoSize = true;
            GetLabelRow5().Location = new System.Drawing.Point(4, 133);
            GetLabelRow5().Name = "Label14";
            GetLabelRow5().Size = new System.Drawing.Size(13, 13);
            GetLabelRow5().TabIndex = 11;
            GetLabelRow5().Text = "B";
            GetLabelRow5().Visible = false;
            // 
            // ComboBoxRow5
            // 
            GetComboBoxRow5().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRow5().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            GetComboBoxRow5().Location = new System.Drawing.Point(20, 130);
            GetComboBoxRow5().Name = "cbTransparency";
            GetComboBoxRow5().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRow5().TabIndex = 18;
            GetComboBoxRow5().Visible = false;
            // 
            // LabelRow4
            // 
            GetLabelRow4().AutoSize = true;
            GetLabelRow4().Location = new System.Drawing.Point(4, 106);
            GetLabelRow4().Name = "Label13";
            GetLabelRow4().Size = new System.Drawing.Size(13, 13);
            GetLabelRow4().TabIndex = 9;
            GetLabelRow4().Text = "A";
            GetLabelRow4().Visible = false;
            // 
            // ComboBoxRow4
            // 
            GetComboBoxRow4().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRow4().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            GetComboBoxRow4().Location = new System.Drawing.Point(20, 103);
            GetComboBoxRow4().Name = "cbLegendFormat";
            GetComboBoxRow4().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRow4().TabIndex = 16;
            GetComboBoxRow4().Visible = false;
            // 
            // ThirdLabel
            // 
            ThirdLabel().AutoSize = true;
            ThirdLabel().Location = new System.Drawing.Point(4, 79);
            ThirdLabel().Name = "Label3";
            ThirdLabel().Size = new System.Drawing.Size(13, 13);
            ThirdLabel().TabIndex = 5;
            ThirdLabel().Text = "R";
            ThirdLabel().Visible = false;
            // 
            // ComboBoxRow3
            // 
            GetComboBoxRow3().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            GetComboBoxRow3().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            GetComboBoxRow3().Location = new System.Drawing.Point(20, 76);
            GetComboBoxRow3().Name = "lblPlanColor";
            GetComboBoxRow3().Size = new System.Drawing.Size(4, 21);
            GetComboBoxRow3().TabIndex = 14;
            GetComboBoxRow3().Visible = false;
            // 
            // FourthLabel
            // 
            FourthLabel().AutoSize = true;
            FourthLabel().Location = new System.Drawing.Point(4, 52);
            FourthLabel().Name = "lblDateColor2";
            FourthLabel().Size = new System.Drawing.Size(13, 13);
            FourthLabel().TabIndex = 3;
            FourthLabel().Text = "A";
            FourthLabel().Visible = false;
            // 
            // ThirdComboBox
            // 
            ThirdComboBox().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            ThirdComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            ThirdComboBox().Location = new System.Drawing.Point(20, 49);
            ThirdComboBox().Name = "cbDateColor2";
            ThirdComboBox().Size = new System.Drawing.Size(4, 21);
            ThirdComboBox().TabIndex = 12;
            ThirdComboBox().Visible = false;
            // 
            // SecondLabel
            // 
            SecondLabel().AutoSize = true;
            SecondLabel().Location = new System.Drawing.Point(4, 25);
            SecondLabel().Name = "Label1";
            SecondLabel().Size = new System.Drawing.Size(13, 13);
            SecondLabel().TabIndex = 1;
            SecondLabel().Text = "#";
            // 
            // FirstComboBox
            // 
            FirstComboBox().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            FirstComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            FirstComboBox().Items.AddRange(new object[] {
            "",
            "#f0ffff",
            "#faebd7",
            "#faf0e6",
            "#f5f5f5",
            "#fffaf0",
            "#e6e6fa",
            "#afeeee",
            "#fff0f5",
            "#fdf5e6",
            "#f0f8ff",
            "#fff5ee",
            "#ffe4b5",
            "#fff8dc",
            "#ffefd5",
            "#ffe4e1",
            "#e0ffff",
            "#ffffe0",
            "#ffa07a",
            "#ff7f50",
            "#cd5c5c",
            "#800080",
            "#ffa500",
            "#f08080",
            "#ffc0cb",
            "#ffdab9",
            "#adff2f"});
            FirstComboBox().Location = new System.Drawing.Point(20, 22);
            FirstComboBox().Name = "cbBackColorHex";
            FirstComboBox().Size = new System.Drawing.Size(4, 21);
            FirstComboBox().TabIndex = 10;
            // 
            // StatusLabel
            // 
            StatusLabel().Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            StatusLabel().Location = new System.Drawing.Point(4, 4);
            StatusLabel().Name = "cbTextOffsetY";
            StatusLabel().Size = new System.Drawing.Size(4, 15);
            StatusLabel().TabIndex = 0;
            StatusLabel().Text = "Image";
            StatusLabel().TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // LabelRowTxt8
            // 
            GetLabelRowTxt8().Image = IconResources.rt();
            GetLabelRowTxt8().ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            GetLabelRowTxt8().Location = new System.Drawing.Point(7, 416);
            GetLabelRowTxt8().Name = "lbllineSpacing";
            GetLabelRowTxt8().Size = new System.Drawing.Size(37, 27);
            GetLabelRowTxt8().TabIndex = 33;
            GetLabelRowTxt8().Text = "+";
            GetLabelRowTxt8().TextAlign = System.Drawing.ContentAlignment.BottomRight;
            GetLabelRowTxt8().Visible = false;
            // 
            // LabelRowTxt7
            // 
            GetLabelRowTxt7().Image = IconResources.rt();
            GetLabelRowTxt7().ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            GetLabelRowTxt7().Location = new System.Drawing.Point(7, 389);
            GetLabelRowTxt7().Name = "cbTextOffsetX";
            GetLabelRowTxt7().Size = new System.Drawing.Size(37, 27);
            GetLabelRowTxt7().TabIndex = 31;
            GetLabelRowTxt7().Text = "+";
            GetLabelRowTxt7().TextAlign = System.Drawing.ContentAlignment.BottomRight;
            GetLabelRowTxt7().Visible = false;
            // 
            // LabelRowTxt6
            // 
            GetLabelRowTxt6().Image = IconResources.rt();
            GetLabelRowTxt6().ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            GetLabelRowTxt6().Location = new System.Drawing.Point(7, 362);
            GetLabelRowTxt6().Name = "cbDateColor";
            GetLabelRowTxt6().Size = new System.Drawing.Size(37, 27);
            GetLabelRowTxt6().TabIndex = 29;
            GetLabelRowTxt6().Text = "+";
            GetLabelRowTxt6().TextAlign = System.Drawing.ContentAlignment.BottomRight;
            GetLabelRowTxt6().Visible = false;
            // 
            // LabelRowTxt5
            // 
            GetLabelRowTxt5().Image = IconResources.rt();
            GetLabelRowTxt5().ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            GetLabelRowTxt5().Location = new System.Drawing.Point(7, 335);
            GetLabelRowTxt5().Name = "Label6";
            GetLabelRowTxt5().Size = new System.Drawing.Size(37, 27);
            GetLabelRowTxt5().TabIndex = 27;
            GetLabelRowTxt5().Text = "+";
            GetLabelRowTxt5().TextAlign = System.Drawing.ContentAlignment.BottomRight;
            GetLabelRowTxt5().Visible = false;
            // 
            // LabelRowTxt4
            // 
            GetLabelRowTxt4().Image = IconResources.rt();
            GetLabelRowTxt4().ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            GetLabelRowTxt4().Location = new System.Drawing.Point(7, 308);
            GetLabelRowTxt4().Name = "cbPlanColor2";
            GetLabelRowTxt4().Size = new System.Drawing.Size(37, 27);
            GetLabelRowTxt4().TabIndex = 25;
            GetLabelRowTxt4().Text = "+";
            GetLabelRowTxt4().TextAlign = System.Drawing.ContentAlignment.BottomRight;
            GetLabelRowTxt4().Visible = false;
            // 
            // LabelRowTxt3
            // 
            GetLabelRowTxt3().Image = IconResources.rt();
            GetLabelRowTxt3().ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            GetLabelRowTxt3().Location = new System.Drawing.Point(7, 281);
            GetLabelRowTxt3().Name = "lblDateTextAlign";
            GetLabelRowTxt3().Size = new System.Drawing.Size(37, 27);
            GetLabelRowTxt3().TabIndex = 23;
            GetLabelRowTxt3().Text = "+";
            GetLabelRowTxt3().TextAlign = System.Drawing.ContentAlignment.BottomRight;
            GetLabelRowTxt3().Visible = false;
            // 
            // LabelRowTxt2
            // 
            GetLabelRowTxt2().Image = IconResources.rt();
            GetLabelRowTxt2().ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            GetLabelRowTxt2().Location = new System.Drawing.Point(7, 254);
            GetLabelRowTxt2().Name = "Label16";
            GetLabelRowTxt2().Size = new System.Drawing.Size(37, 27);
            GetLabelRowTxt2().TabIndex = 21;
            GetLabelRowTxt2().Text = "+";
            GetLabelRowTxt2().TextAlign = System.Drawing.ContentAlignment.BottomRight;
            GetLabelRowTxt2().Visible = false;
            // 
            // LabelRowTxt1
            // 
            GetLabelRowTxt1().Image = IconResources.rt();
            GetLabelRowTxt1().ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            GetLabelRowTxt1().Location = new System.Drawing.Point(7, 227);
            GetLabelRowTxt1().Name = "cbDateFont";
            GetLabelRowTxt1().Size = new System.Drawing.Size(37, 27);
            GetLabelRowTxt1().TabIndex = 19;
            GetLabelRowTxt1().Text = "+";
            GetLabelRowTxt1().TextAlign = System.Drawing.ContentAlignment.BottomRight;
            GetLabelRowTxt1().Visible = false;
            // 
            // MainToolStrip
            // 
            GetMainToolStrip().Dock = System.Windows.Forms.DockStyle.None;
            GetMainToolStrip().Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetCropButton(),
            GetToolbarSeparator1(),
            GetToolbarDropDown1(),
            GetToolbarSeparator2(),
            GetToolbarButton1(),
            GetCropSeparator(),
            GetSplitButton(),
            GetToolbarDropDown2(),
            GetToolbarSeparator3(),
            GetToolbarButton2(),
            GetToolbarButton3(),
            GetToolbarButton4(),
            GetToolbarSeparator4(),
            GetToolbarButton5(),
            GetToolbarButton6(),
            GetToolbarButton7(),
            GetToolbarButton8(),
            GetToolbarOpenButton(),
            GetRotateButton(),
            GetRedoButton(),
            GetUndoButton(),
            GetPositionButton(),
            GetToolStripGoogleMap(),
            GetToolbarSeparator5(),
            GetFlipButton(),
            GetToolbarSeparator6(),
            GetToolbarButton9()});
            GetMainToolStrip().Location = new System.Drawing.Point(3, 0);
            GetMainToolStrip().Name = "tsMain";
            GetMainToolStrip().Size = new System.Drawing.Size(533, 25);
            GetMainToolStrip().TabIndex = 0;
            // 
            // CropButton
            // 
            GetCropButton().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetCropButton().Enabled = false;
            GetCropButton().Image = IconResources.rn();
            GetCropButton().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetCropButton().Name = "tbtnSave";
            GetCropButton().Size = new System.Drawing.Size(23, 22);
            GetCropButton().Text = "ToolStripButton1";
            GetCropButton().ToolTipText = "Save Image";
            // 
            // ToolbarSeparator1
            // 
            GetToolbarSeparator1().Name = "ToolStripSeparator1";
            GetToolbarSeparator1().Size = new System.Drawing.Size(6, 25);
            // 
            // ToolbarDropDown1
            // 
            GetToolbarDropDown1().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarDropDown1().Image = IconResources.rl();
            GetToolbarDropDown1().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarDropDown1().Name = "tbtnNewPreset";
            GetToolbarDropDown1().Size = new System.Drawing.Size(29, 22);
            GetToolbarDropDown1().Text = "Create New Preset...";
            GetToolbarDropDown1().ToolTipText = "Preset Menu";
            // 
            // ToolbarSeparator2
            // 
            GetToolbarSeparator2().Name = "ToolStripSeparator3";
            GetToolbarSeparator2().Size = new System.Drawing.Size(6, 25);
            // 
            // ToolbarButton1
            // 
            GetToolbarButton1().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton1().Image = IconResources.sl();
            GetToolbarButton1().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton1().Name = ClassIdLookup.Lookup(-1595320688);
            GetToolbarButton1().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton1().Text = "ToolStripButton1";
            GetToolbarButton1().ToolTipText = ClassIdLookup.Lookup(-1595320643);
            // 
            // CropSeparator
            // 
            GetCropSeparator().Name = "ToolStripSeparator2";
            GetCropSeparator().Size = new System.Drawing.Size(6, 25);
            // 
            // SplitButton
            // 
            GetSplitButton().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetSplitButton().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetExportMenuItem()});
            GetSplitButton().Enabled = false;
            GetSplitButton().Image = IconResources.sc();
            GetSplitButton().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetSplitButton().Name = "tbtnAutoSaveSplitButton";
            GetSplitButton().Size = new System.Drawing.Size(32, 22);
            GetSplitButton().Text = "Save Mode";
            GetSplitButton().ToolTipText = "Select Save Mode";
            // 
            // ExportMenuItem
            // 
            GetExportMenuItem().CheckOnClick = true;
            GetExportMenuItem().Name = "tsmiKeepWorkingDirectory";
            GetExportMenuItem().Size = new System.Drawing.Size(168, 22);
            GetExportMenuItem().Text = "Keep Preset";
            // 
            // ToolbarDropDown2
            // 
            GetToolbarDropDown2().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarDropDown2().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetDropDownMenuItem1(),
            GetDropDownMenuItem2(),
            GetDropDownSeparator1(),
            GetDropDownMenuItem3(),
            GetDropDownMenuItem4(),
            GetScaleSeparator(),
            GetFontMenuItem()});
            GetToolbarDropDown2().Image = IconResources.su();
            GetToolbarDropDown2().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarDropDown2().Name = "tbtnReload";
            GetToolbarDropDown2().Size = new System.Drawing.Size(29, 22);
            GetToolbarDropDown2().Text = "Create New Preset...";
            GetToolbarDropDown2().ToolTipText = "Reload Preset Menu";
            // 
            // DropDownMenuItem1
            // 
            GetDropDownMenuItem1().Enabled = false;
            GetDropDownMenuItem1().Name = "tsmReloadThisImage";
            GetDropDownMenuItem1().Size = new System.Drawing.Size(225, 22);
            GetDropDownMenuItem1().Text = "Reload for the currently selected photo";
            // 
            // DropDownMenuItem2
            // 
            GetDropDownMenuItem2().Enabled = false;
            GetDropDownMenuItem2().Name = "tsmReloadFolder";
            GetDropDownMenuItem2().Size = new System.Drawing.Size(225, 22);
            GetDropDownMenuItem2().Text = "Reload for photos in the folder";
            // 
            // DropDownSeparator1
            // 
            GetDropDownSeparator1().Name = "ToolStripSeparator5";
            GetDropDownSeparator1().Size = new System.Drawing.Size(222, 6);
            // 
            // DropDownMenuItem3
            // 
            GetDropDownMenuItem3().Enabled = false;
            GetDropDownMenuItem3().Name = ClassIdLookup.Lookup(-1595321294);
            GetDropDownMenuItem3().Size = new System.Drawing.Size(225, 22);
            GetDropDownMenuItem3().Text = ClassIdLookup.Lookup(-1595321278);
            // 
            // DropDownMenuItem4
            // 
            GetDropDownMenuItem4().Enabled = false;
            GetDropDownMenuItem4().Name = ClassIdLookup.Lookup(-1595321243);
            GetDropDownMenuItem4().Size = new System.Drawing.Size(225, 22);
            GetDropDownMenuItem4().Text = ClassIdLookup.Lookup(-1595321165);
            // 
            // ScaleSeparator
            // 
            GetScaleSeparator().Name = "ToolStripSeparator4";
            GetScaleSeparator().Size = new System.Drawing.Size(222, 6);
            // 
            // FontMenuItem
            // 
            GetFontMenuItem().CheckOnClick = true;
            GetFontMenuItem().Name = ClassIdLookup.Lookup(-1595321089);
            GetFontMenuItem().Size = new System.Drawing.Size(225, 22);
            GetFontMenuItem().Text = ClassIdLookup.Lookup(-1595321581);
            // 
            // ToolbarSeparator3
            // 
            GetToolbarSeparator3().Name = ClassIdLookup.Lookup(-1595321540);
            GetToolbarSeparator3().Size = new System.Drawing.Size(6, 25);
            // 
            // ToolbarButton2
            // 
            GetToolbarButton2().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton2().Enabled = false;
            GetToolbarButton2().Image = IconResources.rh();
            GetToolbarButton2().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton2().Name = ClassIdLookup.Lookup(-1595321562);
            GetToolbarButton2().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton2().Text = "ToolStripButton1";
            GetToolbarButton2().ToolTipText = ClassIdLookup.Lookup(-1595321536);
            // 
            // ToolbarButton3
            // 
            GetToolbarButton3().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton3().Enabled = false;
            GetToolbarButton3().Image = IconResources.rz();
            GetToolbarButton3().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton3().Name = ClassIdLookup.Lookup(-1595321491);
            GetToolbarButton3().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton3().Text = "ToolStripButton1";
            GetToolbarButton3().ToolTipText = ClassIdLookup.Lookup(-1595321464);
            // 
            // ToolbarButton4
            // 
            GetToolbarButton4().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton4().Enabled = false;
            GetToolbarButton4().Image = IconResources.rj();
            GetToolbarButton4().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton4().Name = ClassIdLookup.Lookup(-1595321411);
            GetToolbarButton4().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton4().Text = "ToolStripButton1";
            GetToolbarButton4().ToolTipText = ClassIdLookup.Lookup(-1595321383);
            // 
            // ToolbarSeparator4
            // 
            GetToolbarSeparator4().Name = ClassIdLookup.Lookup(-1595321352);
            GetToolbarSeparator4().Size = new System.Drawing.Size(6, 25);
            // 
            // ToolbarButton5
            // 
            GetToolbarButton5().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton5().Enabled = false;
            GetToolbarButton5().Image = IconResources.st();
            GetToolbarButton5().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton5().Name = ClassIdLookup.Lookup(-1595321374);
            GetToolbarButton5().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton5().Text = "ToolStripButton1";
            GetToolbarButton5().ToolTipText = ClassIdLookup.Lookup(-1595321844);
            // 
            // ToolbarButton6
            // 
            GetToolbarButton6().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton6().Enabled = false;
            GetToolbarButton6().Image = IconResources.sr();
            GetToolbarButton6().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton6().Name = ClassIdLookup.Lookup(-1595321795);
            GetToolbarButton6().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton6().Text = "ToolStripButton1";
            GetToolbarButton6().ToolTipText = ClassIdLookup.Lookup(-1595321768);
            // 
            // ToolbarButton7
            // 
            GetToolbarButton7().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton7().Enabled = false;
            GetToolbarButton7().Image = ((System.Drawing.Image)(resources.GetObject(ClassIdLookup.Lookup(-1595321782))));
            GetToolbarButton7().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton7().Name = ClassIdLookup.Lookup(-1595321751);
            GetToolbarButton7().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton7().Text = "ToolStripButton1";
            GetToolbarButton7().ToolTipText = ClassIdLookup.Lookup(-1595321710);
            // 
            // ToolbarButton8
            // 
            GetToolbarButton8().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton8().Enabled = false;
            GetToolbarButton8().Image = ((System.Drawing.Image)(resources.GetObject(ClassIdLookup.Lookup(-1595321724))));
            GetToolbarButton8().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton8().Name = ClassIdLookup.Lookup(-1595321633);
            GetToolbarButton8().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton8().Text = "ToolStripButton1";
            GetToolbarButton8().ToolTipText = ClassIdLookup.Lookup(-1595321612);
            // 
            // ToolbarOpenButton
            // 
            GetToolbarOpenButton().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarOpenButton().Enabled = false;
            GetToolbarOpenButton().Image = IconResources.ri();
            GetToolbarOpenButton().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarOpenButton().Name = ClassIdLookup.Lookup(-1595336334);
            GetToolbarOpenButton().Size = new System.Drawing.Size(23, 22);
            GetToolbarOpenButton().Text = "ToolStripButton1";
            GetToolbarOpenButton().ToolTipText = ClassIdLookup.Lookup(-1595336292);
            // 
            // RotateButton
            // 
            GetRotateButton().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetRotateButton().Enabled = false;
            GetRotateButton().Image = IconResources.so();
            GetRotateButton().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetRotateButton().Name = ClassIdLookup.Lookup(-1595321632);
            GetRotateButton().Size = new System.Drawing.Size(23, 22);
            GetRotateButton().Text = "ToolStripButton1";
            GetRotateButton().ToolTipText = ClassIdLookup.Lookup(-1595322100);
            // 
            // RedoButton
            // 
            GetRedoButton().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetRedoButton().Enabled = false;
            GetRedoButton().Image = IconResources.bgc();
            GetRedoButton().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetRedoButton().Name = ClassIdLookup.Lookup(-1595322055);
            GetRedoButton().Size = new System.Drawing.Size(23, 22);
            GetRedoButton().Text = "ToolStripButton1";
            GetRedoButton().ToolTipText = ClassIdLookup.Lookup(-1595338739);
            // 
            // UndoButton
            // 
            GetUndoButton().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetUndoButton().Enabled = false;
            GetUndoButton().Image = IconResources.sk();
            GetUndoButton().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetUndoButton().Name = ClassIdLookup.Lookup(-1595322075);
            GetUndoButton().Size = new System.Drawing.Size(23, 22);
            GetUndoButton().Text = "ToolStripButton1";
            GetUndoButton().ToolTipText = ClassIdLookup.Lookup(-1595322047);
            // 
            // PositionButton
            // 
            GetPositionButton().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetPositionButton().Enabled = false;
            GetPositionButton().Image = IconResources.rp();
            GetPositionButton().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetPositionButton().Name = ClassIdLookup.Lookup(-1595321993);
            GetPositionButton().Size = new System.Drawing.Size(23, 22);
            GetPositionButton().Text = "ToolStripButton1";
            GetPositionButton().ToolTipText = ClassIdLookup.Lookup(-1595321963);
            // 
            // ToolStripGoogleMap
            // 
            GetToolStripGoogleMap().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolStripGoogleMap().Enabled = false;
            GetToolStripGoogleMap().Image = ((System.Drawing.Image)(resources.GetObject(ClassIdLookup.Lookup(-1595321979))));
            GetToolStripGoogleMap().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolStripGoogleMap().Name = ClassIdLookup.Lookup(-1595321948);
            GetToolStripGoogleMap().Size = new System.Drawing.Size(23, 22);
            GetToolStripGoogleMap().Text = "ToolStripButton1";
            GetToolStripGoogleMap().ToolTipText = ClassIdLookup.Lookup(-1595321907);
            // 
            // ToolbarSeparator5
            // 
            GetToolbarSeparator5().Name = ClassIdLookup.Lookup(-1595321879);
            GetToolbarSeparator5().Size = new System.Drawing.Size(6, 25);
            // 
            // FlipButton
            // 
            GetFlipButton().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetFlipButton().Enabled = false;
            GetFlipButton().Image = IconResources.se();
            GetFlipButton().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetFlipButton().Name = ClassIdLookup.Lookup(-1595322349);
            GetFlipButton().Size = new System.Drawing.Size(23, 22);
            GetFlipButton().Text = "ToolStripButton1";
            GetFlipButton().ToolTipText = ClassIdLookup.Lookup(-1595322306);
            // 
            // ToolbarSeparator6
            // 
            GetToolbarSeparator6().Name = "ToolStripSeparator8";
            GetToolbarSeparator6().Size = new System.Drawing.Size(6, 25);
            // 
            // ToolbarButton9
            // 
            GetToolbarButton9().DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            GetToolbarButton9().Image = IconResources.ry();
            GetToolbarButton9().ImageTransparentColor = System.Drawing.Color.Magenta;
            GetToolbarButton9().Name = "tbtnHelp";
            GetToolbarButton9().Size = new System.Drawing.Size(23, 22);
            GetToolbarButton9().Text = "ToolStripButton1";
            GetToolbarButton9().ToolTipText = "About Quick Camera Info Reader";
            // 
            // MainMenuStrip
            // 
            GetMainMenuStrip().ContextMenuStrip = GetImageContextMenu();
            GetMainMenuStrip().Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetTopMenu1(),
            GetTopMenu2(),
            GetTopMenu3(),
            GetTopMenu4(),
            GetOpenMenuItem(),
            GetFileMenu()});
            GetMainMenuStrip().Location = new System.Drawing.Point(0, 0);
            GetMainMenuStrip().Name = "menuStrip1";
            GetMainMenuStrip().Size = new System.Drawing.Size(665, 24);
            GetMainMenuStrip().TabIndex = 2;
            GetMainMenuStrip().Text = "menuStrip1";
            // 
            // TopMenu1
            // 
            GetTopMenu1().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetCropMenuItem(),
            GetToolSeparator(),
            MenuItemTwentySix(),
            GetTextMenuItem(),
            GetWatermarkMenuItem(),
            GetTextSeparator(),
            GetTopMenu1Item1()});
            GetTopMenu1().Name = "menuFile";
            GetTopMenu1().Size = new System.Drawing.Size(35, 20);
            GetTopMenu1().Text = "File";
            // 
            // CropMenuItem
            // 
            GetCropMenuItem().Enabled = false;
            GetCropMenuItem().Image = IconResources.rn();
            GetCropMenuItem().Name = "mnuSaveFile";
            GetCropMenuItem().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.S)));
            GetCropMenuItem().Size = new System.Drawing.Size(230, 22);
            GetCropMenuItem().Text = "Save Image";
            // 
            // ToolSeparator
            // 
            GetToolSeparator().Name = "ToolStripMenuItem5";
            GetToolSeparator().Size = new System.Drawing.Size(227, 6);
            // 
            // MenuItemTwentySix
            // 
            MenuItemTwentySix().Name = "mnuPageSetup";
            MenuItemTwentySix().Size = new System.Drawing.Size(230, 22);
            MenuItemTwentySix().Text = "Page Setup...";
            // 
            // TextMenuItem
            // 
            GetTextMenuItem().Enabled = false;
            GetTextMenuItem().Image = IconResources.se();
            GetTextMenuItem().Name = "mnuPrint";
            GetTextMenuItem().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.P)));
            GetTextMenuItem().Size = new System.Drawing.Size(230, 22);
            GetTextMenuItem().Text = "Print ";
            // 
            // WatermarkMenuItem
            // 
            GetWatermarkMenuItem().Enabled = false;
            GetWatermarkMenuItem().Name = ClassIdLookup.Lookup(-1595318495);
            GetWatermarkMenuItem().Size = new System.Drawing.Size(230, 22);
            GetWatermarkMenuItem().Text = ClassIdLookup.Lookup(-1595318459);
            // 
            // TextSeparator
            // 
            GetTextSeparator().Name = "ToolStripSeparator9";
            GetTextSeparator().Size = new System.Drawing.Size(227, 6);
            // 
            // TopMenu1Item1
            // 
            GetTopMenu1Item1().Image = IconResources.rq();
            GetTopMenu1Item1().Name = "mnuSelectWorkingFolder";
            GetTopMenu1Item1().Size = new System.Drawing.Size(230, 22);
            GetTopMenu1Item1().Text = "Select Working Folder...";
            // 
            // TopMenu2
            // 
            GetTopMenu2().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetTopMenu2Item1(),
            GetTopMenu2Item2(),
            GetTopMenu2Item3(),
            GetTopMenu2Separator1(),
            GetZoomMenuItem(),
            GetTopMenu2Separator2(),
            GetToolsMenu(),
            GetModeMenuItem(),
            GetScaleMenuItem(),
            GetViewMenuItem(),
            GetFlipMenuItem(),
            GetAboutMenuItem(),
            GetHelpMenuItem(),
            GetTopMenu2Item4(),
            GetLocateInGoogleMapsMenuItem1()});
            GetTopMenu2().Name = "menuEdit";
            GetTopMenu2().Size = new System.Drawing.Size(37, 20);
            GetTopMenu2().Text = "Edit";
            // 
            // TopMenu2Item1
            // 
            GetTopMenu2Item1().Enabled = false;
            GetTopMenu2Item1().Image = IconResources.rh();
            GetTopMenu2Item1().Name = "mnuCopyPreset";
            GetTopMenu2Item1().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.C)));
            GetTopMenu2Item1().Size = new System.Drawing.Size(192, 22);
            GetTopMenu2Item1().Text = "Copy Preset";
            // 
            // TopMenu2Item2
            // 
            GetTopMenu2Item2().Enabled = false;
            GetTopMenu2Item2().Image = IconResources.rz();
            GetTopMenu2Item2().Name = "mnuPastePreset";
            GetTopMenu2Item2().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.V)));
            GetTopMenu2Item2().Size = new System.Drawing.Size(192, 22);
            GetTopMenu2Item2().Text = "Paste Preset";
            // 
            // TopMenu2Item3
            // 
            GetTopMenu2Item3().Enabled = false;
            GetTopMenu2Item3().Image = IconResources.rj();
            GetTopMenu2Item3().Name = ClassIdLookup.Lookup(-1595332630);
            GetTopMenu2Item3().ShortcutKeyDisplayString = ClassIdLookup.Lookup(-1595318729);
            GetTopMenu2Item3().Size = new System.Drawing.Size(192, 22);
            GetTopMenu2Item3().Text = "Save Image...";
            // 
            // TopMenu2Separator1
            // 
            GetTopMenu2Separator1().Name = "mnuSep";
            GetTopMenu2Separator1().Size = new System.Drawing.Size(189, 6);
            // 
            // ZoomMenuItem
            // 
            GetZoomMenuItem().Enabled = false;
            GetZoomMenuItem().Name = ClassIdLookup.Lookup(-1595318708);
            GetZoomMenuItem().ShortcutKeyDisplayString = "";
            GetZoomMenuItem().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.A)));
            GetZoomMenuItem().Size = new System.Drawing.Size(192, 22);
            GetZoomMenuItem().Text = ClassIdLookup.Lookup(-1595318675);
            // 
            // TopMenu2Separator2
            // 
            GetTopMenu2Separator2().Name = ClassIdLookup.Lookup(-1595318626);
            GetTopMenu2Separator2().Size = new System.Drawing.Size(189, 6);
            // 
            // ToolsMenu
            // 
            GetToolsMenu().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetStampMenuItem(),
            GetClearMenuItem(),
            GetResetMenuItem()});
            GetToolsMenu().Enabled = false;
            GetToolsMenu().Name = ClassIdLookup.Lookup(-1595318599);
            GetToolsMenu().Size = new System.Drawing.Size(192, 22);
            GetToolsMenu().Text = ClassIdLookup.Lookup(-1595318617);
            // 
            // StampMenuItem
            // 
            GetStampMenuItem().Image = IconResources.st();
            GetStampMenuItem().Name = ClassIdLookup.Lookup(-1595318572);
            GetStampMenuItem().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.Right)));
            GetStampMenuItem().Size = new System.Drawing.Size(167, 22);
            GetStampMenuItem().Text = ClassIdLookup.Lookup(-1595318531);
            GetStampMenuItem().ToolTipText = ClassIdLookup.Lookup(-1595318537);
            // 
            // ClearMenuItem
            // 
            GetClearMenuItem().Image = IconResources.sr();
            GetClearMenuItem().Name = ClassIdLookup.Lookup(-1595318553);
            GetClearMenuItem().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.Left)));
            GetClearMenuItem().Size = new System.Drawing.Size(167, 22);
            GetClearMenuItem().Text = ClassIdLookup.Lookup(-1595319040);
            GetClearMenuItem().ToolTipText = ClassIdLookup.Lookup(-1595318981);
            // 
            // ResetMenuItem
            // 
            GetResetMenuItem().Image = ((System.Drawing.Image)(resources.GetObject(ClassIdLookup.Lookup(-1595319005))));
            GetResetMenuItem().Name = ClassIdLookup.Lookup(-1595318974);
            GetResetMenuItem().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.Down)));
            GetResetMenuItem().Size = new System.Drawing.Size(167, 22);
            GetResetMenuItem().Text = ClassIdLookup.Lookup(-1595318933);
            // 
            // ModeMenuItem
            // 
            GetModeMenuItem().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetColorMenuItem(),
            GetOpacityMenuItem()});
            GetModeMenuItem().Enabled = false;
            GetModeMenuItem().Name = ClassIdLookup.Lookup(-1595318938);
            GetModeMenuItem().Size = new System.Drawing.Size(192, 22);
            GetModeMenuItem().Text = ClassIdLookup.Lookup(-1595318910);
            // 
            // ColorMenuItem
            // 
            GetColorMenuItem().Image = IconResources.rr();
            GetColorMenuItem().Name = ClassIdLookup.Lookup(-1595318851);
            GetColorMenuItem().Size = new System.Drawing.Size(152, 22);
            GetColorMenuItem().Text = ClassIdLookup.Lookup(-1595318817);
            // 
            // OpacityMenuItem
            // 
            GetOpacityMenuItem().Image = IconResources.rs();
            GetOpacityMenuItem().Name = ClassIdLookup.Lookup(-1595318848);
            GetOpacityMenuItem().Size = new System.Drawing.Size(152, 22);
            GetOpacityMenuItem().Text = ClassIdLookup.Lookup(-1595318816);
            // 
            // ScaleMenuItem
            // 
            GetScaleMenuItem().Enabled = false;
            GetScaleMenuItem().Image = IconResources.ro();
            GetScaleMenuItem().Name = ClassIdLookup.Lookup(-1595319265);
            GetScaleMenuItem().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.E)));
            GetScaleMenuItem().Size = new System.Drawing.Size(192, 22);
            GetScaleMenuItem().Text = ClassIdLookup.Lookup(-1595321612);
            // 
            // ViewMenuItem
            // 
            GetViewMenuItem().Enabled = false;
            GetViewMenuItem().Image = IconResources.ri();
            GetViewMenuItem().Name = ClassIdLookup.Lookup(-1595319234);
            GetViewMenuItem().Size = new System.Drawing.Size(192, 22);
            GetViewMenuItem().Text = ClassIdLookup.Lookup(-1595336292);
            // 
            // FlipMenuItem
            // 
            GetFlipMenuItem().Enabled = false;
            GetFlipMenuItem().Image = IconResources.so();
            GetFlipMenuItem().Name = ClassIdLookup.Lookup(-1595319206);
            GetFlipMenuItem().Size = new System.Drawing.Size(192, 22);
            GetFlipMenuItem().Text = ClassIdLookup.Lookup(-1595322100);
            // 
            // AboutMenuItem
            // 
            GetAboutMenuItem().Enabled = false;
            GetAboutMenuItem().Image = IconResources.bgc();
            GetAboutMenuItem().Name = ClassIdLookup.Lookup(-1595319176);
            GetAboutMenuItem().Size = new System.Drawing.Size(192, 22);
            GetAboutMenuItem().Text = ClassIdLookup.Lookup(-1595338739);
            // 
            // HelpMenuItem
            // 
            GetHelpMenuItem().Enabled = false;
            GetHelpMenuItem().Image = IconResources.sk();
            GetHelpMenuItem().Name = ClassIdLookup.Lookup(-1595319194);
            GetHelpMenuItem().Size = new System.Drawing.Size(192, 22);
            GetHelpMenuItem().Text = ClassIdLookup.Lookup(-1595322047);
            // 
            // TopMenu2Item4
            // 
            GetTopMenu2Item4().Enabled = false;
            GetTopMenu2Item4().Image = IconResources.rp();
            GetTopMenu2Item4().Name = ClassIdLookup.Lookup(-1595319107);
            GetTopMenu2Item4().Size = new System.Drawing.Size(192, 22);
            GetTopMenu2Item4().Text = ClassIdLookup.Lookup(-1595321963);
            // 
            // LocateInGoogleMapsMenuItem1
            // 
            GetLocateInGoogleMapsMenuItem1().Enabled = false;
            GetLocateInGoogleMapsMenuItem1().Image = ((System.Drawing.Image)(resources.GetObject(ClassIdLookup.Lookup(-1595319075))));
            GetLocateInGoogleMapsMenuItem1().Name = ClassIdLookup.Lookup(-1595319058);
            GetLocateInGoogleMapsMenuItem1().Size = new System.Drawing.Size(192, 22);
            GetLocateInGoogleMapsMenuItem1().Text = ClassIdLookup.Lookup(-1595321907);
            // 
            // TopMenu3
            // 
            GetTopMenu3().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetTopMenu3Item1(),
            GetTopMenu3Item2(),
            GetTopMenu3Separator1(),
            GetTopMenu3Item3(),
            GetTopMenu3Item4(),
            GetTopMenu3Separator2(),
            GetTopMenu3Item5(),
            GetTopMenu3Separator3(),
            MenuItemOne(),
            MenuItemTwo(),
            MenuItemTwentyFive(),
            GetTopMenu3Separator4(),
            GetTopMenu3Item6()});
            GetTopMenu3().Name = ClassIdLookup.Lookup(-1595319495);
            GetTopMenu3().Size = new System.Drawing.Size(41, 20);
            GetTopMenu3().Text = ClassIdLookup.Lookup(-1595319515);
            // 
            // TopMenu3Item1
            // 
            GetTopMenu3Item1().Enabled = false;
            GetTopMenu3Item1().Name = ClassIdLookup.Lookup(-1595319471);
            GetTopMenu3Item1().ShortcutKeyDisplayString = "";
            GetTopMenu3Item1().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Alt | System.Windows.Forms.Keys.Enter)));
            GetTopMenu3Item1().Size = new System.Drawing.Size(283, 22);
            GetTopMenu3Item1().Text = "Reload for the currently selected photo";
            // 
            // TopMenu3Item2
            // 
            GetTopMenu3Item2().Enabled = false;
            GetTopMenu3Item2().Name = ClassIdLookup.Lookup(-1595319445);
            GetTopMenu3Item2().Size = new System.Drawing.Size(283, 22);
            GetTopMenu3Item2().Text = "Reload for photos in the folder";
            // 
            // TopMenu3Separator1
            // 
            GetTopMenu3Separator1().Name = ClassIdLookup.Lookup(-1595319421);
            GetTopMenu3Separator1().Size = new System.Drawing.Size(280, 6);
            // 
            // TopMenu3Item3
            // 
            GetTopMenu3Item3().Enabled = false;
            GetTopMenu3Item3().Name = ClassIdLookup.Lookup(-1595319379);
            GetTopMenu3Item3().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.Enter)));
            GetTopMenu3Item3().Size = new System.Drawing.Size(283, 22);
            GetTopMenu3Item3().Text = ClassIdLookup.Lookup(-1595321278);
            // 
            // TopMenu3Item4
            // 
            GetTopMenu3Item4().Enabled = false;
            GetTopMenu3Item4().Name = ClassIdLookup.Lookup(-1595319300);
            GetTopMenu3Item4().Size = new System.Drawing.Size(283, 22);
            GetTopMenu3Item4().Text = ClassIdLookup.Lookup(-1595321165);
            // 
            // TopMenu3Separator2
            // 
            GetTopMenu3Separator2().Name = ClassIdLookup.Lookup(-1595319799);
            GetTopMenu3Separator2().Size = new System.Drawing.Size(280, 6);
            // 
            // TopMenu3Item5
            // 
            GetTopMenu3Item5().Enabled = false;
            GetTopMenu3Item5().Image = IconResources.sc();
            GetTopMenu3Item5().Name = ClassIdLookup.Lookup(-1595319756);
            GetTopMenu3Item5().ShortcutKeyDisplayString = ClassIdLookup.Lookup(-1595319725);
            GetTopMenu3Item5().Size = new System.Drawing.Size(283, 22);
            GetTopMenu3Item5().Text = "Select Save Mode";
            // 
            // TopMenu3Separator3
            // 
            GetTopMenu3Separator3().Name = ClassIdLookup.Lookup(-1595319729);
            GetTopMenu3Separator3().Size = new System.Drawing.Size(280, 6);
            // 
            // MenuItemOne
            // 
            MenuItemOne().CheckOnClick = true;
            MenuItemOne().Name = ClassIdLookup.Lookup(-1595319702);
            MenuItemOne().Size = new System.Drawing.Size(283, 22);
            MenuItemOne().Text = ClassIdLookup.Lookup(-1595321581);
            // 
            // MenuItemTwo
            // 
            MenuItemTwo().CheckOnClick = true;
            MenuItemTwo().Name = ClassIdLookup.Lookup(-1595319677);
            MenuItemTwo().Size = new System.Drawing.Size(283, 22);
            MenuItemTwo().Text = "Keep Preset";
            // 
            // MenuItemTwentyFive
            // 
            MenuItemTwentyFive().Checked = true;
            MenuItemTwentyFive().CheckOnClick = true;
            MenuItemTwentyFive().CheckState = System.Windows.Forms.CheckState.Checked;
            MenuItemTwentyFive().Name = ClassIdLookup.Lookup(-1595319590);
            MenuItemTwentyFive().ShortcutKeys = System.Windows.Forms.Keys.F12;
            MenuItemTwentyFive().Size = new System.Drawing.Size(283, 22);
            MenuItemTwentyFive().Text = ClassIdLookup.Lookup(-1595319555);
            // 
            // TopMenu3Separator4
            // 
            GetTopMenu3Separator4().Name = ClassIdLookup.Lookup(-1595319584);
            GetTopMenu3Separator4().Size = new System.Drawing.Size(280, 6);
            // 
            // TopMenu3Item6
            // 
            GetTopMenu3Item6().Image = IconResources.sl();
            GetTopMenu3Item6().Name = ClassIdLookup.Lookup(-1595320053);
            GetTopMenu3Item6().ShortcutKeys = System.Windows.Forms.Keys.F5;
            GetTopMenu3Item6().Size = new System.Drawing.Size(283, 22);
            GetTopMenu3Item6().Text = ClassIdLookup.Lookup(-1595320643);
            // 
            // TopMenu4
            // 
            GetTopMenu4().Name = ClassIdLookup.Lookup(-1595320022);
            GetTopMenu4().Size = new System.Drawing.Size(66, 20);
            GetTopMenu4().Text = ClassIdLookup.Lookup(-1595319990);
            // 
            // OpenMenuItem
            // 
            GetOpenMenuItem().Name = ClassIdLookup.Lookup(-1595319942);
            GetOpenMenuItem().Size = new System.Drawing.Size(56, 20);
            GetOpenMenuItem().Text = ClassIdLookup.Lookup(-1595319911);
            // 
            // FileMenu
            // 
            GetFileMenu().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            MenuItemTwentyEight(),
            MenuItemTwentyNine(),
            MenuItemThirty(),
            SeparatorSix(),
            GetSaveMenuItem(),
            GetSaveAsMenuItem(),
            GetFileSeparator(),
            MenuItemTwentySeven(),
            SeparatorFive(),
            GetFileMenuItem1()});
            GetFileMenu().Name = ClassIdLookup.Lookup(-1595319928);
            GetFileMenu().Size = new System.Drawing.Size(40, 20);
            GetFileMenu().Text = ClassIdLookup.Lookup(-1595319884);
            // 
            // MenuItemTwentyEight
            // 
            MenuItemTwentyEight().Name = ClassIdLookup.Lookup(-1595319904);
            MenuItemTwentyEight().ShortcutKeys = System.Windows.Forms.Keys.F1;
            MenuItemTwentyEight().Size = new System.Drawing.Size(191, 22);
            MenuItemTwentyEight().Text = ClassIdLookup.Lookup(-1595319868);
            // 
            // MenuItemTwentyNine
            // 
            MenuItemTwentyNine().Name = ClassIdLookup.Lookup(-1595319831);
            MenuItemTwentyNine().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Shift | System.Windows.Forms.Keys.F1)));
            MenuItemTwentyNine().Size = new System.Drawing.Size(191, 22);
            MenuItemTwentyNine().Text = ClassIdLookup.Lookup(-1595320309);
            // 
            // MenuItemThirty
            // 
            MenuItemThirty().Name = ClassIdLookup.Lookup(-1595320258);
            MenuItemThirty().ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.F1)));
            MenuItemThirty().Size = new System.Drawing.Size(191, 22);
            MenuItemThirty().Text = ClassIdLookup.Lookup(-1595320225);
            // 
            // SeparatorSix
            // 
            SeparatorSix().Name = ClassIdLookup.Lookup(-1595320256);
            SeparatorSix().Size = new System.Drawing.Size(188, 6);
            // 
            // SaveMenuItem
            // 
            GetSaveMenuItem().Name = ClassIdLookup.Lookup(-1595320213);
            GetSaveMenuItem().Size = new System.Drawing.Size(191, 22);
            GetSaveMenuItem().Text = ClassIdLookup.Lookup(-1595320190);
            // 
            // SaveAsMenuItem
            // 
            GetSaveAsMenuItem().Name = ClassIdLookup.Lookup(-1595320149);
            GetSaveAsMenuItem().Size = new System.Drawing.Size(191, 22);
            GetSaveAsMenuItem().Text = ClassIdLookup.Lookup(-1595320128);
            // 
            // FileSeparator
            // 
            GetFileSeparator().Name = ClassIdLookup.Lookup(-1595320074);
            GetFileSeparator().Size = new System.Drawing.Size(188, 6);
            // 
            // MenuItemTwentySeven
            // 
            MenuItemTwentySeven().Name = ClassIdLookup.Lookup(-1595324655);
            MenuItemTwentySeven().Size = new System.Drawing.Size(191, 22);
            MenuItemTwentySeven().Text = ClassIdLookup.Lookup(-1595324619);
            // 
            // SeparatorFive
            // 
            SeparatorFive().Name = ClassIdLookup.Lookup(-1595324584);
            SeparatorFive().Size = new System.Drawing.Size(188, 6);
            // 
            // FileMenuItem1
            // 
            GetFileMenuItem1().Name = ClassIdLookup.Lookup(-1595324605);
            GetFileMenuItem1().Size = new System.Drawing.Size(191, 22);
            GetFileMenuItem1().Text = ClassIdLookup.Lookup(-1595324516);
            // 
            // StatusBar
            // 
            GetStatusBar().Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            GetStatusProgressBar(),
            GetStatusCountLabel(),
            GetStatusTextLabel()});
            GetStatusBar().Location = new System.Drawing.Point(0, 439);
            GetStatusBar().Name = "StatusStrip1";
            GetStatusBar().Size = new System.Drawing.Size(665, 22);
            GetStatusBar().TabIndex = 14;
            GetStatusBar().Text = "StatusStrip1";
            // 
            // StatusProgressBar
            // 
            GetStatusProgressBar().AutoSize = false;
            GetStatusProgressBar().Name = "pbrProgress";
            GetStatusProgressBar().Size = new System.Drawing.Size(100, 16);
            // 
            // StatusCountLabel
            // 
            GetStatusCountLabel().Name = "lblCurrentPreset";
            GetStatusCountLabel().Size = new System.Drawing.Size(448, 17);
            GetStatusCountLabel().Spring = true;
            GetStatusCountLabel().TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // StatusTextLabel
            // 
            GetStatusTextLabel().AutoSize = false;
            GetStatusTextLabel().BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left;
            GetStatusTextLabel().BorderStyle = System.Windows.Forms.Border3DStyle.Etched;
            GetStatusTextLabel().Name = "lblMain";
            GetStatusTextLabel().Size = new System.Drawing.Size(100, 17);
            // 
            // PrintDialog
            // 
            GetPrintDialog().Document = GetPrintDocument();
            GetPrintDialog().UseEXDialog = true;
            // 
            // PrintDocument
            // 
            GetPrintDocument().DocumentName = ClassIdLookup.Lookup(-1595324465);
            // 
            // PrintPreviewDialog
            // 
            GetPrintPreviewDialog().AutoScrollMargin = new System.Drawing.Size(0, 0);
            GetPrintPreviewDialog().AutoScrollMinSize = new System.Drawing.Size(0, 0);
            GetPrintPreviewDialog().ClientSize = new System.Drawing.Size(400, 300);
            GetPrintPreviewDialog().Document = GetPrintDocument();
            GetPrintPreviewDialog().Enabled = true;
            GetPrintPreviewDialog().Icon = ((System.Drawing.Icon)(resources.GetObject("PrintPreviewDialog1.Icon")));
            GetPrintPreviewDialog().Name = "PrintPreviewDialog1";
            GetPrintPreviewDialog().ShowIcon = false;
            GetPrintPreviewDialog().Visible = false;
            // 
            // ContextMenuOne
            // 
            ContextMenuOne().Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            MenuItemFive(),
            MenuItemThree(),
            MenuItemFour(),
            SeparatorTwo(),
            MenuItemSix(),
            MenuItemTen(),
            MenuItemThirteen(),
            MenuItemFourteen(),
            MenuItemFifteen(),
            MenuItemSixteen(),
            MenuItemSeventeen(),
            MenuItemEighteen(),
            GetLocateInGoogleMapsMenuItem()});
            ContextMenuOne().Name = "ContextMenuStrip2";
            ContextMenuOne().Size = new System.Drawing.Size(193, 296);
            // 
            // MenuItemFive
            // 
            MenuItemFive().Image = IconResources.rh();
            MenuItemFive().Name = "CopyImageToolStripMenuItem";
            MenuItemFive().Size = new System.Drawing.Size(192, 22);
            MenuItemFive().Text = "Copy Preset";
            // 
            // MenuItemThree
            // 
            MenuItemThree().Name = "PasteImageToolStripMenuItem";
            MenuItemThree().Size = new System.Drawing.Size(192, 22);
            MenuItemThree().Text = "Paste Image";
            // 
            // MenuItemFour
            // 
            MenuItemFour().Image = IconResources.rj();
            MenuItemFour().Name = "SaveImageToolStripMenuItem";
            MenuItemFour().Size = new System.Drawing.Size(192, 22);
            MenuItemFour().Text = "Save Image...";
            // 
            // SeparatorTwo
            // 
            SeparatorTwo().Name = "ToolStripMenuItem1";
            SeparatorTwo().Size = new System.Drawing.Size(189, 6);
            // 
            // MenuItemSix
            // 
            MenuItemSix().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            MenuItemSeven(),
            MenuItemEight(),
            MenuItemNine()});
            MenuItemSix().Name = ClassIdLookup.Lookup(-1595324766);
            MenuItemSix().Size = new System.Drawing.Size(192, 22);
            MenuItemSix().Text = ClassIdLookup.Lookup(-1595318617);
            // 
            // MenuItemSeven
            // 
            MenuItemSeven().Image = IconResources.st();
            MenuItemSeven().Name = ClassIdLookup.Lookup(-1595324735);
            MenuItemSeven().Size = new System.Drawing.Size(108, 22);
            MenuItemSeven().Text = ClassIdLookup.Lookup(-1595318531);
            // 
            // MenuItemEight
            // 
            MenuItemEight().Image = IconResources.sr();
            MenuItemEight().Name = ClassIdLookup.Lookup(-1595324703);
            MenuItemEight().Size = new System.Drawing.Size(108, 22);
            MenuItemEight().Text = ClassIdLookup.Lookup(-1595319040);
            // 
            // MenuItemNine
            // 
            MenuItemNine().Image = ((System.Drawing.Image)(resources.GetObject(ClassIdLookup.Lookup(-1595325182))));
            MenuItemNine().Name = ClassIdLookup.Lookup(-1595325095);
            MenuItemNine().Size = new System.Drawing.Size(108, 22);
            MenuItemNine().Text = ClassIdLookup.Lookup(-1595318933);
            // 
            // MenuItemTen
            // 
            MenuItemTen().DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            MenuItemEleven(),
            MenuItemTwelve()});
            MenuItemTen().Name = ClassIdLookup.Lookup(-1595325062);
            MenuItemTen().Size = new System.Drawing.Size(192, 22);
            MenuItemTen().Text = ClassIdLookup.Lookup(-1595318910);
            // 
            // MenuItemEleven
            // 
            MenuItemEleven().Image = IconResources.rr();
            MenuItemEleven().Name = ClassIdLookup.Lookup(-1595325081);
            MenuItemEleven().Size = new System.Drawing.Size(133, 22);
            MenuItemEleven().Text = ClassIdLookup.Lookup(-1595318817);
            // 
            // MenuItemTwelve
            // 
            MenuItemTwelve().Image = IconResources.rs();
            MenuItemTwelve().Name = ClassIdLookup.Lookup(-1595325052);
            MenuItemTwelve().Size = new System.Drawing.Size(133, 22);
            MenuItemTwelve().Text = ClassIdLookup.Lookup(-1595318816);
            // 
            // MenuItemThirteen
            // 
            MenuItemThirteen().Image = IconResources.ro();
            MenuItemThirteen().Name = ClassIdLookup.Lookup(-1595325023);
            MenuItemThirteen().Size = new System.Drawing.Size(192, 22);
            MenuItemThirteen().Text = ClassIdLookup.Lookup(-1595321612);
            // 
            // MenuItemFourteen
            // 
            MenuItemFourteen().Image = IconResources.ri();
            MenuItemFourteen().Name = ClassIdLookup.Lookup(-1595324991);
            MenuItemFourteen().Size = new System.Drawing.Size(192, 22);
            MenuItemFourteen().Text = ClassIdLookup.Lookup(-1595336292);
            // 
            // MenuItemFifteen
            // 
            MenuItemFifteen().Image = IconResources.so();
            MenuItemFifteen().Name = ClassIdLookup.Lookup(-1595324946);
            MenuItemFifteen().Size = new System.Drawing.Size(192, 22);
            MenuItemFifteen().Text = ClassIdLookup.Lookup(-1595322100);
            // 
            // MenuItemSixteen
            // 
            MenuItemSixteen().Image = IconResources.bgc();
            MenuItemSixteen().Name = ClassIdLookup.Lookup(-1595325427);
            MenuItemSixteen().Size = new System.Drawing.Size(192, 22);
            MenuItemSixteen().Text = ClassIdLookup.Lookup(-1595338739);
            // 
            // MenuItemSeventeen
            // 
            MenuItemSeventeen().Image = IconResources.sk();
            MenuItemSeventeen().Name = ClassIdLookup.Lookup(-1595325396);
            MenuItemSeventeen().Size = new System.Drawing.Size(192, 22);
            MenuItemSeventeen().Text = ClassIdLookup.Lookup(-1595322047);
            // 
            // MenuItemEighteen
            // 
            MenuItemEighteen().Image = IconResources.rp();
            MenuItemEighteen().Name = ClassIdLookup.Lookup(-1595325363);
            MenuItemEighteen().Size = new System.Drawing.Size(192, 22);
            MenuItemEighteen().Text = ClassIdLookup.Lookup(-1595321963);
            // 
            // LocateInGoogleMapsMenuItem
            // 
            GetLocateInGoogleMapsMenuItem().Image = ((System.Drawing.Image)(resources.GetObject(ClassIdLookup.Lookup(-1595325334))));
            GetLocateInGoogleMapsMenuItem().Name = ClassIdLookup.Lookup(-1595325254);
            GetLocateInGoogleMapsMenuItem().Size = new System.Drawing.Size(192, 22);
            GetLocateInGoogleMapsMenuItem().Text = ClassIdLookup.Lookup(-1595321907);
            // 
            // ContextMenuTwo
            // 
            GetContextMenuTwo().Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            MenuItemTwenty(),
            MenuItemTwentyOne(),
            SeparatorThree(),
            MenuItemNineteen(),
            MenuItemTwentyFour(),
            MenuItemTwentyThree(),
            SeparatorFour(),
            MenuItemTwentyTwo()});
            GetContextMenuTwo().Name = "ContextMenuStrip3";
            GetContextMenuTwo().ShowImageMargin = false;
            GetContextMenuTwo().Size = new System.Drawing.Size(115, 148);
            // 
            // MenuItemTwenty
            // 
            MenuItemTwenty().Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
            MenuItemTwenty().Name = "HideInformationToolStripMenuItem";
            MenuItemTwenty().Size = new System.Drawing.Size(114, 22);
            MenuItemTwenty().Text = "Hide Information";
            // 
            // MenuItemTwentyOne
            // 
            MenuItemTwentyOne().Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
            MenuItemTwentyOne().Name = "ShowInformationToolStripMenuItem";
            MenuItemTwentyOne().Size = new System.Drawing.Size(114, 22);
            MenuItemTwentyOne().Text = "Show Details";
            // 
            // SeparatorThree
            // 
            SeparatorThree().Name = "ToolStripMenuItem4";
            SeparatorThree().Size = new System.Drawing.Size(111, 6);
            // 
            // MenuItemNineteen
            // 
            MenuItemNineteen().Name = ClassIdLookup.Lookup(-1595325628);
            MenuItemNineteen().Size = new System.Drawing.Size(114, 22);
            MenuItemNineteen().Text = ClassIdLookup.Lookup(-1595325597);
            // 
            // MenuItemTwentyFour
            // 
            MenuItemTwentyFour().Name = ClassIdLookup.Lookup(-1595325551);
            MenuItemTwentyFour().Size = new System.Drawing.Size(114, 22);
            MenuItemTwentyFour().Text = "Save Image...";
            // 
            // MenuItemTwentyThree
            // 
            MenuItemTwentyThree().Name = ClassIdLookup.Lookup(-1595325520);
            MenuItemTwentyThree().Size = new System.Drawing.Size(114, 22);
            MenuItemTwentyThree().Text = "Paste Image";
            // 
            // SeparatorFour
            // 
            SeparatorFour().Name = ClassIdLookup.Lookup(-1595325473);
            SeparatorFour().Size = new System.Drawing.Size(111, 6);
            // 
            // MenuItemTwentyTwo
            // 
            MenuItemTwentyTwo().Name = ClassIdLookup.Lookup(-1595325446);
            MenuItemTwentyTwo().Size = new System.Drawing.Size(114, 22);
            MenuItemTwentyTwo().Text = ClassIdLookup.Lookup(-1595325925);
            // 
            // PhotoStamper
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(665, 461);
            this.Controls.Add(GetToolStripContainer());
            this.Controls.Add(GetStatusBar());
            this.Controls.Add(GetMainMenuStrip());
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.KeyPreview = true;
            this.Location = new System.Drawing.Point(50, 50);
            this.MainMenuStrip = GetMainMenuStrip();
            this.Name = "PhotoStamper";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "Photo Stamper";
            GetToolStripContainer().ContentPanel.ResumeLayout(false);
            GetToolStripContainer().TopToolStripPanel.ResumeLayout(false);
            GetToolStripContainer().TopToolStripPanel.PerformLayout();
            GetToolStripContainer().ResumeLayout(false);
            GetToolStripContainer().PerformLayout();
            GetImageContextMenu().ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)PreviewBox()).EndInit();
            SplitPanels().Panel1.ResumeLayout(false);
            SplitPanels().Panel2.ResumeLayout(false);
            SplitPanels().ResumeLayout(false);
            GetOptionsPanel().ResumeLayout(false);
            GetOptionsPanel().PerformLayout();
            GetMainToolStrip().ResumeLayout(false);
            GetMainToolStrip().PerformLayout();
            GetMainMenuStrip().ResumeLayout(false);
            GetMainMenuStrip().PerformLayout();
            GetStatusBar().ResumeLayout(false);
            GetStatusBar().PerformLayout();
            ContextMenuOne().ResumeLayout(false);
            GetContextMenuTwo().ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion
    }
}
