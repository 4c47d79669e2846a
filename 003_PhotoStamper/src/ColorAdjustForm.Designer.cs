using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

[DesignerGenerated()]
public sealed partial class ColorAdjustForm : Form
{
	private IContainer components;

	[AccessedThroughProperty("TableLayoutPanel1")]
	private TableLayoutPanel _TableLayoutPanel1;

	[AccessedThroughProperty("OK_Button")]
	private Button _OK_Button;

	[AccessedThroughProperty("Cancel_Button")]
	private Button _Cancel_Button;

	[AccessedThroughProperty("Panel1")]
	private Panel _Panel1;

	[AccessedThroughProperty("numContrast")]
	private NumericUpDown _numContrast;

	[AccessedThroughProperty("labelSat")]
	private Label _labelSat;

	[AccessedThroughProperty("labelBright")]
	private Label _labelBright;

	[AccessedThroughProperty("sliderBright")]
	private TrackBar _sliderBright;

	[AccessedThroughProperty("labelContrast")]
	private Label _labelContrast;

	[AccessedThroughProperty("sliderContrast")]
	private TrackBar _sliderContrast;

	[AccessedThroughProperty("sliderSat")]
	private TrackBar _sliderSat;

	[AccessedThroughProperty("labelGamma")]
	private Label _labelGamma;

	[AccessedThroughProperty("sliderGamma")]
	private TrackBar _sliderGamma;

	[AccessedThroughProperty("numBright")]
	private NumericUpDown _numBright;

	[AccessedThroughProperty("numGamma")]
	private NumericUpDown _numGamma;

	[AccessedThroughProperty("numSat")]
	private NumericUpDown _numSat;

	[AccessedThroughProperty("PictureBox1")]
	private PictureBox _PictureBox1;

	[AccessedThroughProperty("imageList")]
	private ImageList _imageList;

	[AccessedThroughProperty("numHue")]
	private NumericUpDown _numHue;

	[AccessedThroughProperty("sliderRed")]
	private TrackBar _sliderRed;

	[AccessedThroughProperty("sliderHue")]
	private TrackBar _sliderHue;

	[AccessedThroughProperty("sliderBlue")]
	private TrackBar _sliderBlue;

	[AccessedThroughProperty("sliderGreen")]
	private TrackBar _sliderGreen;

	[AccessedThroughProperty("numRed")]
	private NumericUpDown _numRed;

	[AccessedThroughProperty("numGreen")]
	private NumericUpDown _numGreen;

	[AccessedThroughProperty("numBlue")]
	private NumericUpDown _numBlue;

	[AccessedThroughProperty("Label1")]
	private Label _Label1;

	[AccessedThroughProperty("Label2")]
	private Label _Label2;

	[AccessedThroughProperty("Label3")]
	private Label _Label3;

	[AccessedThroughProperty("Label4")]
	private Label _Label4;

	[AccessedThroughProperty("RadioButtonGrayscale")]
	private RadioButton _RadioButtonGrayscale;

	[AccessedThroughProperty("RadioButtonColor")]
	private RadioButton _RadioButtonColor;

	[AccessedThroughProperty("RadioButtonNegative")]
	private RadioButton _RadioButtonNegative;

	[AccessedThroughProperty("RadioButtonSepia")]
	private RadioButton _RadioButtonSepia;

	[AccessedThroughProperty("CheckBoxG")]
	private CheckBox _CheckBoxG;

	[AccessedThroughProperty("CheckBoxR")]
	private CheckBox _CheckBoxR;

	[AccessedThroughProperty("CheckBoxB")]
	private CheckBox _CheckBoxB;

	[AccessedThroughProperty("Label7")]
	private Label _Label7;

	[AccessedThroughProperty("Label6")]
	private Label _Label6;

	[AccessedThroughProperty("Label5")]
	private Label _Label5;

	[AccessedThroughProperty("Panel2")]
	private Panel _Panel2;

	[AccessedThroughProperty("Panel3")]
	private Panel _Panel3;

	[AccessedThroughProperty("Reset_Button")]
	private Button _Reset_Button;

	[AccessedThroughProperty("HelpProvider1")]
	private HelpProvider _HelpProvider1;

	private string m_file;

	private Bitmap original;

	private bool dontUpdate;

	public ColorAdjustForm(string fileName)
	{
		this.dontUpdate = false;
		this.InitializeComponent();
		this.m_file = fileName;
		MemoryStream memoryStream = PhotoStamper.PhotoStamper.loadImageInMemory(fileName);
		Bitmap bitmap = (Bitmap)Image.FromStream(memoryStream);
		OrientationReader orientationReader = new OrientationReader(bitmap);
		PhotoStamper.PhotoStamper.fixOrientation(bitmap, orientationReader.GetOrientation());
		double num = (double)bitmap.Width / (double)bitmap.Height;
		checked
		{
			this.Width = Math.Min(checked(this.Width - this.ClientRectangle.Width + bitmap.Width + this.Panel1.Width), Screen.GetWorkingArea((Control)this).Width);
			this.Height = (int)Math.Round(Math.Min((double)checked(this.Height - this.ClientRectangle.Height) + (double)checked(this.ClientRectangle.Width - this.Panel1.Width) / num, (double)Screen.GetWorkingArea((Control)this).Height));
			this.Width = (int)Math.Round(Math.Min((double)checked(this.Width - this.ClientRectangle.Width) + (double)this.ClientRectangle.Height * num + (double)this.Panel1.Width, (double)Screen.GetWorkingArea((Control)this).Width));
			this.original = new Bitmap((Image)bitmap, this.PictureBox1.ClientSize);
			Bitmap image = new Bitmap(this.original.Width, this.original.Height);
			this.PictureBox1.Image = (Image)image;
			memoryStream.Close();
			bitmap.Dispose();
			this.computeBrightness();
		}
	}

	[DebuggerNonUserCode()]
	protected override void Dispose(bool disposing)
	{
		if (disposing && this.components != null)
		{
			this.components.Dispose();
		}
		base.Dispose(disposing);
	}
}
