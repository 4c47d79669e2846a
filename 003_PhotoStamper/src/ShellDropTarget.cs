/*
 * Handles OLE drag and drop over a photo list by passing each drag on to the shell drop target
 * that CShItem.GetDropTargetOf returns for a value taken from PhotoStamper.objPhotoStamper and
 * this control. DragEnter keeps the raw data-object pointer with an added reference, wraps it, and
 * raises the DragEnter handlers if the wrapper's bdo() accepts it. On every DragOver the previous
 * shell target is dropped, a new one is looked up, and DragEnter and DragOver are replayed on it.
 * DragLeave and DragDrop release both the shell target and the added reference. DragDrop raises
 * the drop handlers with the items kept at DragEnter.
 */
using Microsoft.VisualBasic;
using System;
using System.Collections;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;

public sealed class ShellDropTarget : OleNativeMethods.IDropTarget
{
	public delegate void DragEnterHandler(ArrayList items, IntPtr dataObject, int keyState, int effect);

	public delegate void DragOverHandler(object sender, Point point, int keyState, int effect);

	public delegate void DragLeaveHandler();

	public delegate void DropHandler(ArrayList items, int keyState, int effect);

	private Control control;

	/// <summary>
	/// The effect mask from DragEnter, or 0 when the data was rejected. Each DragOver hands it to
	/// the new shell target as the starting effect.
	/// </summary>
	private int allowedEffect;

	private int refCount;

	/// <summary>
	/// Raw pointer held with one extra reference from DragEnter until DragLeave or DragDrop
	/// releases it.
	/// </summary>
	private IntPtr dataObjectPtr;

	/// <summary>
	/// The shell target for the current position; it is replaced on each DragOver.
	/// </summary>
	private OleNativeMethods.IDropTarget dropTarget;

	private ArrayList items;

	private DataObjectWrapper dataObject;

	private ShellDropTarget.DragEnterHandler dragEnterHandler;

	private ShellDropTarget.DragOverHandler dragOverHandler;

	private ShellDropTarget.DragLeaveHandler dragLeaveHandler;

	private ShellDropTarget.DropHandler dropHandler;

	public ShellDropTarget(PhotoListView a)
	{
		this.control = a;
	}

	/// <summary>
	/// Each Add/Remove pair combines or removes delegates under a lock on this instance. A null
	/// result means no handler is raised.
	/// </summary>
	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	public void AddDragEnterHandler(ShellDropTarget.DragEnterHandler a)
	{
		this.dragEnterHandler = (ShellDropTarget.DragEnterHandler)Delegate.Combine(this.dragEnterHandler, a);
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	public void RemoveDragEnterHandler(ShellDropTarget.DragEnterHandler a)
	{
		this.dragEnterHandler = (ShellDropTarget.DragEnterHandler)Delegate.Remove(this.dragEnterHandler, a);
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	public void AddDragOverHandler(ShellDropTarget.DragOverHandler a)
	{
		this.dragOverHandler = (ShellDropTarget.DragOverHandler)Delegate.Combine(this.dragOverHandler, a);
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	public void RemoveDragOverHandler(ShellDropTarget.DragOverHandler a)
	{
		this.dragOverHandler = (ShellDropTarget.DragOverHandler)Delegate.Remove(this.dragOverHandler, a);
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	public void AddDragLeaveHandler(ShellDropTarget.DragLeaveHandler a)
	{
		this.dragLeaveHandler = (ShellDropTarget.DragLeaveHandler)Delegate.Combine(this.dragLeaveHandler, a);
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	public void RemoveDragLeaveHandler(ShellDropTarget.DragLeaveHandler a)
	{
		this.dragLeaveHandler = (ShellDropTarget.DragLeaveHandler)Delegate.Remove(this.dragLeaveHandler, a);
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	public void AddDropHandler(ShellDropTarget.DropHandler a)
	{
		this.dropHandler = (ShellDropTarget.DropHandler)Delegate.Combine(this.dropHandler, a);
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	public void RemoveDropHandler(ShellDropTarget.DropHandler a)
	{
		this.dropHandler = (ShellDropTarget.DropHandler)Delegate.Remove(this.dropHandler, a);
	}

	private void ReleaseDropTarget()
	{
		// The target gets DragLeave before it is released. The field is then cleared, so a second
		// call does nothing.
		if (!Information.IsNothing(this.dropTarget))
		{
			this.dropTarget.DragLeave();
			Marshal.ReleaseComObject(this.dropTarget);
			this.dropTarget = null;
		}
	}

	public int DragEnter(IntPtr a, int b, OleNativeMethods.IDataObject2 g, ref int x)
	{
		this.allowedEffect = x;
		this.dataObjectPtr = a;
		checked
		{
			// The added reference keeps the data object alive after this call returns, because
			// later DragOver calls pass the same pointer on.
			this.refCount = (int)Marshal.AddRef(this.dataObjectPtr);
			this.dataObject = new DataObjectWrapper(ref a);
			if (this.dataObject.bdo())
			{
				this.items = this.dataObject.bdn();
				if (this.dragEnterHandler != null)
				{
					this.dragEnterHandler(this.items, a, b, x);
				}
			}
			else
			{
				// Data the wrapper rejects gets no effect, here and on every DragOver, so the cursor
				// shows that dropping is refused.
				x = 0;
				this.allowedEffect = 0;
			}
			return 0;
		}
	}

	public int DragOver(int a, OleNativeMethods.IDataObject2 b, ref int g)
	{
		// The target is looked up again on every move; the earlier one gets its DragLeave and is
		// released first.
		this.ReleaseDropTarget();
		this.dropTarget = PhotoStamper.CShItem.GetDropTargetOf(PhotoStamper.PhotoStamper.objPhotoStamper.GetExpTree1().er(), this.control);
		if (!Information.IsNothing(this.dropTarget))
		{
			g = this.allowedEffect;
			// The target is new on every move, so it must see DragEnter before DragOver. A failing
			// HRESULT from either call is thrown as an exception.
			int hr = this.dropTarget.DragEnter(this.dataObjectPtr, a, b, ref g);
			if (hr == 0)
			{
				hr = this.dropTarget.DragOver(a, b, ref g);
			}
			if (hr != 0)
			{
				Marshal.ThrowExceptionForHR(hr);
			}
		}
		else
		{
			g = 0;
		}
		return 0;
	}

	/// <summary>
	/// Clears the stored effect, the shell target and the data-object reference before raising the
	/// DragLeave handlers.
	/// </summary>
	public int DragLeave()
	{
		this.allowedEffect = 0;
		this.ReleaseDropTarget();
		this.refCount = Marshal.Release(this.dataObjectPtr);
		this.dataObjectPtr = IntPtr.Zero;
		this.refCount = 0;
		this.dataObject = null;
		if (this.dragLeaveHandler != null)
		{
			this.dragLeaveHandler();
		}
		return 0;
	}

	/// <summary>
	/// Without a current shell target the drop is not forwarded and no drop handler runs. Otherwise
	/// x returns the target's chosen effect, and that effect is passed to the handlers.
	/// </summary>
	public int DragDrop(IntPtr a, int b, OleNativeMethods.IDataObject2 g, ref int x)
	{
		if (!Information.IsNothing(this.dropTarget))
		{
			this.dropTarget.DragDrop(a, b, g, ref x);
			if (this.dropHandler != null)
			{
				this.dropHandler(this.items, b, x);
			}
		}
		this.ReleaseDropTarget();
		Marshal.Release(this.dataObjectPtr);
		this.dataObjectPtr = IntPtr.Zero;
		return 0;
	}
}
