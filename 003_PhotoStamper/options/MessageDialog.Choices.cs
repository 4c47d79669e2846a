using System.Drawing;

public sealed partial class MessageDialog
{
	/// <summary>
	/// The answer of the dialog. Its values are the bits of the buttons that give them (OK 1, Yes 2,
	/// Yes to all 4, Cancel 8, No 16, No to all 32), under the names of the answers the handlers
	/// store for them.
	/// </summary>
	public enum DialogChoice
	{
		OK = 1,
		Yes = 2,
		No = 4,
		Cancel = 8,
		Retry = 16,
		Ignore = 32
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
	internal static Image sn()
	{
		return ImageResources.GetImage053();
	}
}
