// Stand-in for DevExpress.Utils, Utils.Design and Utils.Serializing as the grid library uses them: appearances, description and serialization attributes, category names.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace DevExpress.Utils
{
	/// <summary>When a scroll bar is shown.</summary>
	public enum ScrollVisibility { Auto, Always, Never }

	/// <summary>A property description given by a resource key; the key itself is the text.</summary>
	[AttributeUsage(AttributeTargets.All)]
	public class DXDescriptionAttribute : DescriptionAttribute
	{
		public DXDescriptionAttribute(string key) : base(key)
		{
		}
	}

	/// <summary>Which settings of an appearance are in force.</summary>
	public class AppearanceOptions
	{
		public bool UseBackColor { get; set; }
		public bool UseBorderColor { get; set; }
		public bool UseFont { get; set; }
		public bool UseForeColor { get; set; }
	}

	/// <summary>Colours and font of one visual element; setting a value turns its Use flag on.</summary>
	public class AppearanceObject
	{
		readonly AppearanceOptions options = new AppearanceOptions();
		Color backColor, borderColor, foreColor;
		Font font;

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public AppearanceOptions Options
		{
			get { return options; }
		}

		public Color BackColor
		{
			get { return backColor; }
			set
			{
				backColor = value;
				options.UseBackColor = true;
			}
		}

		public Color BackColor2 { get; set; }

		public Color BorderColor
		{
			get { return borderColor; }
			set
			{
				borderColor = value;
				options.UseBorderColor = true;
			}
		}

		public Color ForeColor
		{
			get { return foreColor; }
			set
			{
				foreColor = value;
				options.UseForeColor = true;
			}
		}

		public Font Font
		{
			get { return font; }
			set
			{
				font = value;
				options.UseFont = true;
			}
		}

		public LinearGradientMode GradientMode { get; set; } = LinearGradientMode.Horizontal;

		/// <summary>The colour in force: the set one, or the window colour when none is in use.</summary>
		public Color GetBackColor()
		{
			return GetBackColor(SystemColors.Window);
		}

		/// <summary>The set colour, or the given default when none is in use.</summary>
		public Color GetBackColor(Color defaultColor)
		{
			return options.UseBackColor && !backColor.IsEmpty ? backColor : defaultColor;
		}

		public Color GetForeColor()
		{
			return GetForeColor(SystemColors.WindowText);
		}

		public Color GetForeColor(Color defaultColor)
		{
			return options.UseForeColor && !foreColor.IsEmpty ? foreColor : defaultColor;
		}

		public Font GetFont()
		{
			return options.UseFont && font != null ? font : SystemFonts.DefaultFont;
		}

		public StringFormat GetStringFormat()
		{
			return StringFormat.GenericDefault;
		}
	}
}

namespace DevExpress.Utils.Design
{
	/// <summary>Property grid category names.</summary>
	public static class CategoryName
	{
		public const string Appearance = "Appearance";
		public const string Behavior = "Behavior";
		public const string Options = "Options";
	}
}

namespace DevExpress.Utils.Serializing
{
	/// <summary>How a property is written when a layout is saved.</summary>
	public enum XtraSerializationVisibility { Hidden, Visible, Content }

	[Flags]
	public enum XtraSerializationFlags { None = 0, DefaultValue = 1 }

	/// <summary>Marks a property that a saved layout holds.</summary>
	[AttributeUsage(AttributeTargets.Property)]
	public class XtraSerializablePropertyAttribute : Attribute
	{
		public XtraSerializablePropertyAttribute() : this(XtraSerializationVisibility.Visible, XtraSerializationFlags.None)
		{
		}

		public XtraSerializablePropertyAttribute(XtraSerializationVisibility visibility, XtraSerializationFlags flags)
		{
			Visibility = visibility;
			Flags = flags;
		}

		public XtraSerializationVisibility Visibility { get; private set; }
		public XtraSerializationFlags Flags { get; private set; }
	}

	/// <summary>Gives a saved property an id.</summary>
	[AttributeUsage(AttributeTargets.Property)]
	public class XtraSerializablePropertyIdAttribute : Attribute
	{
		public XtraSerializablePropertyIdAttribute(int id)
		{
			Id = id;
		}

		public int Id { get; private set; }
	}
}
