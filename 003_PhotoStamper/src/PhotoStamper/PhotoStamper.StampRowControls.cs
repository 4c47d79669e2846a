#pragma warning disable 1591

namespace PhotoStamper {
    using System.Runtime.CompilerServices;
    using Microsoft.VisualBasic.CompilerServices;
    
    
    /// <summary>
    /// main form
    /// </summary>
    public partial class PhotoStamper : System.Windows.Forms.Form {
        
        /// <summary>
        /// Swaps the row 8 combo box while keeping its SelectedIndexChanged wiring on whichever
        /// instance is current. The Synchronized option makes the runtime lock on this form for the
        /// whole call, so two setters on the same form cannot interleave, though getters can still
        /// read mid-swap. Passing null unhooks the old box and leaves the field null, with nothing
        /// attached afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRow8(System.Windows.Forms.ComboBox value) {
            if ((this.comboBoxRow8 != null)) {
                // The old box must be unhooked before the field is overwritten, because afterwards
                // there is no reference left to detach from. Removing with a freshly built
                // delegate works because delegates compare equal by target and method.
                this.comboBoxRow8.SelectedIndexChanged -= new System.EventHandler(this.ComboBoxRow8_SelectedIndexChanged);
            }
            // Between this assignment and the next step, the new box has no handler attached yet.
            comboBoxRow8 = value;
            if ((this.comboBoxRow8 != null)) {
                // Assigning the same instance twice is harmless: the first block removes the
                // handler and this line adds it back, so the box ends with one subscription, not
                // two.
                this.comboBoxRow8.SelectedIndexChanged += new System.EventHandler(this.ComboBoxRow8_SelectedIndexChanged);
            }
        }
        
