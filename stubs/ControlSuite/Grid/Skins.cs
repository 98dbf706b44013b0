// Stand-in for DevExpress.Skins as the grid uses it: a skin with named elements and properties, looked up for a view.
using System.Collections.Generic;
using System.Drawing;

namespace DevExpress.Skins
{
	/// <summary>The images of a skin element.</summary>
	public class SkinImage
	{
		public SkinImage(Image image)
		{
			Image = image;
		}

		public Image Image { get; private set; }

		public object GetImages()
		{
			return Image;
		}
	}

	/// <summary>One element of a skin; Image is null when the element has none.</summary>
	public class SkinElement
	{
		public SkinElement(SkinImage image)
		{
			Image = image;
		}

		public SkinImage Image { get; private set; }
	}

	/// <summary>Named settings of a skin.</summary>
	public class SkinProperties : Dictionary<string, object>
	{
		/// <summary>False for a property the skin does not define or that is not a bool.</summary>
		public bool GetBoolean(string name)
		{
			object value;
			return TryGetValue(name, out value) && value is bool && (bool)value;
		}
	}

	/// <summary>A skin: elements by name (null for one it does not define) and properties.</summary>
	public class Skin
	{
		readonly Dictionary<string, SkinElement> elements = new Dictionary<string, SkinElement>();
		readonly SkinProperties properties = new SkinProperties();

		public SkinElement this[string name]
		{
			get
			{
				SkinElement element;
				return elements.TryGetValue(name, out element) ? element : null;
			}
			set { elements[name] = value; }
		}

		public SkinProperties Properties
		{
			get { return properties; }
		}
	}

	/// <summary>Something painted with a skin: names the skin its look and feel uses.</summary>
	public interface ISkinProvider
	{
		string SkinName { get; }
	}

	/// <summary>The grid part of the skins: element and property names, and the skin of a view.</summary>
	public static class GridSkins
	{
		public const string SkinIndicatorImages = "IndicatorImages";
		public const string OptHeaderRequireVertOffset = "HeaderRequireVertOffset";

		static readonly Dictionary<string, Skin> skins = new Dictionary<string, Skin>();
		static readonly Skin defaultSkin = new Skin();

		/// <summary>Makes skin the one used by every view whose look and feel names skinName.</summary>
		public static void Register(string skinName, Skin skin)
		{
			lock (skins)
				skins[skinName] = skin;
		}

		/// <summary>
		/// The skin the view's look and feel names; the default skin, which holds no elements and
		/// no properties, for a view without a skin name or with one nobody registered.
		/// </summary>
		public static Skin GetSkin(object view)
		{
			ISkinProvider provider = view as ISkinProvider;
			string name = provider == null ? null : provider.SkinName;
			Skin skin;
			lock (skins)
				return name != null && skins.TryGetValue(name, out skin) ? skin : defaultSkin;
		}
	}
}
