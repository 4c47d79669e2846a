/*
 * Lets the user tune the brightness, contrast, saturation and gamma of the photo in m_file,
 * redrawing the preview whenever a slider moves, and writes the adjusted photo back to that file
 * on OK. Each slider is paired with a number box that mirrors it. Adjustment turns the four slider
 * values into one colour matrix plus a gamma setting. Draw paints a source image through those
 * settings, both for the preview (from original into the picture box's image) and for the
 * full-size photo saved by OK_Button_Click.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;

/// <summary>
/// Brightness, contrast, saturation and gamma of a photo, previewed live; OK writes the photo.
/// </summary>
public sealed partial class ColorAdjustForm
{
	internal PictureBox PictureBox1
	{
		get { return _PictureBox1; }
	}

	internal Panel Panel1
	{
		get { return _Panel1; }
	}

	private void InitializeComponent()
	{
		components = new System.ComponentModel.Container();
		_PictureBox1 = new PictureBox { Dock = DockStyle.Fill, SizeMode = PictureBoxSizeMode.Zoom, BackColor = Color.Black };
		_Panel1 = new Panel { Dock = DockStyle.Right, Width = 240, Padding = new Padding(8) };
		_OK_Button = new Button { Text = "OK", Location = new Point(8, 300), Size = new Size(67, 23) };
		_Cancel_Button = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(81, 300), Size = new Size(67, 23) };
		_Reset_Button = new Button { Text = "Reset", Location = new Point(154, 300), Size = new Size(67, 23) };
		int top = 8;
		Func<string, Label> row = text => {
			Label caption = new Label { Text = text, Location = new Point(8, top), AutoSize = true };
			_Panel1.Controls.Add(caption);
			top += 70;
			return caption;
		};
		_labelBright = row("Brightness");
		_labelContrast = row("Contrast");
		_labelSat = row("Saturation");
		_labelGamma = row("Gamma (%)");
		_sliderBright = Slider(_labelBright, -100, 100, 0, out _numBright);
		_sliderContrast = Slider(_labelContrast, -100, 100, 0, out _numContrast);
		_sliderSat = Slider(_labelSat, -100, 100, 0, out _numSat);
		_sliderGamma = Slider(_labelGamma, 10, 500, 100, out _numGamma);
		_OK_Button.Click += OK_Button_Click;
		_Reset_Button.Click += Reset_Button_Click;
		_Panel1.Controls.AddRange(new Control[] { _OK_Button, _Cancel_Button, _Reset_Button });
		AcceptButton = _OK_Button;
		CancelButton = _Cancel_Button;
		ClientSize = new Size(880, 520);
		Controls.Add(_PictureBox1);
		Controls.Add(_Panel1);
		StartPosition = FormStartPosition.CenterParent;
		Text = "Adjust Colours";
	}

	/// <summary>
	/// A slider under its caption with a number box beside it; either one moves the other and the preview.
	/// </summary>
	private TrackBar Slider(Label caption, int minimum, int maximum, int value, out NumericUpDown number)
	{
		TrackBar slider = new TrackBar { Minimum = minimum, Maximum = maximum, Value = value, TickStyle = TickStyle.None,
			Location = new Point(8, caption.Bottom + 4), Width = 150 };
		NumericUpDown box = new NumericUpDown { Minimum = minimum, Maximum = maximum, Value = value, Location = new Point(164, caption.Bottom + 4), Width = 60 };
		// Only the slider's handler redraws. A box edit sets the slider, whose ValueChanged then
		// redraws, so each change gives one redraw. Copying the value back into the box raises no
		// further event, because the value is already equal.
		slider.ValueChanged += (sender, e) => { box.Value = slider.Value; computeBrightness(); };
		box.ValueChanged += (sender, e) => slider.Value = (int)box.Value;
		_Panel1.Controls.Add(slider);
		_Panel1.Controls.Add(box);
		number = box;
		return slider;
	}

	/// <summary>
	/// Contrast around middle grey, then brightness, after the saturation mix; gamma on top.
	/// </summary>
	private ImageAttributes Adjustment()
	{
		// Slider values -100 to 100 give a contrast factor from 0 to 2. The offset keeps mid grey
		// fixed: at contrast 50 the factor is 1.5, the offset is 0.5 × (1 − 1.5) = −0.25, and 0.5
		// × 1.5 − 0.25 = 0.5.
		float contrast = 1f + _sliderContrast.Value / 100f;
		float offset = _sliderBright.Value / 100f + 0.5f * (1f - contrast);
		float[][] saturation = PhotoStamper.AdjustWindow.GetSaturationMatrix(_sliderSat.Value);
		float[][] matrix = new float[5][];
		for (int i = 0; i < 5; i++)
		{
			matrix[i] = new float[5];
			for (int j = 0; j < 3; j++)
			{
				// Rows 0 to 2 hold the saturation mix scaled by contrast, row 3 passes alpha
				// through, and row 4 is the translation row that adds the offset to red, green and
				// blue.
				matrix[i][j] = i < 3 ? saturation[i][j] * contrast : (i == 4 ? offset : 0f);
			}
			matrix[i][3] = i == 3 ? 1f : 0f;
			matrix[i][4] = i == 4 ? 1f : 0f;
		}
		ImageAttributes attributes = new ImageAttributes();
		attributes.SetColorMatrix(new ColorMatrix(matrix));
		// The percentage is inverted: slider 200 gives a gamma of 0.5, and 100 gives 1, which
		// leaves the image unchanged.
		attributes.SetGamma(100f / _sliderGamma.Value);
		return attributes;
	}

	private static void Draw(Image source, Image target, ImageAttributes attributes)
	{
		using (Graphics g = Graphics.FromImage(target))
		{
			g.DrawImage(source, new Rectangle(0, 0, target.Width, target.Height), 0, 0, source.Width, source.Height, GraphicsUnit.Pixel, attributes);
		}
	}

	private void computeBrightness()
	{
		if (dontUpdate || original == null)
		{
			return;
		}
		Draw(original, PictureBox1.Image, Adjustment());
		PictureBox1.Invalidate();
	}

	private void Reset_Button_Click(object sender, EventArgs e)
	{
		// Without this flag, each of the four assignments would redraw the preview; with it there
		// is only the single redraw below.
		dontUpdate = true;
		_sliderBright.Value = 0;
		_sliderContrast.Value = 0;
		_sliderSat.Value = 0;
		_sliderGamma.Value = 100;
		dontUpdate = false;
		computeBrightness();
	}

	/// <summary>
	/// Writes the whole photo, upright, with the adjustment and its EXIF data; Yes tells the caller.
	/// </summary>
	private void OK_Button_Click(object sender, EventArgs e)
	{
		using (MemoryStream stream = PhotoStamper.PhotoStamper.loadImageInMemory(m_file))
		using (Bitmap photo = new Bitmap(stream))
		{
			ExifLib.Exif exif = new ExifLib.Exif(photo);
			// The photo is turned upright and its orientation tag reset before the property items
			// are read, so the saved copy carries the reset tag.
			PhotoStamper.PhotoStamper.fixOrientation(photo, exif.Orientation);
			exif.ResetOrientation();
			ExifLib.Exif.PropertyItems items = exif.GetPropertyItems();
			using (Bitmap adjusted = new Bitmap(photo.Width, photo.Height, PixelFormat.Format24bppRgb))
			{
				Draw(photo, adjusted, Adjustment());
				items.SetPropertyItems(adjusted);
				PhotoStamper.PhotoStamper.SaveJPEG(adjusted, m_file, items.Quality);
			}
		}
		DialogResult = DialogResult.Yes;
		Close();
	}
}
