/*
 * Keeps one getter and one setter method for each of the form's context menu items, separators,
 * context menus, preview box, splitter, split container, panel, labels and combo boxes, so code
 * reaches each control through a method instead of the raw field. Setters for controls that raise
 * events into the form also move the form's handlers with the reference: the handler comes off the
 * outgoing control before the field changes and goes onto the incoming one after. Setters for
 * layout-only controls just store the value. Every setter holds a lock on the form instance for
 * its whole body, while getters read their field without locking.
 */
using System.Windows.Forms;
namespace PhotoStamper
{
	public partial class PhotoStamper : System.Windows.Forms.Form
	{

		/// <summary>
		/// Returns the field as it stands, which can be null because SetMenuItemOne accepts null;
		/// callers that reach the item through this getter need to allow for that.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemOne()
		{
			return menuItemOne;
		}

		/// <summary>
		/// MethodImplOptions.Synchronized on an instance method makes the runtime lock the form
		/// object for the whole call. Two threads replacing controls at once therefore cannot
		/// interleave their detach, assign and attach steps. The getters have no such attribute, so
		/// they are not blocked while a setter runs.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemOne(ToolStripMenuItem value)
		{
			// The null check covers the case where no item is held yet. Without it, reading Click
			// on a null field would throw a NullReferenceException before the new value is stored.
			if (menuItemOne != null)
			{
				// This removal has to happen before the assignment. Once the field is overwritten,
				// the outgoing item can no longer be reached here, and it would keep calling
				// MenuItemOneClick on every click.
				menuItemOne.Click -= MenuItemOneClick;
			}
			// Passing null is allowed: the old item is detached, the field becomes null, and the
			// check below skips attaching.
			menuItemOne = value;
			if (menuItemOne != null)
			{
				// Passing the item already held removes the handler and then adds it back, so
				// through this setter the item never holds two subscriptions. For example, calling
				// SetMenuItemOne three times with the same item still runs MenuItemOneClick once
				// per click, not three times.
				menuItemOne.Click += MenuItemOneClick;
			}
		}

		/// <summary>
		/// DebuggerNonUserCode marks these accessors as non-user code, so a debugger with Just My
		/// Code enabled steps over them instead of into them.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwo()
		{
			return menuItemTwo;
		}

