/*
 * A custom message box: the constructor sets the caption and icon, sizes the message label to its
 * measured text, and aligns the icon and label vertically against each other. It then shows and
 * centres only the buttons whose flags are set. Each button click, and Escape, stores a
 * DialogChoice in result and closes the form. ShowMessage builds the dialog, shows it modally,
 * reads result and disposes it. The button setter methods move the Click handler from the old
 * button to the new one, so InitializeComponent must create the buttons through them for clicks to
 * reach the handlers.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

[Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
public sealed partial class MessageDialog : Form
{
	private IContainer components;

	[AccessedThroughProperty("OK_Button")]
	private Button okButton;

	[AccessedThroughProperty("Cancel_Button")]
	private Button cancelButton;

	[AccessedThroughProperty("NoAll_Button")]
	private Button noAllButton;

	[AccessedThroughProperty("YesAll_Button")]
	private Button yesAllButton;

	[AccessedThroughProperty("Yes_Button")]
	private Button yesButton;

	[AccessedThroughProperty("No_Button")]
	private Button noButton;

	[AccessedThroughProperty("PictureBox1")]
	private PictureBox iconBox;

	[AccessedThroughProperty("Panel1")]
	private Panel buttonPanel;

	[AccessedThroughProperty("Panel2")]
	private Panel iconPanel;

	[AccessedThroughProperty("Panel3")]
	private Panel messagePanel;

	[AccessedThroughProperty("Label1")]
	private Label messageLabel;

	/// <summary>
	/// Holds the answer that ShowMessage returns; each close path sets it before calling Close.
	/// </summary>
	private MessageDialog.DialogChoice result;

	public MessageDialog(string message, string caption, MessageDialog.MessageIcon icon, MessageDialog.DialogChoice buttonFlags, byte defaultButton)
	{
		// InitializeComponent sets KeyPreview, so this handler sees Escape even while a button has
		// focus.
		base.KeyDown += new KeyEventHandler(this.MessageDialog_KeyDown);
		// Closing the window without a button, for example with the title-bar close box, therefore
		// returns Cancel.
		this.result = MessageDialog.DialogChoice.Cancel;
		this.InitializeComponent();
		this.Text = caption;
		// An icon value with no case here leaves the picture box without an image.
		switch (icon)
		{
			case MessageDialog.MessageIcon.Application:
				this.IconBox().Image = System.Drawing.SystemIcons.Application.ToBitmap();
				break;
			case MessageDialog.MessageIcon.Asterisk:
				this.IconBox().Image = System.Drawing.SystemIcons.Asterisk.ToBitmap();
				break;
			case MessageDialog.MessageIcon.Error:
				this.IconBox().Image = System.Drawing.SystemIcons.Error.ToBitmap();
				break;
			case MessageDialog.MessageIcon.Exclamation:
				this.IconBox().Image = System.Drawing.SystemIcons.Exclamation.ToBitmap();
				break;
			case MessageDialog.MessageIcon.Hand:
				this.IconBox().Image = System.Drawing.SystemIcons.Hand.ToBitmap();
				break;
			case MessageDialog.MessageIcon.Information:
				this.IconBox().Image = System.Drawing.SystemIcons.Information.ToBitmap();
				break;
			case MessageDialog.MessageIcon.Question:
				this.IconBox().Image = System.Drawing.SystemIcons.Question.ToBitmap();
				break;
			case MessageDialog.MessageIcon.Warning:
				this.IconBox().Image = System.Drawing.SystemIcons.Warning.ToBitmap();
				break;
			case MessageDialog.MessageIcon.WinLogo:
				this.IconBox().Image = System.Drawing.SystemIcons.WinLogo.ToBitmap();
				break;
			case MessageDialog.MessageIcon.Custom:
				this.IconBox().Image = IconResources.CustomImage();
				break;
		}
		checked
		{
			this.MessageLabel().Text = message;
			string text = this.MessageLabel().Text;
			Font font = this.MessageLabel().Font;
			// Text wraps within two thirds of the working-area width and is capped at 500 high; on
			// a 1920-wide work area the limit is 1280 wide.
			SizeF maxSize = new SizeF((float)((double)(Screen.GetWorkingArea(this).Width * 2) / 3.0), 500f);
			// Reading Handle creates the label's window if needed, so the measuring Graphics
			// matches the label's device; it is disposed right after use.
			Graphics graphics = Graphics.FromHwnd(this.MessageLabel().Handle);
			SizeF textSize = graphics.MeasureString(text, font, maxSize);
			graphics.Dispose();
			this.MessageLabel().Size = Size.Round(textSize);
			// Size.Round can round a width such as 100.4 down to 100, so one pixel is added to
			// keep the last characters from clipping.
			this.MessageLabel().Width++;
			// Half the height difference between icon and text, used to centre the shorter one
			// against the taller. Icon 32 and text 13 give 9.5, which Math.Round makes 10, so the
			// label moves 10 below the icon top. Text 60 high gives -14, so the icon moves 14
			// below the label top. An offset of 0 takes the else branch, which lines the icon up
			// with the label.
			int offset = (int)Math.Round((double)((float)(this.IconBox().Height - textSize.Height) / 2f));
			if (offset > 0)
			{
				this.MessageLabel().Top = this.IconBox().Top + offset;
			}
			else
			{
				this.IconBox().Top = this.MessageLabel().Top - offset;
			}
			byte firstIndex = 0;
			// The order of the Add calls sets the left-to-right order OK, Yes, Yes to all, No, No
			// to all, Cancel. defaultButton counts positions in this order.
			ArrayList buttons = new ArrayList();
			if ((buttonFlags & MessageDialog.DialogChoice.OK) != 0)
			{
				buttons.Add(this.OkButton());
			}
			if ((buttonFlags & MessageDialog.DialogChoice.Yes) != 0)
			{
				buttons.Add(this.YesButton());
			}
			if ((buttonFlags & MessageDialog.DialogChoice.YesToAll) != 0)
			{
				buttons.Add(this.YesAllButton());
			}
			if ((buttonFlags & MessageDialog.DialogChoice.No) != 0)
			{
				buttons.Add(this.NoButton());
			}
			if ((buttonFlags & MessageDialog.DialogChoice.NoToAll) != 0)
			{
				buttons.Add(this.NoAllButton());
			}
			if ((buttonFlags & MessageDialog.DialogChoice.Cancel) != 0)
			{
				buttons.Add(this.CancelButton());
			}
			// Each button is laid out 66 wide with a 6 gap, so three buttons need 66*3 + 6*2 =
			// 210; with no flags set this gives -6 and the loop below shows no button.
			short buttonsWidth = (short)(66 * buttons.Count + 6 * (buttons.Count - 1));
			// The client width is the larger of the icon-plus-text width and the buttons' width
			// with the icon's left margin on both sides; the border (Width minus ClientSize.Width)
			// is added on top. The height stacks the lower of label and icon, a 15-pixel gap and
			// the button panel, plus the border height.
			this.Size = new Size(Math.Max(this.IconPanel().Width + this.MessageLabel().Right + this.IconBox().Left, (int)buttonsWidth + 2 * this.IconBox().Left) + base.Width - this.ClientSize.Width, Math.Max(this.MessageLabel().Bottom, this.IconBox().Bottom) + 15 + this.ButtonPanel().Height + base.Height - this.ClientSize.Height);
			// Centres the button row. A 300 client width and three buttons (210) give a left edge
			// of 45, so the buttons sit at 45, 117 and 189, each 72 (66 + 6) apart.
			short buttonsLeft = (short)Math.Round((double)(this.ClientSize.Width - (int)buttonsWidth) / 2.0);
			int lastIndex = buttons.Count - 1;
			for (int index = firstIndex; index <= lastIndex; index++)
			{
				Button button = (Button)buttons[(int)index];
				button.Visible = true;
				button.Left = (int)(buttonsLeft + index * 72);
				// defaultButton counts from 1; 0 or a value above the button count leaves no button selected.
				if (index + 1 == (int)defaultButton)
				{
					button.Select();
				}
			}
		}
	}

	/// <summary>
	/// Frees the components container when it exists, then lets Form release the controls.
	/// </summary>
	[DebuggerNonUserCode]
	protected override void Dispose(bool disposing)
	{
		if (disposing && this.components != null)
		{
			this.components.Dispose();
		}
		base.Dispose(disposing);
	}

	/// <summary>
	/// Creates every control through its setter method, so the six buttons get their Click
	/// handlers. All buttons start hidden until the constructor shows the chosen ones, and their
	/// designed positions are replaced for those shown. The button panel docks to the bottom, the
	/// icon panel docks left and grows or shrinks around the picture box, and the message panel
	/// fills the rest.
	/// </summary>
	[DebuggerStepThrough]
	private void InitializeComponent()
	{
		this.NoAllButton(new Button());
		this.CancelButton(new Button());
		this.OkButton(new Button());
		this.YesAllButton(new Button());
		this.YesButton(new Button());
		this.NoButton(new Button());
		this.ButtonPanel(new Panel());
		this.IconPanel(new Panel());
		this.IconBox(new PictureBox());
		this.MessagePanel(new Panel());
		this.MessageLabel(new Label());
		this.ButtonPanel().SuspendLayout();
		this.IconPanel().SuspendLayout();
		((ISupportInitialize)this.IconBox()).BeginInit();
		this.MessagePanel().SuspendLayout();
		base.SuspendLayout();
		this.NoAllButton().Anchor = AnchorStyles.Bottom;
		this.NoAllButton().Location = new Point(416, 8);
		this.NoAllButton().Name = "Button6";
		this.NoAllButton().Size = new Size(66, 23);
		this.NoAllButton().TabIndex = 5;
		this.NoAllButton().Text = "No to &all";
		this.NoAllButton().Visible = false;
		this.CancelButton().Anchor = AnchorStyles.Bottom;
		this.CancelButton().DialogResult = DialogResult.Cancel;
		this.CancelButton().Location = new Point(490, 8);
		this.CancelButton().Name = "Button5";
		this.CancelButton().Size = new Size(67, 23);
		this.CancelButton().TabIndex = 1;
		this.CancelButton().Text = "&Cancel";
		this.CancelButton().Visible = false;
		this.OkButton().Anchor = AnchorStyles.Bottom;
		this.OkButton().Location = new Point(128, 8);
		this.OkButton().Name = "Button4";
		this.OkButton().Size = new Size(66, 23);
		this.OkButton().TabIndex = 0;
		this.OkButton().Text = "&OK";
		this.OkButton().Visible = false;
		this.YesAllButton().Anchor = AnchorStyles.Bottom;
		this.YesAllButton().Location = new Point(272, 8);
		this.YesAllButton().Name = "Button3";
		this.YesAllButton().Size = new Size(66, 23);
		this.YesAllButton().TabIndex = 4;
		this.YesAllButton().Text = "Yes to a&ll";
		this.YesAllButton().Visible = false;
		this.YesButton().Anchor = AnchorStyles.Bottom;
		this.YesButton().Location = new Point(200, 8);
		this.YesButton().Name = "Button2";
		this.YesButton().Size = new Size(66, 23);
		this.YesButton().TabIndex = 2;
		this.YesButton().Text = "&Yes";
		this.YesButton().Visible = false;
		this.NoButton().Anchor = AnchorStyles.Bottom;
		this.NoButton().Location = new Point(344, 8);
		this.NoButton().Name = "Button1";
		this.NoButton().Size = new Size(66, 23);
		this.NoButton().TabIndex = 3;
		this.NoButton().Text = "&No";
		this.NoButton().Visible = false;
		this.ButtonPanel().Controls.Add(this.NoAllButton());
		this.ButtonPanel().Controls.Add(this.CancelButton());
		this.ButtonPanel().Controls.Add(this.YesAllButton());
		this.ButtonPanel().Controls.Add(this.OkButton());
		this.ButtonPanel().Controls.Add(this.NoButton());
		this.ButtonPanel().Controls.Add(this.YesButton());
		this.ButtonPanel().Dock = DockStyle.Bottom;
		this.ButtonPanel().Location = new Point(0, 54);
		this.ButtonPanel().Name = "Panel1";
		this.ButtonPanel().Size = new Size(684, 39);
		this.ButtonPanel().TabIndex = 2;
		this.IconPanel().AutoSize = true;
		this.IconPanel().AutoSizeMode = AutoSizeMode.GrowAndShrink;
		this.IconPanel().Controls.Add(this.IconBox());
		this.IconPanel().Dock = DockStyle.Left;
		this.IconPanel().Location = new Point(0, 0);
		this.IconPanel().Name = "Panel2";
		this.IconPanel().Size = new Size(25, 54);
		this.IconPanel().TabIndex = 3;
		this.IconBox().Location = new Point(12, 12);
		this.IconBox().Name = "PictureBox1";
		this.IconBox().Size = new Size(10, 10);
		this.IconBox().SizeMode = PictureBoxSizeMode.AutoSize;
		this.IconBox().TabIndex = 1;
		this.IconBox().TabStop = false;
		this.MessagePanel().Controls.Add(this.MessageLabel());
		this.MessagePanel().Dock = DockStyle.Fill;
		this.MessagePanel().Location = new Point(25, 0);
		this.MessagePanel().Name = "Panel3";
		this.MessagePanel().Size = new Size(659, 54);
		this.MessagePanel().TabIndex = 4;
		this.MessageLabel().Location = new Point(8, 12);
		this.MessageLabel().Name = "Label1";
		this.MessageLabel().Size = new Size(39, 13);
		this.MessageLabel().TabIndex = 0;
		this.MessageLabel().Text = "Label1";
		base.AutoScaleDimensions = new SizeF(6f, 13f);
		base.AutoScaleMode = AutoScaleMode.Font;
		this.AutoSize = true;
		base.ClientSize = new Size(684, 93);
		base.Controls.Add(this.MessagePanel());
		base.Controls.Add(this.IconPanel());
		base.Controls.Add(this.ButtonPanel());
		base.FormBorderStyle = FormBorderStyle.FixedDialog;
		base.KeyPreview = true;
		base.MaximizeBox = false;
		base.MinimizeBox = false;
		base.MinimumSize = new Size(300, 25);
		base.Name = "MyMessageBoxForm";
		base.ShowIcon = false;
		base.ShowInTaskbar = false;
		base.StartPosition = FormStartPosition.CenterScreen;
		this.Text = "MyMessageBoxForm";
		this.ButtonPanel().ResumeLayout(false);
		this.IconPanel().ResumeLayout(false);
		this.IconPanel().PerformLayout();
		((ISupportInitialize)this.IconBox()).EndInit();
		this.MessagePanel().ResumeLayout(false);
		base.ResumeLayout(false);
		base.PerformLayout();
	}

	[DebuggerNonUserCode]
	internal Button OkButton()
	{
		return this.okButton;
	}

	/// <summary>
	/// Unhooks OkButton_Click from the button being replaced before hooking it to the new one, so a
	/// replaced button never keeps raising the handler. The other button setters follow the same
	/// pattern.
	/// </summary>
	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void OkButton(Button value)
	{
		if (this.okButton != null)
		{
			this.okButton.Click -= new EventHandler(this.OkButton_Click);
		}
		this.okButton = value;
		if (this.okButton != null)
		{
			this.okButton.Click += new EventHandler(this.OkButton_Click);
		}
	}

	/// <summary>
	/// Declared with new, so within this class CancelButton names this method rather than the
	/// inherited Form.CancelButton property.
	/// </summary>
	[DebuggerNonUserCode]
	internal new Button CancelButton()
	{
		return this.cancelButton;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal new void CancelButton(Button value)
	{
		if (this.cancelButton != null)
		{
			this.cancelButton.Click -= new EventHandler(this.CancelButton_Click);
		}
		this.cancelButton = value;
		if (this.cancelButton != null)
		{
			this.cancelButton.Click += new EventHandler(this.CancelButton_Click);
		}
	}

	[DebuggerNonUserCode]
	internal Button NoAllButton()
	{
		return this.noAllButton;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void NoAllButton(Button value)
	{
		if (this.noAllButton != null)
		{
			this.noAllButton.Click -= new EventHandler(this.NoAllButton_Click);
		}
		this.noAllButton = value;
		if (this.noAllButton != null)
		{
			this.noAllButton.Click += new EventHandler(this.NoAllButton_Click);
		}
	}

	[DebuggerNonUserCode]
	internal Button YesAllButton()
	{
		return this.yesAllButton;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void YesAllButton(Button value)
	{
		if (this.yesAllButton != null)
		{
			this.yesAllButton.Click -= new EventHandler(this.YesAllButton_Click);
		}
		this.yesAllButton = value;
		if (this.yesAllButton != null)
		{
			this.yesAllButton.Click += new EventHandler(this.YesAllButton_Click);
		}
	}

	[DebuggerNonUserCode]
	internal Button YesButton()
	{
		return this.yesButton;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void YesButton(Button value)
	{
		if (this.yesButton != null)
		{
			this.yesButton.Click -= new EventHandler(this.YesButton_Click);
		}
		this.yesButton = value;
		if (this.yesButton != null)
		{
			this.yesButton.Click += new EventHandler(this.YesButton_Click);
		}
	}

	[DebuggerNonUserCode]
	internal Button NoButton()
	{
		return this.noButton;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void NoButton(Button value)
	{
		if (this.noButton != null)
		{
			this.noButton.Click -= new EventHandler(this.NoButton_Click);
		}
		this.noButton = value;
		if (this.noButton != null)
		{
			this.noButton.Click += new EventHandler(this.NoButton_Click);
		}
	}

	[DebuggerNonUserCode]
	internal PictureBox IconBox()
	{
		return this.iconBox;
	}

	/// <summary>
	/// This setter and the panel and label setters below only store the value, because no events
	/// are attached to these controls.
	/// </summary>
	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void IconBox(PictureBox value)
	{
		this.iconBox = value;
	}

	[DebuggerNonUserCode]
	internal Panel ButtonPanel()
	{
		return this.buttonPanel;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void ButtonPanel(Panel value)
	{
		this.buttonPanel = value;
	}

	[DebuggerNonUserCode]
	internal Panel IconPanel()
	{
		return this.iconPanel;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void IconPanel(Panel value)
	{
		this.iconPanel = value;
	}

	[DebuggerNonUserCode]
	internal Panel MessagePanel()
	{
		return this.messagePanel;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void MessagePanel(Panel value)
	{
		this.messagePanel = value;
	}

	[DebuggerNonUserCode]
	internal Label MessageLabel()
	{
		return this.messageLabel;
	}

	[MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
	internal void MessageLabel(Label value)
	{
		this.messageLabel = value;
	}

	/// <summary>
	/// ShowDialog blocks until a handler or Escape closes the form. result is read before Dispose,
	/// and a window closed any other way returns Cancel.
	/// </summary>
	public static MessageDialog.DialogChoice ShowMessage(string message, string caption, MessageDialog.MessageIcon icon, MessageDialog.DialogChoice buttonFlags, byte defaultButton)
	{
		MessageDialog dialog = new MessageDialog(message, caption, icon, buttonFlags, defaultButton);
		dialog.ShowDialog();
		MessageDialog.DialogChoice choice = dialog.result;
		dialog.Dispose();
		return choice;
	}

	/// <summary>
	/// The six click handlers record their choice and close the form, which ends the ShowDialog
	/// call in ShowMessage.
	/// </summary>
	private void OkButton_Click(object sender, EventArgs e)
	{
		this.result = MessageDialog.DialogChoice.OK;
		base.Close();
	}

	private void CancelButton_Click(object sender, EventArgs e)
	{
		this.result = MessageDialog.DialogChoice.Cancel;
		base.Close();
	}

	private void YesButton_Click(object sender, EventArgs e)
	{
		this.result = MessageDialog.DialogChoice.Yes;
		base.Close();
	}

	private void YesAllButton_Click(object sender, EventArgs e)
	{
		this.result = MessageDialog.DialogChoice.YesToAll;
		base.Close();
	}

	private void NoButton_Click(object sender, EventArgs e)
	{
		this.result = MessageDialog.DialogChoice.No;
		base.Close();
	}

	private void NoAllButton_Click(object sender, EventArgs e)
	{
		this.result = MessageDialog.DialogChoice.NoToAll;
		base.Close();
	}

	/// <summary>
	/// Other keys pass through unchanged, so Enter and Space still act on the focused button.
	/// </summary>
	private void MessageDialog_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Escape)
		{
			this.result = MessageDialog.DialogChoice.Cancel;
			base.Close();
		}
	}

	/// <summary>
	/// Returns value wrapped in a fixed sentence about an unknown DialogResult; it reads no state
	/// of the dialog.
	/// </summary>
	public static string WrapText(string value)
	{
		return "'DialogResult': Unknown Enumeration '" + value + "'. Returning 'Cancel' instead...";
	}
}
