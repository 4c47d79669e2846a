using System.Drawing;

public sealed partial class MessageDialog
{
	/// <summary>
	/// The buttons of the dialog, and the answer of the one pressed. Its values are bits, so the
	/// buttons to show are combined (OK 1, Yes 2, Yes to all 4, Cancel 8, No 16, No to all 32).
	/// </summary>
	public enum DialogChoice
	{
		OK = 1,
		Yes = 2,
		YesToAll = 4,
		Cancel = 8,
		No = 16,
		NoToAll = 32
	}

	/// <summary>
	/// The picture shown beside the message.
	/// </summary>
	public enum MessageIcon
	{
		Application,
		Asterisk,
		Error,
		Exclamation,
		Hand,
		Information,
		Question,
		Warning,
		WinLogo,
		Custom
	}
}

/// <summary>
/// The pictures of the message dialog that are not system icons.
/// </summary>
internal static class IconResources
{
	/// <summary>
	/// The custom picture, the one the Visual Basic message box shows.
	/// </summary>
	internal static Image CustomImage()
	{
		return ImageResources.GetImage053();
	}
}
