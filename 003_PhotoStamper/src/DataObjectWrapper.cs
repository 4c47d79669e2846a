/*
 * Wraps a data object, given either as a Windows Forms DataObject or as a raw COM pointer, and
 * reads the formats it offers into the formats list. The first constructor reads formats first and
 * then asks for a COM interface pointer. The second constructor tries the native OLE interface,
 * then falls back to the Forms IDataObject interface.
 */
using System.IO;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Collections;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;

public sealed partial class DataObjectWrapper
{
	private IntPtr comPointer;

	private ArrayList formats;

	private bool isValid;

	private MemoryStream stream;

	private bool usesFormsDataObject;

	private IDataObject formsDataObject;

	private OleNativeMethods.IDataObject nativeDataObject;

	public DataObjectWrapper(ref DataObject dataObject)
	{
		this.formats = new ArrayList();
		this.isValid = false;
		this.usesFormsDataObject = false;
		this.formsDataObject = dataObject;
		this.ReadFormats(dataObject);
		// The COM pointer is requested only when isValid is true after ReadFormats.
		if (this.isValid)
		{
			try
			{
				// If this fails, the catch resets the wrapper to a zero pointer, an empty format
				// list and isValid false.
				this.comPointer = Marshal.GetComInterfaceForObject(dataObject, Type.GetTypeFromCLSID(new Guid(ClassIdLookup.Lookup(-1595338691)), true));
			}
			catch (Exception projectError)
			{
				ProjectData.SetProjectError(projectError);
				this.comPointer = IntPtr.Zero;
				this.formats = new ArrayList();
				this.isValid = false;
				ProjectData.ClearProjectError();
			}
		}
	}

	public DataObjectWrapper(ref IntPtr pointer)
	{
		this.formats = new ArrayList();
		this.isValid = false;
		this.usesFormsDataObject = false;
		this.comPointer = pointer;
		bool flag = false;
		try
		{
			// Failure here sets flag, which starts the Forms-interface fallback below.
			this.nativeDataObject = (OleNativeMethods.IDataObject)Marshal.GetTypedObjectForIUnknown(pointer, typeof(OleNativeMethods.IDataObject));
		}
		catch (Exception projectError)
		{
			ProjectData.SetProjectError(projectError);
			flag = true;
			ProjectData.ClearProjectError();
		}
		if (flag)
		{
			try
			{
				this.formsDataObject = (IDataObject)Marshal.GetTypedObjectForIUnknown(pointer, typeof(IDataObject));
				this.usesFormsDataObject = true;
			}
			catch (Exception projectError2)
			{
				ProjectData.SetProjectError(projectError2);
				this.usesFormsDataObject = false;
				ProjectData.ClearProjectError();
			}
		}
		if (this.usesFormsDataObject)
		{
			this.ReadFormats(this.formsDataObject);
		}
		else
		{
			if (flag)
			{
				// Both casts failed, so the wrapper keeps an empty format list and isValid stays
				// false.
				return;
			}
			this.ReadFormats(this.nativeDataObject);
		}
	}
}
