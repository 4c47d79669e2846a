/*
 * A WinForms ListView that paints its own photo thumbnails with frames and coloured labels, takes
 * dropped shell items and starts drags of the selected photos. WndProc watches window messages: it
 * passes background erases on only when a flag says a redraw is needed, and for its own
 * custom-draw notifications it draws each visible item with DrawItem and skips the default
 * painting. The colour and width setters rebuild the pens and brushes that DrawItem uses, so
 * DrawItem relies on them having been set. Drops come through a ShellDropTarget that lives as long
 * as the window handle. Drops, drags and scroll keys are reported through delegate lists; each "2"
 * method removes a handler that its partner added.
 */
using Microsoft.VisualBasic;
using System;
using System.Collections;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Threading;
using System.Windows.Forms;

public sealed class PhotoListView : ListView {
    /// <summary>
    /// Stored as int, but it is read and set as a short.
    /// </summary>
    private int borderWidth;
    private Color borderColor;
    private Color selectedColor;
    private Color itemColor;
    /// <summary>
    /// Index of the item whose label is being edited. DrawItem leaves that label undrawn, and -1
    /// means no item is skipped.
    /// </summary>
    private int skipLabelIndex;
    private ShellDropTarget dragDropHandler;
    private ListDataHandler dataChanged;
    private DragStartedHandler dragStarted;
    /// <summary>
    /// Set when a custom-draw notification arrives and cleared on a notify with code -101. Together
    /// with forceRedraw it decides whether erase messages reach the base control.
    /// </summary>
    private bool needsRedraw;
    /// <summary>
    /// A one-shot flag, set by ClearAll, label edits and message 133. NeedsErase resets it on every
    /// call.
    /// </summary>
    private bool forceRedraw;
    /// <summary>
    /// The last position seen for item 0. A change means the list has scrolled, so the background
    /// must be erased.
    /// </summary>
    private Point lastTopItemLocation;
    private Pen borderPen;
    private Pen selectedPen;
    private Pen framePen;
    private SolidBrush selectedBrush;
    private SolidBrush itemBrush;
    private StringFormat labelFormat;
    private ScrollRequestedHandler scrollRequested;

    /// <summary>
    /// The HandleCreated and HandleDestroyed pair ties OLE registration to each window handle,
    /// including one that is recreated.
    /// </summary>
    public PhotoListView() {
        HandleCreated += RegisterDropTarget;
        HandleDestroyed += RevokeDropTarget;
        BeforeLabelEdit += ListView_BeforeLabelEdit;
        AfterLabelEdit += ListView_AfterLabelEdit;
        KeyDown += ListView_KeyDown;
        ItemDrag += ListView_ItemDrag;
        InitLabelFormat();
    }

