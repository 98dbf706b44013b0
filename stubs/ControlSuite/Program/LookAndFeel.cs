// Stand-in for the control suite's look-and-feel settings: plain holders of the skin name and style Mainfrm's designer sets.
using System.ComponentModel;

namespace DevExpress.LookAndFeel
{
	/// <summary>How controls paint themselves.</summary>
	public enum LookAndFeelStyle
	{
		Flat,
		Skin
	}

	/// <summary>Look settings: skin name, style, Windows theme use.</summary>
	public class UserLookAndFeel
	{
		public string SkinName { get; set; } = "";

		public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Flat;

		public bool UseWindowsXPTheme { get; set; }
	}

	/// <summary>The application-wide default look settings.</summary>
	public class DefaultLookAndFeel : Component
	{
		readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();

		public DefaultLookAndFeel()
		{
		}

		public DefaultLookAndFeel(IContainer container)
		{
			container?.Add(this);
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public UserLookAndFeel LookAndFeel
		{
			get { return lookAndFeel; }
		}
	}
}