		/// <summary>
		/// Follows the same detach, assign, attach order as SetMenuItemOne, but bound to
		/// MenuItemTwoClick. Each menu item setter pairs its field with its own handler, so the -=
		/// and += lines must name the same handler, or a replaced item keeps a stale subscription.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwo(ToolStripMenuItem value)
		{
			if (menuItemTwo != null)
			{
				menuItemTwo.Click -= MenuItemTwoClick;
			}
			menuItemTwo = value;
			if (menuItemTwo != null)
			{
				menuItemTwo.Click += MenuItemTwoClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripSeparator SeparatorOne()
		{
			return separatorOne;
		}

		/// <summary>
		/// A separator gets no handler here, so the setter only stores the reference; the lock
		/// still applies.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSeparatorOne(ToolStripSeparator value)
		{
			separatorOne = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ContextMenuStrip ContextMenuOne()
		{
			return contextMenuOne;
		}

		/// <summary>
		/// Storing a context menu here only changes the field. The strip is not attached to any
		/// control, and none of its events are subscribed.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetContextMenuOne(ContextMenuStrip value)
		{
			contextMenuOne = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemThree()
		{
			return menuItemThree;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemThree(ToolStripMenuItem value)
		{
			// Without this guard, the first assignment, made while the field is still null, would
			// throw before menuItemThree is set.
			if (menuItemThree != null)
			{
				menuItemThree.Click -= MenuItemThreeClick;
			}
			menuItemThree = value;
			if (menuItemThree != null)
			{
				menuItemThree.Click += MenuItemThreeClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemFour()
		{
			return menuItemFour;
		}

		/// <summary>
		/// Example: item A is held and item B is passed in. A.Click loses MenuItemFourClick, the
		/// field becomes B, and B.Click gains the handler. A later click on A no longer reaches
		/// MenuItemFourClick through this setter.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemFour(ToolStripMenuItem value)
		{
			if (menuItemFour != null)
			{
				menuItemFour.Click -= MenuItemFourClick;
			}
			menuItemFour = value;
			if (menuItemFour != null)
			{
				menuItemFour.Click += MenuItemFourClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemFive()
		{
			return menuItemFive;
		}

		/// <summary>
		/// The lock covers the gap between the removal and the assignment. Without it, another
		/// thread calling the same setter in that window could read the old item and detach it a
		/// second time, or attach twice to the new one.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemFive(ToolStripMenuItem value)
		{
			if (menuItemFive != null)
			{
				menuItemFive.Click -= MenuItemFiveClick;
			}
			menuItemFive = value;
			if (menuItemFive != null)
			{
				menuItemFive.Click += MenuItemFiveClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripSeparator SeparatorTwo()
		{
			return separatorTwo;
		}

		/// <summary>
		/// Stores the separator only; replacing it does not take the old separator out of any
		/// menu's item list.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSeparatorTwo(ToolStripSeparator value)
		{
			separatorTwo = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemSix()
		{
			return menuItemSix;
		}

		/// <summary>
		/// Unlike most menu item setters, this one wires no Click handler, so replacing menuItemSix
		/// moves no subscription.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemSix(ToolStripMenuItem value)
		{
			menuItemSix = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemSeven()
		{
			return menuItemSeven;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemSeven(ToolStripMenuItem value)
		{
			// Same guarded pattern, bound to MenuItemSevenClick. The guard on the incoming value
			// also keeps a null argument from throwing when the handler is attached.
			if (menuItemSeven != null)
			{
				menuItemSeven.Click -= MenuItemSevenClick;
			}
			menuItemSeven = value;
			if (menuItemSeven != null)
			{
				menuItemSeven.Click += MenuItemSevenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemEight()
		{
			return menuItemEight;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemEight(ToolStripMenuItem value)
		{
			// Assigning a different instance for the same menu position leaves the old item in
			// whatever menu already contains it. Only the event subscription and this field move.
			if (menuItemEight != null)
			{
				menuItemEight.Click -= MenuItemEightClick;
			}
			menuItemEight = value;
			if (menuItemEight != null)
			{
				menuItemEight.Click += MenuItemEightClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemNine()
		{
			return menuItemNine;
		}

		/// <summary>
		/// Bound to MenuItemNineClick. As with every setter that moves a handler, the handler is on
		/// at most one item held by this field at a time.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemNine(ToolStripMenuItem value)
		{
			if (menuItemNine != null)
			{
				menuItemNine.Click -= MenuItemNineClick;
			}
			menuItemNine = value;
			if (menuItemNine != null)
			{
				menuItemNine.Click += MenuItemNineClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTen()
		{
			return menuItemTen;
		}

		/// <summary>
		/// Like SetMenuItemSix, this setter stores the item without subscribing to any of its
		/// events.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTen(ToolStripMenuItem value)
		{
			menuItemTen = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemEleven()
		{
			return menuItemEleven;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemEleven(ToolStripMenuItem value)
		{
			// Bound to MenuItemElevenClick. The order is detach, then assign, then attach;
			// reversing the first two would detach from the new item instead of the old one.
			if (menuItemEleven != null)
			{
				menuItemEleven.Click -= MenuItemElevenClick;
			}
			menuItemEleven = value;
			if (menuItemEleven != null)
			{
				menuItemEleven.Click += MenuItemElevenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwelve()
		{
			return menuItemTwelve;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwelve(ToolStripMenuItem value)
		{
			// Bound to MenuItemTwelveClick. Null in, null stored; the item passed last decides
			// which control raises the handler.
			if (menuItemTwelve != null)
			{
				menuItemTwelve.Click -= MenuItemTwelveClick;
			}
			menuItemTwelve = value;
			if (menuItemTwelve != null)
			{
				menuItemTwelve.Click += MenuItemTwelveClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemThirteen()
		{
			return menuItemThirteen;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemThirteen(ToolStripMenuItem value)
		{
			// Bound to MenuItemThirteenClick, following the same guarded swap as the other menu
			// items.
			if (menuItemThirteen != null)
			{
				menuItemThirteen.Click -= MenuItemThirteenClick;
			}
			menuItemThirteen = value;
			if (menuItemThirteen != null)
			{
				menuItemThirteen.Click += MenuItemThirteenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemFourteen()
		{
			return menuItemFourteen;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemFourteen(ToolStripMenuItem value)
		{
			// Bound to MenuItemFourteenClick. Because the setter is virtual, an override replaces
			// this wiring entirely unless it calls the base method.
			if (menuItemFourteen != null)
			{
				menuItemFourteen.Click -= MenuItemFourteenClick;
			}
			menuItemFourteen = value;
			if (menuItemFourteen != null)
			{
				menuItemFourteen.Click += MenuItemFourteenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemFifteen()
		{
			return menuItemFifteen;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemFifteen(ToolStripMenuItem value)
		{
			// Bound to MenuItemFifteenClick, with the same null handling on both the outgoing and
			// incoming item.
			if (menuItemFifteen != null)
			{
				menuItemFifteen.Click -= MenuItemFifteenClick;
			}
			menuItemFifteen = value;
			if (menuItemFifteen != null)
			{
				menuItemFifteen.Click += MenuItemFifteenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemSixteen()
		{
			return menuItemSixteen;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemSixteen(ToolStripMenuItem value)
		{
			// Bound to MenuItemSixteenClick; a repeated call with the same item leaves exactly one
			// subscription.
			if (menuItemSixteen != null)
			{
				menuItemSixteen.Click -= MenuItemSixteenClick;
			}
			menuItemSixteen = value;
			if (menuItemSixteen != null)
			{
				menuItemSixteen.Click += MenuItemSixteenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemSeventeen()
		{
			return menuItemSeventeen;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemSeventeen(ToolStripMenuItem value)
		{
			// Bound to MenuItemSeventeenClick, using the same detach-before-assign order.
			if (menuItemSeventeen != null)
			{
				menuItemSeventeen.Click -= MenuItemSeventeenClick;
			}
			menuItemSeventeen = value;
			if (menuItemSeventeen != null)
			{
				menuItemSeventeen.Click += MenuItemSeventeenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemEighteen()
		{
			return menuItemEighteen;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemEighteen(ToolStripMenuItem value)
		{
			// Bound to MenuItemEighteenClick, with the same guarded swap.
			if (menuItemEighteen != null)
			{
				menuItemEighteen.Click -= MenuItemEighteenClick;
			}
			menuItemEighteen = value;
			if (menuItemEighteen != null)
			{
				menuItemEighteen.Click += MenuItemEighteenClick;
			}
		}

		/// <summary>
		/// Returns the second context menu field, which may be null because its setter accepts any
		/// value.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ContextMenuStrip ContextMenuTwo()
		{
			return contextMenuTwo;
		}

		/// <summary>
		/// Only stores the strip; like SetContextMenuOne, it wires no events and attaches the menu
		/// to no control.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetContextMenuTwo(ContextMenuStrip value)
		{
			contextMenuTwo = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemNineteen()
		{
			return menuItemNineteen;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemNineteen(ToolStripMenuItem value)
		{
			// Bound to MenuItemNineteenClick, using the same guarded detach and attach as the
			// items above.
			if (menuItemNineteen != null)
			{
				menuItemNineteen.Click -= MenuItemNineteenClick;
			}
			menuItemNineteen = value;
			if (menuItemNineteen != null)
			{
				menuItemNineteen.Click += MenuItemNineteenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwenty()
		{
			return menuItemTwenty;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwenty(ToolStripMenuItem value)
		{
			// Bound to MenuItemTwentyClick. The detach uses the field's value before the
			// assignment, which is why it must come first.
			if (menuItemTwenty != null)
			{
				menuItemTwenty.Click -= MenuItemTwentyClick;
			}
			menuItemTwenty = value;
			if (menuItemTwenty != null)
			{
				menuItemTwenty.Click += MenuItemTwentyClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentyOne()
		{
			return menuItemTwentyOne;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentyOne(ToolStripMenuItem value)
		{
			// Bound to MenuItemTwentyOneClick, with the same pattern and null handling.
			if (menuItemTwentyOne != null)
			{
				menuItemTwentyOne.Click -= MenuItemTwentyOneClick;
			}
			menuItemTwentyOne = value;
			if (menuItemTwentyOne != null)
			{
				menuItemTwentyOne.Click += MenuItemTwentyOneClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripSeparator SeparatorThree()
		{
			return separatorThree;
		}

		/// <summary>
		/// Only stores the separator; no event is involved.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSeparatorThree(ToolStripSeparator value)
		{
			separatorThree = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentyTwo()
		{
			return menuItemTwentyTwo;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentyTwo(ToolStripMenuItem value)
		{
			// Bound to MenuItemTwentyTwoClick, using the same guarded swap.
			if (menuItemTwentyTwo != null)
			{
				menuItemTwentyTwo.Click -= MenuItemTwentyTwoClick;
			}
			menuItemTwentyTwo = value;
			if (menuItemTwentyTwo != null)
			{
				menuItemTwentyTwo.Click += MenuItemTwentyTwoClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentyThree()
		{
			return menuItemTwentyThree;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentyThree(ToolStripMenuItem value)
		{
			// Bound to MenuItemTwentyThreeClick; passing null leaves no item raising this handler
			// through this setter.
			if (menuItemTwentyThree != null)
			{
				menuItemTwentyThree.Click -= MenuItemTwentyThreeClick;
			}
			menuItemTwentyThree = value;
			if (menuItemTwentyThree != null)
			{
				menuItemTwentyThree.Click += MenuItemTwentyThreeClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentyFour()
		{
			return menuItemTwentyFour;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentyFour(ToolStripMenuItem value)
		{
			// Bound to MenuItemTwentyFourClick, with the same detach, assign, attach order.
			if (menuItemTwentyFour != null)
			{
				menuItemTwentyFour.Click -= MenuItemTwentyFourClick;
			}
			menuItemTwentyFour = value;
			if (menuItemTwentyFour != null)
			{
				menuItemTwentyFour.Click += MenuItemTwentyFourClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripSeparator SeparatorFour()
		{
			return separatorFour;
		}

		/// <summary>
		/// Only stores the separator.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSeparatorFour(ToolStripSeparator value)
		{
			separatorFour = value;
		}

		/// <summary>
		/// Returns the picture box currently held; it can be null after SetPreviewBox(null).
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual PictureBox PreviewBox()
		{
			return previewBox;
		}

		/// <summary>
		/// Four handlers move together here. The detach group and the attach group must list the
		/// same four events, or a replaced box keeps a stale subscription for any event missing
		/// from the detach group. Since each handler goes to a different event, the order within
		/// each group does not change which handler runs.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetPreviewBox(PictureBox value)
		{
			if (previewBox != null)
			{
				// All four are removed before the assignment, because afterwards the outgoing box
				// is no longer reachable through previewBox.
				previewBox.MouseDoubleClick -= PreviewBoxMouseDoubleClick;
				previewBox.VisibleChanged -= PreviewBoxVisibleChanged;
				previewBox.MouseLeave -= PreviewBoxMouseLeave;
				previewBox.MouseEnter -= PreviewBoxMouseEnter;
			}
			previewBox = value;
			if (previewBox != null)
			{
				// Attaching VisibleChanged here means any visibility change made on the new box
				// after this setter runs reaches PreviewBoxVisibleChanged, while changes made
				// before the call do not.
				previewBox.MouseDoubleClick += PreviewBoxMouseDoubleClick;
				previewBox.VisibleChanged += PreviewBoxVisibleChanged;
				previewBox.MouseLeave += PreviewBoxMouseLeave;
				previewBox.MouseEnter += PreviewBoxMouseEnter;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Splitter Splitter()
		{
			return splitter;
		}

		/// <summary>
		/// Only stores the splitter; replacing the reference does not change which splitter the
		/// form lays out.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSplitter(System.Windows.Forms.Splitter value)
		{
			splitter = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentyFive()
		{
			return menuItemTwentyFive;
		}

		/// <summary>
		/// Bound to MenuItemTwentyFiveClick, using the same guarded swap as the other menu items.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentyFive(ToolStripMenuItem value)
		{
			if (menuItemTwentyFive != null)
			{
				menuItemTwentyFive.Click -= MenuItemTwentyFiveClick;
			}
			menuItemTwentyFive = value;
			if (menuItemTwentyFive != null)
			{
				menuItemTwentyFive.Click += MenuItemTwentyFiveClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentySix()
		{
			return menuItemTwentySix;
		}

		/// <summary>
		/// Bound to MenuItemTwentySixClick, with null and repeated values handled the same way as
		/// in SetMenuItemOne.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentySix(ToolStripMenuItem value)
		{
			if (menuItemTwentySix != null)
			{
				menuItemTwentySix.Click -= MenuItemTwentySixClick;
			}
			menuItemTwentySix = value;
			if (menuItemTwentySix != null)
			{
				menuItemTwentySix.Click += MenuItemTwentySixClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentySeven()
		{
			return menuItemTwentySeven;
		}

		/// <summary>
		/// Bound to MenuItemTwentySevenClick.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentySeven(ToolStripMenuItem value)
		{
			if (menuItemTwentySeven != null)
			{
				menuItemTwentySeven.Click -= MenuItemTwentySevenClick;
			}
			menuItemTwentySeven = value;
			if (menuItemTwentySeven != null)
			{
				menuItemTwentySeven.Click += MenuItemTwentySevenClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripSeparator SeparatorFive()
		{
			return separatorFive;
		}

		/// <summary>
		/// Only stores the separator.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSeparatorFive(ToolStripSeparator value)
		{
			separatorFive = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentyEight()
		{
			return menuItemTwentyEight;
		}

		/// <summary>
		/// Bound to MenuItemTwentyEightClick, using the same detach-before-assign order.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentyEight(ToolStripMenuItem value)
		{
			if (menuItemTwentyEight != null)
			{
				menuItemTwentyEight.Click -= MenuItemTwentyEightClick;
			}
			menuItemTwentyEight = value;
			if (menuItemTwentyEight != null)
			{
				menuItemTwentyEight.Click += MenuItemTwentyEightClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemTwentyNine()
		{
			return menuItemTwentyNine;
		}

		/// <summary>
		/// Bound to MenuItemTwentyNineClick.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemTwentyNine(ToolStripMenuItem value)
		{
			if (menuItemTwentyNine != null)
			{
				menuItemTwentyNine.Click -= MenuItemTwentyNineClick;
			}
			menuItemTwentyNine = value;
			if (menuItemTwentyNine != null)
			{
				menuItemTwentyNine.Click += MenuItemTwentyNineClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripMenuItem MenuItemThirty()
		{
			return menuItemThirty;
		}

		/// <summary>
		/// Bound to MenuItemThirtyClick. The incoming null check keeps SetMenuItemThirty(null) from
		/// throwing.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMenuItemThirty(ToolStripMenuItem value)
		{
			if (menuItemThirty != null)
			{
				menuItemThirty.Click -= MenuItemThirtyClick;
			}
			menuItemThirty = value;
			if (menuItemThirty != null)
			{
				menuItemThirty.Click += MenuItemThirtyClick;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ToolStripSeparator SeparatorSix()
		{
			return separatorSix;
		}

		/// <summary>
		/// Only stores the separator.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSeparatorSix(ToolStripSeparator value)
		{
			separatorSix = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual SplitContainer SplitPanels()
		{
			return splitPanels;
		}

		/// <summary>
		/// Only the field changes. Replacing the reference does not move child controls between
		/// containers or change what is on screen.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSplitPanels(SplitContainer value)
		{
			splitPanels = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual Panel MainPanel()
		{
			return mainPanel;
		}

		/// <summary>
		/// As with the split container, assigning a new panel leaves the form's control tree as it
		/// was.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetMainPanel(Panel value)
		{
			mainPanel = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual Label StatusLabel()
		{
			return statusLabel;
		}

		/// <summary>
		/// Only stores the label. Code that writes status text through StatusLabel() reaches the
		/// new label, while the old one keeps the text it last showed.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetStatusLabel(Label value)
		{
			statusLabel = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ComboBox FirstComboBox()
		{
			return firstComboBox;
		}

		/// <summary>
		/// SelectedIndexChanged is moved here, not Click. Setting SelectedIndex on the new box
		/// after this setter runs calls FirstComboBoxSelectedIndexChanged, but setting it before
		/// the call does not.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetFirstComboBox(ComboBox value)
		{
			if (firstComboBox != null)
			{
				firstComboBox.SelectedIndexChanged -= FirstComboBoxSelectedIndexChanged;
			}
			firstComboBox = value;
			if (firstComboBox != null)
			{
				firstComboBox.SelectedIndexChanged += FirstComboBoxSelectedIndexChanged;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual Label SecondLabel()
		{
			return secondLabel;
		}

		/// <summary>
		/// Only stores the label; no event is wired.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSecondLabel(Label value)
		{
			secondLabel = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual Label ThirdLabel()
		{
			return thirdLabel;
		}

		/// <summary>
		/// Only stores the label.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetThirdLabel(Label value)
		{
			thirdLabel = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ComboBox SecondComboBox()
		{
			return secondComboBox;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetSecondComboBox(ComboBox value)
		{
			// Guarded the same way as SetFirstComboBox. The outgoing box keeps its items and
			// selection; only the subscription and the field move.
			if (secondComboBox != null)
			{
				secondComboBox.SelectedIndexChanged -= SecondComboBoxSelectedIndexChanged;
			}
			secondComboBox = value;
			if (secondComboBox != null)
			{
				secondComboBox.SelectedIndexChanged += SecondComboBoxSelectedIndexChanged;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual Label FourthLabel()
		{
			return fourthLabel;
		}

		/// <summary>
		/// Only stores the label.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetFourthLabel(Label value)
		{
			fourthLabel = value;
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ComboBox ThirdComboBox()
		{
			return thirdComboBox;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetThirdComboBox(ComboBox value)
		{
			// Bound to ThirdComboBoxSelectedIndexChanged. Passing the same box again leaves one
			// subscription, not two.
			if (thirdComboBox != null)
			{
				thirdComboBox.SelectedIndexChanged -= ThirdComboBoxSelectedIndexChanged;
			}
			thirdComboBox = value;
			if (thirdComboBox != null)
			{
				thirdComboBox.SelectedIndexChanged += ThirdComboBoxSelectedIndexChanged;
			}
		}

		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual Label FifthLabel()
		{
			return fifthLabel;
		}

		/// <summary>
		/// Only stores the label.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual void SetFifthLabel(Label value)
		{
			fifthLabel = value;
		}

		/// <summary>
		/// Returns the comboBoxRow8 field as it stands, which can be null like the other control
		/// fields.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual ComboBox FourthComboBox()
		{
			return comboBoxRow8;
		}
	}
}