    /// <summary>
    /// The setter moves the OnItemsDropped subscription from the old target to the new one. A
    /// replaced target therefore no longer reports drops here.
    /// </summary>
    private ShellDropTarget DragDropHandler {
        get {
            return dragDropHandler;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set {
            if (dragDropHandler != null) {
                dragDropHandler.RemoveDropHandler(new ShellDropTarget.DropHandler(OnItemsDropped));
            }
            dragDropHandler = value;
            if (dragDropHandler != null) {
                dragDropHandler.AddDropHandler(new ShellDropTarget.DropHandler(OnItemsDropped));
            }
        }
    }

    public short BorderWidth() {
        return (short)borderWidth;
    }

    /// <summary>
    /// Rebuilds selectedPen in the current SelectedColor and framePen in DarkGray at the new width.
    /// borderPen keeps the default width it got in BorderColor.
    /// </summary>
    public void BorderWidth(short width) {
        borderWidth = width;
        selectedPen = new Pen(SelectedColor(), (float)width);
        framePen = new Pen(Color.DarkGray, (float)width);
    }

    public Color BorderColor() {
        return borderColor;
    }

    public void BorderColor(Color color) {
        borderColor = color;
        borderPen = new Pen(color);
    }

    public Color SelectedColor() {
        return selectedColor;
    }

    /// <summary>
    /// Uses the current BorderWidth, so setting colour then width, or width then colour, both end
    /// with a pen that has both values.
    /// </summary>
    public void SelectedColor(Color color) {
        selectedColor = color;
        selectedPen = new Pen(color, (float)BorderWidth());
        selectedBrush = new SolidBrush(color);
    }

    public Color ItemColor() {
        return itemColor;
    }

    public void ItemColor(Color color) {
        itemColor = color;
        itemBrush = new SolidBrush(color);
    }

    public int SkipLabelIndex() {
        return skipLabelIndex;
    }

    public void SkipLabelIndex(int index) {
        skipLabelIndex = index;
    }

    /// <summary>
    /// Delegate.Combine on a null field gives just the handler, so the first subscriber needs no
    /// special case.
    /// </summary>
    public void DataChanged(ListDataHandler handler) {
        dataChanged = (ListDataHandler)Delegate.Combine(dataChanged, handler);
    }

    public void DataChanged2(ListDataHandler handler) {
        dataChanged = (ListDataHandler)Delegate.Remove(dataChanged, handler);
    }

    public void DragStarted(DragStartedHandler handler) {
        dragStarted = (DragStartedHandler)Delegate.Combine(dragStarted, handler);
    }

    public void DragStarted2(DragStartedHandler handler) {
        dragStarted = (DragStartedHandler)Delegate.Remove(dragStarted, handler);
    }

    /// <summary>
    /// Registration is done only for AllowDrop controls and requires an STA thread. Any
    /// registration on the handle is revoked first, and its result is overwritten, so that
    /// RegisterDragDrop can bind the new ShellDropTarget.
    /// </summary>
    private void RegisterDropTarget(object sender, EventArgs e) {
        if (AllowDrop) {
            if (Application.OleRequired() != ApartmentState.STA) {
                throw new ThreadStateException(ClassIdLookup.Lookup(-1595335086));
            }
            DragDropHandler = new ShellDropTarget(this);
            int num = OleNativeMethods.RevokeDragDrop(Handle);
            num = OleNativeMethods.RegisterDragDrop(Handle, DragDropHandler);
            // A nonzero code that ThrowExceptionForHR does not throw on still ends in a generic
            // exception, with the control's Name appended to the message.
            if (num != 0) {
                Marshal.ThrowExceptionForHR(num);
                throw new Exception(ClassIdLookup.Lookup(-1595335109) + Name);
            }
        }
    }

    private void RevokeDropTarget(object sender, EventArgs e) {
        if (AllowDrop) {
            OleNativeMethods.RevokeDragDrop(Handle);
        }
    }

    /// <summary>
    /// Forcing a redraw lets the next erase message clear the thumbnails that were painted before.
    /// </summary>
    public void ClearAll() {
        Items.Clear();
        forceRedraw = true;
    }

    private void InitLabelFormat() {
        labelFormat = new StringFormat();
        labelFormat.Alignment = StringAlignment.Center;
        labelFormat.Trimming = StringTrimming.EllipsisCharacter;
    }

    /// <summary>
    /// A null, empty or whitespace-only label cancels the edit, so the item keeps its old text. The
    /// flag makes the label area repaint either way.
    /// </summary>
    protected override void OnAfterLabelEdit(LabelEditEventArgs e) {
        forceRedraw = true;
        if (e.Label == null || e.Label.Trim().Length == 0) {
            e.CancelEdit = true;
        }
        base.OnAfterLabelEdit(e);
    }

    /// <summary>
    /// Example: item bounds Left 10 and Width 120 with ImageSize 96x96 put the box at Left 22, 2 px
    /// below the item top. An 80x60 thumbnail is then drawn at Left 30 and 18 px below the box top.
    /// </summary>
    public void DrawItem(Graphics graphics, int index) {
        ListViewItem item = Items[index];
        int height = Font.Height;
        try {
            Rectangle rectangle = new Rectangle(checked(item.Bounds.Left + (item.Bounds.Width - LargeImageList.ImageSize.Width) / 2), checked(item.Bounds.Top + 2), LargeImageList.ImageSize.Width, LargeImageList.ImageSize.Height);
            Bitmap image = null;
            try {
                image = (Bitmap)LargeImageList.Images[index];
                graphics.DrawImage(image, checked(rectangle.Left + (LargeImageList.ImageSize.Width - image.Width) / 2), checked(rectangle.Top + (LargeImageList.ImageSize.Height - image.Height) / 2), image.Width, image.Height);
            }
            catch (Exception) {
            }
            finally {
                // Each read of the image list gives a new copy of the image.
                image?.Dispose();
            }
            // An unselected item gets the DarkGray frame and then borderPen over the same
            // rectangle. A selected item gets only selectedPen.
            if (!item.Selected) {
                graphics.DrawRectangle(framePen, rectangle);
            }
            Pen pen = (Pen)Interaction.IIf(item.Selected, selectedPen, borderPen);
            graphics.DrawRectangle(pen, rectangle);
            checked {
                if (item.Index != SkipLabelIndex()) {
                    // The label band sits 4 px below the box, is as wide as the box and is Font
                    // height plus 1 tall. Text is centred and trimmed with an ellipsis.
                    RectangleF f = new RectangleF(rectangle.Left, rectangle.Bottom + 4, rectangle.Width, height + 1);
                    graphics.FillRectangle((SolidBrush)Interaction.IIf(item.Selected, selectedBrush, itemBrush), f);
                    graphics.DrawString(item.Text, Font, (Brush)Interaction.IIf(item.Selected, Brushes.White, Brushes.Black), f, labelFormat);
                }
            }
        }
        catch (Exception) {
        }
    }

    /// <summary>
    /// Repeats DrawItem's label geometry in integer form. The two must change together, or the
    /// bounds will not match what is painted.
    /// </summary>
    public Rectangle GetLabelBounds(ListViewItem item) {
        Rectangle bounds = item.Bounds;
        Rectangle rectangle = new Rectangle(checked(bounds.Left + (item.Bounds.Width - LargeImageList.ImageSize.Width) / 2), checked(item.Bounds.Top + 2), LargeImageList.ImageSize.Width, LargeImageList.ImageSize.Height);
        Rectangle rectangle1 = new Rectangle(rectangle.Left, checked(rectangle.Bottom + 4), rectangle.Width, checked(Font.Height + 1));
        return rectangle1;
    }

    public void ScrollRequested(ScrollRequestedHandler handler)
    {
        scrollRequested = (ScrollRequestedHandler)Delegate.Combine(scrollRequested, handler);
    }

    public void ScrollRequested2(ScrollRequestedHandler handler)
    {
        scrollRequested = (ScrollRequestedHandler)Delegate.Remove(scrollRequested, handler);
    }

    /// <summary>
    /// Page and arrow keys can scroll the list, so subscribers are told before the control moves.
    /// </summary>
    private void ListView_KeyDown(object sender, KeyEventArgs e) {
        switch (e.KeyCode) {
            case Keys.Prior:
            case Keys.Next:
            case Keys.Up:
            case Keys.Down:
                scrollRequested?.Invoke();
                break;
        }
    }

    /// <summary>
    /// compensates for ListView control's default behavior
    /// Sets needsRedraw = true when a redraw is necessary
    /// </summary>
    [SecurityPermission(SecurityAction.LinkDemand, Flags = SecurityPermissionFlag.UnmanagedCode)]
    protected override void WndProc(ref Message m) {
        // Used when the lParam is null. Its zero Code and Hwnd match neither notify branch below.
        MessageStructs.NotifyHeader emptyHeader = new MessageStructs.NotifyHeader();
        int msg = m.Msg;
        if (msg == 133) {
            forceRedraw = true;
        } else if (msg == 20) {
            // Returning without calling base leaves the background as painted instead of erasing
            // it.
            if (!NeedsErase()) {
                return;
            }
        } else if (msg == 8270) {
            MessageStructs.NotifyHeader header;
            object lParam = m.GetLParam(typeof(MessageStructs.NotifyHeader));
            if (lParam == null) {
                header = emptyHeader;
            } else {
                header = (MessageStructs.NotifyHeader)lParam;
            }
            if (header.Code == -101) {
                needsRedraw = false;
            }
            // Only notifications from this control's own handle with code -12 are custom drawn.
            // When HandleCustomDraw returns true, the message stops here, so the Result it set is
            // kept.
            if (header.Hwnd.Equals(Handle) && header.Code == -12) {
                needsRedraw = true;
                if (HandleCustomDraw(ref m)) {
                    return;
                }
            }
        } else if (msg == 277) {
            // Subscribers hear of message 277 before the base control handles it.
            scrollRequested?.Invoke();
        }
        try {
            base.WndProc(ref m);
        }
        catch (Exception) {
        }
    }

    /// <summary>
    /// For Kind 1 it sets Result 32 and returns false, so WndProc still passes the message to base.
    /// For Kind 65537 it sets Result 4 and returns true, whether or not the item was drawn. Any
    /// other Kind gets Result 0 and false.
    /// </summary>
    private bool HandleCustomDraw(ref Message m) {
        MessageStructs.PaintParams paintParams;
        bool flag = false;
        object lParam = m.GetLParam(typeof(MessageStructs.PaintParams));
        if (lParam == null) {
            paintParams = new MessageStructs.PaintParams();
        }
        else {
            paintParams = (MessageStructs.PaintParams)lParam;
        }
        int num = paintParams.Kind;
        if (num == 1) {
            m.Result = new IntPtr(32);
        }
        else if (num == 65537) {
            m.Result = new IntPtr(4);
            if (IsItemVisible(paintParams.ItemIndex)) {
                // Draws straight onto the device context that came with the notification. The
                // Graphics is disposed in finally even when DrawItem throws.
                Graphics graphic = Graphics.FromHdc(paintParams.Hdc);
                try {
                    DrawItem(graphic, paintParams.ItemIndex);
                }
                finally {
                    graphic.Dispose();
                }
                flag = true;
            }
            else {
                flag = true;
            }
        }
        else {
            m.Result = new IntPtr(0);
        }
        return flag;
    }

    /// <summary>
    /// Example: with both flags false and item 0 moved from (0,0) to (0,-120), the new location is
    /// stored, needsRedraw is set and true is returned. If nothing moved, it returns false.
    /// forceRedraw is always consumed, but needsRedraw is left as it is.
    /// </summary>
    private bool NeedsErase() {
        bool num = true;
        if (!forceRedraw && !needsRedraw && Items.Count > 0 && !lastTopItemLocation.Equals(GetItemRect(0).Location)) {
            lastTopItemLocation = GetItemRect(0).Location;
            needsRedraw = true;
        }
        if (!needsRedraw && !forceRedraw) {
            num = false;
        }
        forceRedraw = false;
        return num;
    }

    /// <summary>
    /// An item counts as visible when its top-left or bottom-right corner lies inside
    /// DisplayRectangle. An index at or past Items.Count gives false without calling GetItemRect.
    /// </summary>
    private bool IsItemVisible(int index) {
        if (Items.Count <= index) {
            return false;
        }
        Rectangle itemRect = GetItemRect(index);
        if (DisplayRectangle.Contains(itemRect.Left, itemRect.Top) || DisplayRectangle.Contains(itemRect.Right, itemRect.Bottom)) {
            return true;
        }
        return false;
    }

    /// <summary>
    /// Puts labels back after editing, so every item's label is drawn again.
    /// </summary>
    private void ListView_AfterLabelEdit(object sender, LabelEditEventArgs e) {
        SkipLabelIndex(-1);
    }

    /// <summary>
    /// Hides the edited item's label so the edit box is not painted over.
    /// </summary>
    private void ListView_BeforeLabelEdit(object sender, LabelEditEventArgs e) {
        SkipLabelIndex(e.Item);
    }

    /// <summary>
    /// keyState and effect are not used. Only the dropped list goes to DataChanged subscribers.
    /// </summary>
    private void OnItemsDropped(ArrayList items, int keyState, int effect) {
        dataChanged?.Invoke(items);
    }

    /// <summary>
    /// The selection is read through PhotoStamper.objPhotoStamper.GetPhotoList() rather than from
    /// this control. picturesInfo is indexed by each item's Index. A null entry becomes a default
    /// SinglePictureInfo, whose fileName then goes to GetCShItem.
    /// </summary>
    protected internal DataObject BuildDragData() {
        DataObject dataObject;
        ArrayList shellItems = new ArrayList();
        dataObject = new DataObject();
        // Count - 1 + 1 is just the number of selected items, giving one path slot per selected
        // item.
        string[] paths = new string[checked(PhotoStamper.PhotoStamper.objPhotoStamper.GetPhotoList().SelectedItems.Count - 1 + 1)];
        int num = 0;
        checked {
            for (short i = (short)num; i <= (short)(paths.Length - 1); i = (short)(i + 1)) {
                object info = PhotoStamper.PhotoStamper.objPhotoStamper.picturesInfo[PhotoStamper.PhotoStamper.objPhotoStamper.GetPhotoList().SelectedItems[i].Index];
                PhotoStamper.PhotoStamper.SinglePictureInfo pictureInfo = info == null ? default(PhotoStamper.PhotoStamper.SinglePictureInfo) : (PhotoStamper.PhotoStamper.SinglePictureInfo)info;
                PhotoStamper.CShItem cShItem = PhotoStamper.CShItem.GetCShItem(pictureInfo.fileName);
                shellItems.Add(cShItem);
                paths[i] = cShItem.Path;
            }
        }
        // The data object carries the shell item list under its own type and the paths array under
        // a format name from ClassIdLookup. It also carries fa's stream, only when that stream is
        // not Nothing.
        MemoryStream memoryStream = DataObjectWrapper.fa(shellItems);
        dataObject.SetData(shellItems);
        if (!Information.IsNothing(memoryStream)) {
            dataObject.SetData(ClassIdLookup.Lookup(-1595338680), true, memoryStream);
        }
        dataObject.SetData(ClassIdLookup.Lookup(-1595338639), true, paths);
        return dataObject;
    }

    private void ListView_ItemDrag(object sender, ItemDragEventArgs e) {
        // DoDragDrop returns only when the drag ends, so dragStarted fires after the drop rather
        // than at its start. The returned effect is not used.
        DragDropEffects dragDropEffect = DoDragDrop(BuildDragData(), DragDropEffects.Copy | DragDropEffects.Move);
        dragStarted?.Invoke();
    }

    public delegate void ListDataHandler(ArrayList items);

    public delegate void DragStartedHandler();

    public delegate void ScrollRequestedHandler();

    /// <summary>
    /// Layouts read from message lParams through GetLParam. Field order and types must match the
    /// native data the message points to, because the marshaller copies the fields in sequence.
    /// </summary>
    private sealed class MessageStructs {
        public MessageStructs() {
        }

        public struct NotifyHeader {
            public IntPtr Hwnd;

            public IntPtr IdFrom;

            public int Code;
        }

        public struct NativeRect {
            public int Left;

            public int Top;

            public int Right;

            public int Bottom;
        }

        /// <summary>
        /// Header comes first so that Kind, Hdc, Clip and ItemIndex follow at the offsets
        /// HandleCustomDraw reads.
        /// </summary>
        public struct PaintParams {
            public MessageStructs.NotifyHeader Header;

            public int Kind;

            public IntPtr Hdc;

            public MessageStructs.NativeRect Clip;

            public int ItemIndex;

            public int Reserved;

            public IntPtr Extra;
        }
    }
}
