/*
 * Holds the form's menu, toolbar, status-bar, printing and photo-list control references, each
 * read through a Get method and replaced through a Set method. Set methods that wire events follow
 * one sequence: detach the form's handlers from the control being replaced, store the new value,
 * then attach the same handlers to it. Plain Set methods only store the reference. Each Set method
 * is marked Synchronized, so calls on one form instance run one at a time. The event handlers and
 * the field declarations belong to other parts of this partial class.
 */
using System;
using System.Diagnostics;
using System.Drawing.Printing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace PhotoStamper
{
    public partial class PhotoStamper : Form
    {

        /// <summary>
        /// Only stores the separator and wires no events. Because the method is instance-level and
        /// Synchronized, it takes the lock on this form object, so it waits on any other setter
        /// running on the same form. Passing null just clears the field.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetMenuSeparator(ToolStripSeparator value)
        {
            _menuSeparator = value;
        }

        /// <summary>
        /// The getters take no lock and return the field as it stands. The result is null until the
        /// matching setter has run with a non-null value, or after it has been called with null.
        /// </summary>
        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetOpenMenuItem()
        {
            return _openMenuItem;
        }

        /// <summary>
        /// The order is detach, assign, attach. If the assignment ran first, the removal would act
        /// on the new item and the old item would keep calling OpenMenuItem_Click. Null is accepted
        /// on either side: a null old value skips the detach, and a null new value leaves nothing
        /// attached.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetOpenMenuItem(ToolStripMenuItem value)
        {
            if (_openMenuItem != null)
            {
                // A new delegate built over the same method on the same instance compares equal to
                // the one added earlier, so this removal finds it. Removing a delegate that was
                // never added does nothing.
                _openMenuItem.Click -= new System.EventHandler(OpenMenuItem_Click);
            }
            _openMenuItem = value;
            if (_openMenuItem != null)
            {
                // Setting the same item twice leaves exactly one subscription. The first call
                // attaches once. The second call detaches from that same item and then attaches
                // again, so the count stays at one and one click runs the handler once.
                _openMenuItem.Click += new System.EventHandler(OpenMenuItem_Click);
            }
        }

        /// <summary>
        /// Returns the stored top-level menu item, or null if none has been set.
        /// </summary>
        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetFileMenu()
        {
            return _fileMenu;
        }

        /// <summary>
        /// No handler is wired here, so replacing this item does not attach or detach any event.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetFileMenu(ToolStripMenuItem value)
        {
            _fileMenu = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetSaveMenuItem()
        {
            return _saveMenuItem;
        }

        /// <summary>
        /// Follows the same detach, assign, attach sequence with SaveMenuItem_Click. This handler
        /// is separate from the one Save As uses, so the two items can act differently.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetSaveMenuItem(ToolStripMenuItem value)
        {
            if (_saveMenuItem != null)
            {
                // Detaches from the outgoing item before the field is overwritten, so that item
                // can no longer trigger a save.
                _saveMenuItem.Click -= new System.EventHandler(SaveMenuItem_Click);
            }
            _saveMenuItem = value;
            if (_saveMenuItem != null)
            {
                _saveMenuItem.Click += new System.EventHandler(SaveMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetSaveAsMenuItem()
        {
            return _saveAsMenuItem;
        }

        /// <summary>
        /// Moves SaveAsMenuItem_Click from the old item to the new one. With a null value the
        /// handler ends up attached to no item.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetSaveAsMenuItem(ToolStripMenuItem value)
        {
            if (_saveAsMenuItem != null)
            {
                _saveAsMenuItem.Click -= new System.EventHandler(SaveAsMenuItem_Click);
            }
            _saveAsMenuItem = value;
            if (_saveAsMenuItem != null)
            {
                _saveAsMenuItem.Click += new System.EventHandler(SaveAsMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripSeparator GetFileSeparator()
        {
            return _fileSeparator;
        }

        /// <summary>
        /// Plain store with no events attached or detached.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetFileSeparator(ToolStripSeparator value)
        {
            _fileSeparator = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetPrintMenuItem()
        {
            return _printMenuItem;
        }

        /// <summary>
        /// Only wires the menu item's Click event. The print document's own events are wired
        /// separately by SetPrintDocument, so replacing one does not affect the other.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetPrintMenuItem(ToolStripMenuItem value)
        {
            if (_printMenuItem != null)
            {
                _printMenuItem.Click -= new System.EventHandler(PrintMenuItem_Click);
            }
            _printMenuItem = value;
            if (_printMenuItem != null)
            {
                _printMenuItem.Click += new System.EventHandler(PrintMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetToolsMenu()
        {
            return _toolsMenu;
        }

        /// <summary>
        /// Plain store. Swapping this item changes no handler wiring.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetToolsMenu(ToolStripMenuItem value)
        {
            _toolsMenu = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetStampMenuItem()
        {
            return _stampMenuItem;
        }

        /// <summary>
        /// Moves StampMenuItem_Click to the new item using the same sequence as the other menu-item
        /// setters.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetStampMenuItem(ToolStripMenuItem value)
        {
            if (_stampMenuItem != null)
            {
                _stampMenuItem.Click -= new System.EventHandler(StampMenuItem_Click);
            }
            _stampMenuItem = value;
            if (_stampMenuItem != null)
            {
                _stampMenuItem.Click += new System.EventHandler(StampMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetClearMenuItem()
        {
            return _clearMenuItem;
        }

        /// <summary>
        /// Detaches ClearMenuItem_Click from the previous item and attaches it to the new one. Null
        /// clears the wiring.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetClearMenuItem(ToolStripMenuItem value)
        {
            if (_clearMenuItem != null)
            {
                _clearMenuItem.Click -= new System.EventHandler(ClearMenuItem_Click);
            }
            _clearMenuItem = value;
            if (_clearMenuItem != null)
            {
                _clearMenuItem.Click += new System.EventHandler(ClearMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetResetMenuItem()
        {
            return _resetMenuItem;
        }

        /// <summary>
        /// Same sequence with ResetMenuItem_Click. Calling it again with the current item still
        /// leaves a single subscription.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetResetMenuItem(ToolStripMenuItem value)
        {
            if (_resetMenuItem != null)
            {
                _resetMenuItem.Click -= new System.EventHandler(ResetMenuItem_Click);
            }
            _resetMenuItem = value;
            if (_resetMenuItem != null)
            {
                _resetMenuItem.Click += new System.EventHandler(ResetMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual StatusStrip GetStatusBar()
        {
            return _statusBar;
        }

        /// <summary>
        /// Stores the strip only. The status labels and progress bar live in their own fields, so
        /// replacing the strip does not replace them.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetStatusBar(StatusStrip value)
        {
            _statusBar = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripStatusLabel GetStatusTextLabel()
        {
            return _statusTextLabel;
        }

        /// <summary>
        /// Plain store for the status text label. No events are involved.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetStatusTextLabel(ToolStripStatusLabel value)
        {
            _statusTextLabel = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripProgressBar GetStatusProgressBar()
        {
            return _statusProgressBar;
        }

        /// <summary>
        /// Plain store for the progress bar. The value is read back through GetStatusProgressBar.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetStatusProgressBar(ToolStripProgressBar value)
        {
            _statusProgressBar = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripStatusLabel GetStatusCountLabel()
        {
            return _statusCountLabel;
        }

        /// <summary>
        /// Plain store for the second status label, which is kept separately from the text label.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetStatusCountLabel(ToolStripStatusLabel value)
        {
            _statusCountLabel = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripButton GetToolbarOpenButton()
        {
            return _toolbarOpenButton;
        }

        /// <summary>
        /// The toolbar button gets its own handler, ToolbarOpenButton_Click, rather than
        /// OpenMenuItem_Click. Each of the two controls is wired independently, and replacing one
        /// leaves the other untouched.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetToolbarOpenButton(ToolStripButton value)
        {
            if (_toolbarOpenButton != null)
            {
                _toolbarOpenButton.Click -= new System.EventHandler(ToolbarOpenButton_Click);
            }
            _toolbarOpenButton = value;
            if (_toolbarOpenButton != null)
            {
                _toolbarOpenButton.Click += new System.EventHandler(ToolbarOpenButton_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetViewMenuItem()
        {
            return _viewMenuItem;
        }

        /// <summary>
        /// Moves ViewMenuItem_Click from the old item to the new one.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetViewMenuItem(ToolStripMenuItem value)
        {
            if (_viewMenuItem != null)
            {
                _viewMenuItem.Click -= new System.EventHandler(ViewMenuItem_Click);
            }
            _viewMenuItem = value;
            if (_viewMenuItem != null)
            {
                _viewMenuItem.Click += new System.EventHandler(ViewMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetZoomMenuItem()
        {
            return _zoomMenuItem;
        }

        /// <summary>
        /// Same sequence with ZoomMenuItem_Click. A null value leaves zoom unwired.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetZoomMenuItem(ToolStripMenuItem value)
        {
            if (_zoomMenuItem != null)
            {
                _zoomMenuItem.Click -= new System.EventHandler(ZoomMenuItem_Click);
            }
            _zoomMenuItem = value;
            if (_zoomMenuItem != null)
            {
                _zoomMenuItem.Click += new System.EventHandler(ZoomMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripSeparator GetViewSeparator()
        {
            return _viewSeparator;
        }

        /// <summary>
        /// Plain store for the separator.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetViewSeparator(ToolStripSeparator value)
        {
            _viewSeparator = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ContextMenuStrip GetImageContextMenu()
        {
            return _imageContextMenu;
        }

        /// <summary>
        /// Stores the context menu only. None of its events are attached here, so replacing it
        /// needs no cleanup in this method.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetImageContextMenu(ContextMenuStrip value)
        {
            _imageContextMenu = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetRotateMenuItem()
        {
            return _rotateMenuItem;
        }

        /// <summary>
        /// Wires RotateMenuItem_Click. The toolbar rotate control is wired by SetRotateButton to a
        /// different handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetRotateMenuItem(ToolStripMenuItem value)
        {
            if (_rotateMenuItem != null)
            {
                _rotateMenuItem.Click -= new System.EventHandler(RotateMenuItem_Click);
            }
            _rotateMenuItem = value;
            if (_rotateMenuItem != null)
            {
                _rotateMenuItem.Click += new System.EventHandler(RotateMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripButton GetRotateButton()
        {
            return _rotateButton;
        }

        /// <summary>
        /// Uses RotateButton_Click, which is separate from the menu item's handler, so each control
        /// has to be set on its own.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetRotateButton(ToolStripButton value)
        {
            if (_rotateButton != null)
            {
                _rotateButton.Click -= new System.EventHandler(RotateButton_Click);
            }
            _rotateButton = value;
            if (_rotateButton != null)
            {
                _rotateButton.Click += new System.EventHandler(RotateButton_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetFlipMenuItem()
        {
            return _flipMenuItem;
        }

        /// <summary>
        /// Moves FlipMenuItem_Click to the new item, detaching it from the previous one first.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetFlipMenuItem(ToolStripMenuItem value)
        {
            if (_flipMenuItem != null)
            {
                _flipMenuItem.Click -= new System.EventHandler(FlipMenuItem_Click);
            }
            _flipMenuItem = value;
            if (_flipMenuItem != null)
            {
                _flipMenuItem.Click += new System.EventHandler(FlipMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripButton GetFlipButton()
        {
            return _flipButton;
        }

        /// <summary>
        /// Wires FlipButton_Click to the toolbar button, independently of the flip menu item.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetFlipButton(ToolStripButton value)
        {
            if (_flipButton != null)
            {
                _flipButton.Click -= new System.EventHandler(FlipButton_Click);
            }
            _flipButton = value;
            if (_flipButton != null)
            {
                _flipButton.Click += new System.EventHandler(FlipButton_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetTextMenuItem()
        {
            return _textMenuItem;
        }

        /// <summary>
        /// Same sequence with TextMenuItem_Click.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetTextMenuItem(ToolStripMenuItem value)
        {
            if (_textMenuItem != null)
            {
                _textMenuItem.Click -= new System.EventHandler(TextMenuItem_Click);
            }
            _textMenuItem = value;
            if (_textMenuItem != null)
            {
                _textMenuItem.Click += new System.EventHandler(TextMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripSeparator GetTextSeparator()
        {
            return _textSeparator;
        }

        /// <summary>
        /// Plain store for a separator. No events are wired.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetTextSeparator(ToolStripSeparator value)
        {
            _textSeparator = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripSeparator GetToolSeparator()
        {
            return _toolSeparator;
        }

        /// <summary>
        /// Plain store for a separator. No events are wired.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetToolSeparator(ToolStripSeparator value)
        {
            _toolSeparator = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetWatermarkMenuItem()
        {
            return _watermarkMenuItem;
        }

        /// <summary>
        /// Moves WatermarkMenuItem_Click from the old item to the new one. Null leaves it detached.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetWatermarkMenuItem(ToolStripMenuItem value)
        {
            if (_watermarkMenuItem != null)
            {
                _watermarkMenuItem.Click -= new System.EventHandler(WatermarkMenuItem_Click);
            }
            _watermarkMenuItem = value;
            if (_watermarkMenuItem != null)
            {
                _watermarkMenuItem.Click += new System.EventHandler(WatermarkMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual PrintDialog GetPrintDialog()
        {
            return _printDialog;
        }

        /// <summary>
        /// Stores the dialog only. Any link to the print document is made outside this setter.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetPrintDialog(PrintDialog value)
        {
            _printDialog = value;
        }

        [DebuggerNonUserCode()]
        internal virtual PrintDocument GetPrintDocument()
        {
            return _printDocument;
        }

        /// <summary>
        /// Two events move together. Both are detached from the old document before the swap and
        /// both are attached to the new one, so no old document keeps calling back into this form.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetPrintDocument(PrintDocument value)
        {
            if (_printDocument != null)
            {
                // Removes both PrintPage and BeginPrint from the outgoing document. Leaving either
                // attached would keep that document's printing routed to this form's handlers.
                _printDocument.PrintPage -= new PrintPageEventHandler(PrintDocument_PrintPage);
                _printDocument.BeginPrint -= new PrintEventHandler(PrintDocument_BeginPrint);
            }
            _printDocument = value;
            if (_printDocument != null)
            {
                // BeginPrint is raised before the first PrintPage in a print job. Attaching both
                // here means each job on the new document reaches both handlers.
                _printDocument.PrintPage += new PrintPageEventHandler(PrintDocument_PrintPage);
                _printDocument.BeginPrint += new PrintEventHandler(PrintDocument_BeginPrint);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual PrintPreviewDialog GetPrintPreviewDialog()
        {
            return _printPreviewDialog;
        }

        /// <summary>
        /// Plain store. The preview dialog's document is not assigned here.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetPrintPreviewDialog(PrintPreviewDialog value)
        {
            _printPreviewDialog = value;
        }

        [DebuggerNonUserCode()]
        internal virtual PhotoListView GetPhotoList()
        {
            return _photoList;
        }

        /// <summary>
        /// Wires seven standard ListView events plus two more links made through calls on the list
        /// itself. Every link is removed from the old list before the field changes and added to
        /// the new list afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetPhotoList(PhotoListView value)
        {
            if (_photoList != null)
            {
                // These seven removals mirror the seven additions below one for one. Adding a
                // standard event subscription without a matching removal would leave the old list
                // calling this form.
                _photoList.AfterLabelEdit -= new LabelEditEventHandler(PhotoList_AfterLabelEdit);
                _photoList.BeforeLabelEdit -= new LabelEditEventHandler(PhotoList_BeforeLabelEdit);
                _photoList.ItemSelectionChanged -= new ListViewItemSelectionChangedEventHandler(PhotoList_ItemSelectionChanged);
                _photoList.MouseClick -= new MouseEventHandler(PhotoList_MouseClick);
                _photoList.DoubleClick -= new EventHandler(PhotoList_DoubleClick);
                _photoList.MouseMove -= new MouseEventHandler(PhotoList_MouseMove);
                _photoList.MouseLeave -= new EventHandler(PhotoList_MouseLeave);
                // For the outgoing list, the two list-specific links go through DataChanged2 and
                // DragStarted2, each given a new delegate over the same form method as the attach
                // path.
                _photoList.DataChanged2(new PhotoListView.ListDataHandler(this.PhotoList_DataChanged));
                _photoList.DragStarted2(new PhotoListView.DragStartedHandler(PhotoList_DragStarted));
            }
            _photoList = value;
            if (_photoList != null)
            {
                // Attaches the same seven standard handlers that were removed from the previous
                // list.
                _photoList.AfterLabelEdit += new LabelEditEventHandler(PhotoList_AfterLabelEdit);
                _photoList.BeforeLabelEdit += new LabelEditEventHandler(PhotoList_BeforeLabelEdit);
                _photoList.ItemSelectionChanged += new ListViewItemSelectionChangedEventHandler(PhotoList_ItemSelectionChanged);
                _photoList.MouseClick += new MouseEventHandler(PhotoList_MouseClick);
                _photoList.DoubleClick += new EventHandler(PhotoList_DoubleClick);
                _photoList.MouseMove += new MouseEventHandler(PhotoList_MouseMove);
                _photoList.MouseLeave += new EventHandler(PhotoList_MouseLeave);
                // The incoming list gets DataChanged and DragStarted, each with a delegate over
                // PhotoList_DataChanged or PhotoList_DragStarted.
                _photoList.DataChanged(new PhotoListView.ListDataHandler(this.PhotoList_DataChanged));
                _photoList.DragStarted(new PhotoListView.DragStartedHandler(PhotoList_DragStarted));
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetAboutMenuItem()
        {
            return _aboutMenuItem;
        }

        /// <summary>
        /// Moves AboutMenuItem_Click to the new item.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetAboutMenuItem(ToolStripMenuItem value)
        {
            if (_aboutMenuItem != null)
            {
                _aboutMenuItem.Click -= new System.EventHandler(AboutMenuItem_Click);
            }
            _aboutMenuItem = value;
            if (_aboutMenuItem != null)
            {
                _aboutMenuItem.Click += new System.EventHandler(AboutMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetHelpMenuItem()
        {
            return _helpMenuItem;
        }

        /// <summary>
        /// Same sequence with HelpMenuItem_Click. A null value removes help from any item.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetHelpMenuItem(ToolStripMenuItem value)
        {
            if (_helpMenuItem != null)
            {
                _helpMenuItem.Click -= new System.EventHandler(HelpMenuItem_Click);
            }
            _helpMenuItem = value;
            if (_helpMenuItem != null)
            {
                _helpMenuItem.Click += new System.EventHandler(HelpMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripButton GetUndoButton()
        {
            return _undoButton;
        }

        /// <summary>
        /// Wires UndoButton_Click to the new button after detaching it from the old one.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetUndoButton(ToolStripButton value)
        {
            if (_undoButton != null)
            {
                _undoButton.Click -= new System.EventHandler(UndoButton_Click);
            }
            _undoButton = value;
            if (_undoButton != null)
            {
                _undoButton.Click += new System.EventHandler(UndoButton_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripButton GetRedoButton()
        {
            return _redoButton;
        }

        /// <summary>
        /// Wires RedoButton_Click. It is independent of the undo button, so each must be set
        /// separately.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetRedoButton(ToolStripButton value)
        {
            if (_redoButton != null)
            {
                _redoButton.Click -= new System.EventHandler(RedoButton_Click);
            }
            _redoButton = value;
            if (_redoButton != null)
            {
                _redoButton.Click += new System.EventHandler(RedoButton_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetModeMenuItem()
        {
            return _modeMenuItem;
        }

        /// <summary>
        /// Stores the item with no handler, unlike most neighbouring menu items.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetModeMenuItem(ToolStripMenuItem value)
        {
            _modeMenuItem = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetColorMenuItem()
        {
            return _colorMenuItem;
        }

        /// <summary>
        /// Moves ColorMenuItem_Click from the old item to the new one.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetColorMenuItem(ToolStripMenuItem value)
        {
            if (_colorMenuItem != null)
            {
                _colorMenuItem.Click -= new System.EventHandler(ColorMenuItem_Click);
            }
            _colorMenuItem = value;
            if (_colorMenuItem != null)
            {
                _colorMenuItem.Click += new System.EventHandler(ColorMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetOpacityMenuItem()
        {
            return _opacityMenuItem;
        }

        /// <summary>
        /// Same sequence with OpacityMenuItem_Click.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetOpacityMenuItem(ToolStripMenuItem value)
        {
            if (_opacityMenuItem != null)
            {
                _opacityMenuItem.Click -= new System.EventHandler(OpacityMenuItem_Click);
            }
            _opacityMenuItem = value;
            if (_opacityMenuItem != null)
            {
                _opacityMenuItem.Click += new System.EventHandler(OpacityMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetEffectMenuItem()
        {
            return _effectMenuItem;
        }

        /// <summary>
        /// Same sequence with EffectMenuItem_Click. Null leaves it unwired.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetEffectMenuItem(ToolStripMenuItem value)
        {
            if (_effectMenuItem != null)
            {
                _effectMenuItem.Click -= new System.EventHandler(EffectMenuItem_Click);
            }
            _effectMenuItem = value;
            if (_effectMenuItem != null)
            {
                _effectMenuItem.Click += new System.EventHandler(EffectMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripButton GetPositionButton()
        {
            return _positionButton;
        }

        /// <summary>
        /// Wires PositionButton_Click to the new toolbar button.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetPositionButton(ToolStripButton value)
        {
            if (_positionButton != null)
            {
                _positionButton.Click -= new System.EventHandler(PositionButton_Click);
            }
            _positionButton = value;
            if (_positionButton != null)
            {
                _positionButton.Click += new System.EventHandler(PositionButton_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetScaleMenuItem()
        {
            return _scaleMenuItem;
        }

        /// <summary>
        /// Moves ScaleMenuItem_Click to the new item.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetScaleMenuItem(ToolStripMenuItem value)
        {
            if (_scaleMenuItem != null)
            {
                _scaleMenuItem.Click -= new System.EventHandler(ScaleMenuItem_Click);
            }
            _scaleMenuItem = value;
            if (_scaleMenuItem != null)
            {
                _scaleMenuItem.Click += new System.EventHandler(ScaleMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetCropMenuItem()
        {
            return _cropMenuItem;
        }

        /// <summary>
        /// Wires CropMenuItem_Click. The toolbar crop control has a separate setter and handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetCropMenuItem(ToolStripMenuItem value)
        {
            if (_cropMenuItem != null)
            {
                _cropMenuItem.Click -= new System.EventHandler(CropMenuItem_Click);
            }
            _cropMenuItem = value;
            if (_cropMenuItem != null)
            {
                _cropMenuItem.Click += new System.EventHandler(CropMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripButton GetCropButton()
        {
            return _cropButton;
        }

        /// <summary>
        /// Uses CropButton_Click, kept apart from the crop menu item's handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetCropButton(ToolStripButton value)
        {
            if (_cropButton != null)
            {
                _cropButton.Click -= new System.EventHandler(CropButton_Click);
            }
            _cropButton = value;
            if (_cropButton != null)
            {
                _cropButton.Click += new System.EventHandler(CropButton_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripSeparator GetCropSeparator()
        {
            return _cropSeparator;
        }

        /// <summary>
        /// Plain store for a separator. No events are wired.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetCropSeparator(ToolStripSeparator value)
        {
            _cropSeparator = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripSeparator GetScaleSeparator()
        {
            return _scaleSeparator;
        }

        /// <summary>
        /// Plain store for a separator. No events are wired.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetScaleSeparator(ToolStripSeparator value)
        {
            _scaleSeparator = value;
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetFontMenuItem()
        {
            return _fontMenuItem;
        }

        /// <summary>
        /// Moves FontMenuItem_Click to the new item.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetFontMenuItem(ToolStripMenuItem value)
        {
            if (_fontMenuItem != null)
            {
                _fontMenuItem.Click -= new System.EventHandler(FontMenuItem_Click);
            }
            _fontMenuItem = value;
            if (_fontMenuItem != null)
            {
                _fontMenuItem.Click += new System.EventHandler(FontMenuItem_Click);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripSplitButton GetSplitButton()
        {
            return _splitButton;
        }

        /// <summary>
        /// Subscribes to ButtonClick rather than Click. ButtonClick fires for the button part of a
        /// split button, not for its drop-down arrow.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetSplitButton(ToolStripSplitButton value)
        {
            if (_splitButton != null)
            {
                // Detaches from ButtonClick, the same event attached below, so the removal matches
                // the earlier addition.
                _splitButton.ButtonClick -= new System.EventHandler(SplitButton_ButtonClick);
            }
            _splitButton = value;
            if (_splitButton != null)
            {
                _splitButton.ButtonClick += new System.EventHandler(SplitButton_ButtonClick);
            }
        }

        [DebuggerNonUserCode()]
        internal virtual ToolStripMenuItem GetExportMenuItem()
        {
            return _exportMenuItem;
        }

        /// <summary>
        /// Moves ExportMenuItem_Click from the old item to the new one, the last handler wired in
        /// this group.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        internal virtual void SetExportMenuItem(ToolStripMenuItem value)
        {
            if (_exportMenuItem != null)
            {
                _exportMenuItem.Click -= new System.EventHandler(ExportMenuItem_Click);
            }
            _exportMenuItem = value;
            if (_exportMenuItem != null)
            {
                _exportMenuItem.Click += new System.EventHandler(ExportMenuItem_Click);
            }
        }
    }
}