        /// <summary>
        /// Plain read of the field with no lock; it may return null before a setter has run.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRow7() {
            return labelRow7;
        }
        
        /// <summary>
        /// Labels raise no handled events here, so the setter only stores the value, still under
        /// the form lock.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRow7(System.Windows.Forms.Label value) {
            labelRow7 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRow7() {
            return comboBoxRow7;
        }
        
        /// <summary>
        /// Same detach, assign, attach sequence as the row 8 setter, bound to
        /// ComboBoxRow7_SelectedIndexChanged; each numbered row has its own handler method rather
        /// than a shared one.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRow7(System.Windows.Forms.ComboBox value) {
            if ((this.comboBoxRow7 != null)) {
                this.comboBoxRow7.SelectedIndexChanged -= new System.EventHandler(this.ComboBoxRow7_SelectedIndexChanged);
            }
            comboBoxRow7 = value;
            if ((this.comboBoxRow7 != null)) {
                this.comboBoxRow7.SelectedIndexChanged += new System.EventHandler(this.ComboBoxRow7_SelectedIndexChanged);
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRow6() {
            return labelRow6;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRow6(System.Windows.Forms.Label value) {
            labelRow6 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRow6() {
            return comboBoxRow6;
        }
        
        /// <summary>
        /// Row 6 follows the same pattern; a null value leaves row 6 without a selection handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRow6(System.Windows.Forms.ComboBox value) {
            if ((this.comboBoxRow6 != null)) {
                this.comboBoxRow6.SelectedIndexChanged -= new System.EventHandler(this.ComboBoxRow6_SelectedIndexChanged);
            }
            comboBoxRow6 = value;
            if ((this.comboBoxRow6 != null)) {
                this.comboBoxRow6.SelectedIndexChanged += new System.EventHandler(this.ComboBoxRow6_SelectedIndexChanged);
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRow5() {
            return labelRow5;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRow5(System.Windows.Forms.Label value) {
            labelRow5 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRow5() {
            return comboBoxRow5;
        }
        
        /// <summary>
        /// Row 5 wiring goes through ComboBoxRow5_SelectedIndexChanged under the same rules.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRow5(System.Windows.Forms.ComboBox value) {
            if ((this.comboBoxRow5 != null)) {
                this.comboBoxRow5.SelectedIndexChanged -= new System.EventHandler(this.ComboBoxRow5_SelectedIndexChanged);
            }
            comboBoxRow5 = value;
            if ((this.comboBoxRow5 != null)) {
                this.comboBoxRow5.SelectedIndexChanged += new System.EventHandler(this.ComboBoxRow5_SelectedIndexChanged);
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRow4() {
            return labelRow4;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRow4(System.Windows.Forms.Label value) {
            labelRow4 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRow4() {
            return comboBoxRow4;
        }
        
        /// <summary>
        /// Row 4 is the lowest numbered combo in this group that gets a handler; the text-row boxes
        /// below get none.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRow4(System.Windows.Forms.ComboBox value) {
            if ((this.comboBoxRow4 != null)) {
                this.comboBoxRow4.SelectedIndexChanged -= new System.EventHandler(this.ComboBoxRow4_SelectedIndexChanged);
            }
            comboBoxRow4 = value;
            if ((this.comboBoxRow4 != null)) {
                this.comboBoxRow4.SelectedIndexChanged += new System.EventHandler(this.ComboBoxRow4_SelectedIndexChanged);
            }
        }
        
        /// <summary>
        /// Returns the label for text row 8, or null if its setter was never called.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRowTxt8() {
            return labelRowTxt8;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRowTxt8(System.Windows.Forms.Label value) {
            labelRowTxt8 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRowTxt8() {
            return comboBoxRowTxt8;
        }
        
        /// <summary>
        /// Unlike the Row4 to Row8 combo setters, the text-row combo setters attach no handler, so
        /// replacing one of these boxes changes no event wiring, and a selection change in it
        /// reaches no form method through this code.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRowTxt8(System.Windows.Forms.ComboBox value) {
            comboBoxRowTxt8 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRowTxt7() {
            return labelRowTxt7;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRowTxt7(System.Windows.Forms.Label value) {
            labelRowTxt7 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRowTxt7() {
            return comboBoxRowTxt7;
        }
        
        /// <summary>
        /// Plain assignment like the other text-row combo setters; the lock only keeps it from
        /// overlapping other setters on this form.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRowTxt7(System.Windows.Forms.ComboBox value) {
            comboBoxRowTxt7 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRowTxt6() {
            return labelRowTxt6;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRowTxt6(System.Windows.Forms.Label value) {
            labelRowTxt6 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRowTxt6() {
            return comboBoxRowTxt6;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRowTxt6(System.Windows.Forms.ComboBox value) {
            comboBoxRowTxt6 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRowTxt5() {
            return labelRowTxt5;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRowTxt5(System.Windows.Forms.Label value) {
            labelRowTxt5 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRowTxt5() {
            return comboBoxRowTxt5;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRowTxt5(System.Windows.Forms.ComboBox value) {
            comboBoxRowTxt5 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRowTxt4() {
            return labelRowTxt4;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRowTxt4(System.Windows.Forms.Label value) {
            labelRowTxt4 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRowTxt4() {
            return comboBoxRowTxt4;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRowTxt4(System.Windows.Forms.ComboBox value) {
            comboBoxRowTxt4 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRowTxt3() {
            return labelRowTxt3;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRowTxt3(System.Windows.Forms.Label value) {
            labelRowTxt3 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRowTxt3() {
            return comboBoxRowTxt3;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRowTxt3(System.Windows.Forms.ComboBox value) {
            comboBoxRowTxt3 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRowTxt2() {
            return labelRowTxt2;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRowTxt2(System.Windows.Forms.Label value) {
            labelRowTxt2 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRowTxt2() {
            return comboBoxRowTxt2;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRowTxt2(System.Windows.Forms.ComboBox value) {
            comboBoxRowTxt2 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.Label GetLabelRowTxt1() {
            return labelRowTxt1;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetLabelRowTxt1(System.Windows.Forms.Label value) {
            labelRowTxt1 = value;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual System.Windows.Forms.ComboBox GetComboBoxRowTxt1() {
            return comboBoxRowTxt1;
        }
        
        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual void SetComboBoxRowTxt1(System.Windows.Forms.ComboBox value) {
            comboBoxRowTxt1 = value;
        }

/// <summary>
/// Returns the first map menu item; it and the second one below are kept in separate fields with
/// separate click handlers.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
internal virtual System.Windows.Forms.ToolStripMenuItem GetLocateInGoogleMapsMenuItem()
{
    return locateInGoogleMapsMenuItem;
}

/// <summary>
/// The attributes here are listed in the opposite order from the setters above, which does not
/// change their effect. The Click event is wired to LocateInGoogleMapsMenuItem_Click with the usual
/// unhook, store, hook order.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
internal virtual void SetLocateInGoogleMapsMenuItem(System.Windows.Forms.ToolStripMenuItem value)
{
        if ((this.locateInGoogleMapsMenuItem != null))
        {
            // Unhooking first means a replaced item no longer opens the map when clicked.
            this.locateInGoogleMapsMenuItem.Click -= new System.EventHandler(this.LocateInGoogleMapsMenuItem_Click);
        }
        this.locateInGoogleMapsMenuItem = value;
        if ((this.locateInGoogleMapsMenuItem != null))
        {
            // Exactly one Click subscription ends up on the stored item, even when the same item
            // is assigned again.
            this.locateInGoogleMapsMenuItem.Click += new System.EventHandler(this.LocateInGoogleMapsMenuItem_Click);
        }
}

[System.Diagnostics.DebuggerNonUserCode()]
internal virtual System.Windows.Forms.ToolStripMenuItem GetLocateInGoogleMapsMenuItem1()
{
    return locateInGoogleMapsMenuItem1;
}

/// <summary>
/// The second menu item uses its own LocateInGoogleMapsMenuItem1_Click handler, so the two items
/// can act differently while sharing this wiring pattern.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
internal virtual void SetLocateInGoogleMapsMenuItem1(System.Windows.Forms.ToolStripMenuItem value)
{
        if ((this.locateInGoogleMapsMenuItem1 != null))
        {
            this.locateInGoogleMapsMenuItem1.Click -= new System.EventHandler(this.LocateInGoogleMapsMenuItem1_Click);
        }
        this.locateInGoogleMapsMenuItem1 = value;
        if ((this.locateInGoogleMapsMenuItem1 != null))
        {
            this.locateInGoogleMapsMenuItem1.Click += new System.EventHandler(this.LocateInGoogleMapsMenuItem1_Click);
        }
}

[System.Diagnostics.DebuggerNonUserCode()]
internal virtual System.Windows.Forms.ToolStripButton GetToolStripGoogleMap()
{
    return toolStripGoogleMap;
}

/// <summary>
/// The toolbar map button gets the same Click rewiring, bound to ToolStripGoogleMap_Click.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
internal virtual void SetToolStripGoogleMap(System.Windows.Forms.ToolStripButton value)
{
        if ((this.toolStripGoogleMap != null))
        {
            this.toolStripGoogleMap.Click -= new System.EventHandler(this.ToolStripGoogleMap_Click);
        }
        this.toolStripGoogleMap = value;
        if ((this.toolStripGoogleMap != null))
        {
            this.toolStripGoogleMap.Click += new System.EventHandler(this.ToolStripGoogleMap_Click);
        }
}

/// <summary>
/// Releases form resources, then writes a log entry. The components container is disposed only when
/// disposing is true, which is the explicit Dispose path rather than finalization.
/// </summary>
protected override void Dispose(bool disposing)
{
        // Both conditions are needed, because components can be null and managed objects should
        // not be touched when disposing is false.
        if ((disposing && this.components != null))
        {
            this.components.Dispose();
        }
        // The base class releases the window handle and child controls, so the logging call below
        // runs after the form itself is torn down.
        base.Dispose(disposing);
    // Runs on both the disposing and the non-disposing path, after base disposal. The message
    // comes from ClassIdLookup.Lookup with a fixed key, and the call depends on the logger
    // delegate being usable at that point.
    this.logger(ClassIdLookup.Lookup(-1595331556));
}

/// <summary>
/// Exposed as a public property, unlike the internal Get/Set methods around it, and it does no
/// event wiring.
/// </summary>
public virtual System.Windows.Forms.FolderBrowserDialog FolderBrowserDialog1
{
[System.Diagnostics.DebuggerNonUserCode()]
    get
    {
        return folderBrowserDialog1;
        }
// Only the setter is synchronized; reads of the dialog take no lock.
[System.Diagnostics.DebuggerNonUserCode()]
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        folderBrowserDialog1 = value;
    }
}

/// <summary>
/// Returns the image list used for thumbnails; it may be null until set.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
internal virtual System.Windows.Forms.ImageList GetImageListThumbNails()
{
    return imageListThumbNails;
}

/// <summary>
/// Stores the list without copying it, so any control that references the old list keeps it until
/// it is pointed at the new one.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
internal virtual void SetImageListThumbNails(System.Windows.Forms.ImageList value)
{
        imageListThumbNails = value;
}

[System.Diagnostics.DebuggerNonUserCode()]
internal virtual System.Windows.Forms.Splitter GetSplitter1()
{
    return splitter1;
}

[System.Diagnostics.DebuggerNonUserCode()]
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
internal virtual void SetSplitter1(System.Windows.Forms.Splitter value)
{
        splitter1 = value;
}

/// <summary>
/// Returns the explorer tree control, which has its own handler types in addition to the standard
/// WinForms events.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
internal virtual ExpTreeView GetExpTree1()
{
    return expTree1;
}

/// <summary>
/// Rewires five subscriptions when the tree is replaced. Four go through ExpTreeView's own
/// RemoveEventHandler and AddEventHandler overloads, picked by delegate type, and one uses the
/// standard KeyDown event. The removal block lists the same delegates as the add block, so a
/// replaced tree keeps none of the form's handlers.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
internal virtual void SetExpTree1(ExpTreeView value)
{
        if ((this.expTree1 != null))
        {
            // ExpTree1_KeyDown is removed here through the tree's KeyDownHandler type and again
            // below from the WinForms KeyDown event; both registrations point at the same method.
            this.expTree1.RemoveEventHandler(new ExpTreeView.KeyDownHandler(this.ExpTree1_KeyDown));
            this.expTree1.RemoveEventHandler(new ExpTreeView.SelectHandler(this.ExpTree1_Changed));
            this.expTree1.RemoveEventHandler(new ExpTreeView.MouseHandler(this.ExpTree1_Mouse));
            // This is the plain KeyDown event inherited from Control, so it is unhooked with -=
            // rather than through RemoveEventHandler.
            this.expTree1.KeyDown -= new System.Windows.Forms.KeyEventHandler(this.ExpTree1_KeyDown);
            this.expTree1.RemoveEventHandler(new ExpTreeView.ActionHandler(this.ExpTree1_Changed));
        }
        this.expTree1 = value;
        if ((this.expTree1 != null))
        {
            // Adding mirrors the removal list entry for entry; a new handler added here must also
            // be removed above, or an old tree would keep calling into the form.
            this.expTree1.AddEventHandler(new ExpTreeView.KeyDownHandler(this.ExpTree1_KeyDown));
            this.expTree1.AddEventHandler(new ExpTreeView.SelectHandler(this.ExpTree1_Changed));
            this.expTree1.AddEventHandler(new ExpTreeView.MouseHandler(this.ExpTree1_Mouse));
            // ExpTree1_Changed is registered under both SelectHandler and ActionHandler, so that
            // one method receives both kinds of notification.
            this.expTree1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ExpTree1_KeyDown);
            this.expTree1.AddEventHandler(new ExpTreeView.ActionHandler(this.ExpTree1_Changed));
        }
}

/// <summary>
/// Returns the form's WinForms timer, whose Tick events run on the UI thread.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
internal virtual System.Windows.Forms.Timer GetTimer1()
{
    return timer1;
}

/// <summary>
/// Rewires Tick to Timer1_Tick; swapping timers this way does not start, stop or dispose either
/// one.
/// </summary>
[System.Diagnostics.DebuggerNonUserCode()]
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
internal virtual void SetTimer1(System.Windows.Forms.Timer value)
{
        if ((this.timer1 != null))
        {
            // Detaching from the outgoing timer stops its ticks from reaching the form even if it
            // is still enabled.
            this.timer1.Tick -= new System.EventHandler(this.Timer1_Tick);
        }
        this.timer1 = value;
        if ((this.timer1 != null))
        {
            // Only the handler is attached here; the new timer's Enabled state and Interval stay
            // exactly as the caller set them.
            this.timer1.Tick += new System.EventHandler(this.Timer1_Tick);
        }
}
    }
}
#pragma warning restore 1591
