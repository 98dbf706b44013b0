// Stand-in for DevExpress.Utils.Drawing, Utils.Paint, XtraEditors.Drawing, XtraEditors.Registrations.Skins and LookAndFeel.ActiveLookAndFeelStyle: the object painters the grid's element painter sets build.
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils.Drawing;
using DevExpress.Utils.Paint;

namespace DevExpress.LookAndFeel
{
	/// <summary>The painting style an element painter set stands for.</summary>
	public enum ActiveLookAndFeelStyle { Flat, Skin }
}

namespace DevExpress.Utils.Paint
{
	/// <summary>Drawing primitives with exact pixel bounds.</summary>
	public class XPaint
	{
		static readonly XPaint graphics = new XPaint();

		public static XPaint Graphics
		{
			get { return graphics; }
		}

		/// <summary>Draws the outline inside r: a 1-pixel pen covers exactly r.Width by r.Height pixels.</summary>
		public virtual void DrawRectangle(System.Drawing.Graphics g, Pen pen, Rectangle r)
		{
			g.DrawRectangle(pen, r.X, r.Y, r.Width - 1, r.Height - 1);
		}

		public virtual void FillRectangle(System.Drawing.Graphics g, Brush brush, Rectangle r)
		{
			g.FillRectangle(brush, r);
		}
	}
}

namespace DevExpress.Utils.Drawing
{
	public enum ObjectState { Normal, Disabled }

	/// <summary>A Graphics with the painting primitives to use on it.</summary>
	public class GraphicsCache
	{
		public GraphicsCache(Graphics graphics)
		{
			Graphics = graphics;
		}

		public Graphics Graphics { get; private set; }

		public XPaint Paint
		{
			get { return XPaint.Graphics; }
		}
	}

	/// <summary>What a painter draws: bounds, state and the cache holding the Graphics.</summary>
	public class ObjectInfoArgs
	{
		public Rectangle Bounds { get; set; }
		public ObjectState State { get; set; }
		public GraphicsCache Cache { get; set; }

		public Graphics Graphics
		{
			get { return Cache == null ? null : Cache.Graphics; }
		}
	}

	/// <summary>Draws one kind of element; the base draws nothing and needs no room.</summary>
	public class ObjectPainter
	{
		public virtual Rectangle CalcObjectMinBounds(ObjectInfoArgs e)
		{
			return Rectangle.Empty;
		}

		public virtual void DrawObject(ObjectInfoArgs e)
		{
		}
	}

	/// <summary>The flat web-style button painter that the web and skin painter sets hand on.</summary>
	public class WebFlatButtonObjectPainter : ObjectPainter
	{
	}

	public class HeaderWebButtonObjectPainter : WebFlatButtonObjectPainter
	{
	}

	public class WebIndicatorButtonObjectPainter : WebFlatButtonObjectPainter
	{
	}

	/// <summary>The sort glyph of the flat style.</summary>
	public class FlatSortedShapeObjectPainter : ObjectPainter
	{
	}

	/// <summary>The column header painter, made with the button painter of its painter set.</summary>
	public class HeaderObjectPainter : ObjectPainter
	{
		public HeaderObjectPainter(ObjectPainter buttonPainter)
		{
		}
	}

	/// <summary>The row indicator painter, made with the button painter of its painter set.</summary>
	public class IndicatorObjectPainter : ObjectPainter
	{
		public IndicatorObjectPainter(ObjectPainter buttonPainter)
		{
		}
	}

	public class GridGroupPanelPainter : ObjectPainter
	{
	}

	public class FooterCellPainter : ObjectPainter
	{
	}

	public class FooterPanelPainter : ObjectPainter
	{
	}

	// The stand-in skin holds no element images, so the skin painters below draw the flat look
	// or nothing; their view argument is the grid view they paint for.

	public class SkinHeaderObjectPainter : HeaderObjectPainter
	{
		public SkinHeaderObjectPainter(object view) : base(new WebFlatButtonObjectPainter())
		{
		}
	}

	public class SkinIndicatorObjectPainter : IndicatorObjectPainter
	{
		public SkinIndicatorObjectPainter(object view) : base(new WebFlatButtonObjectPainter())
		{
		}
	}

	public class SkinOpenCloseButtonObjectPainter : ObjectPainter
	{
		public SkinOpenCloseButtonObjectPainter(object view)
		{
		}
	}

	public class SkinGridGroupPanelPainter : GridGroupPanelPainter
	{
		public SkinGridGroupPanelPainter(object view)
		{
		}
	}

	public class SkinSortedShapeObjectPainter : ObjectPainter
	{
		public SkinSortedShapeObjectPainter(object view)
		{
		}
	}

	public class SkinFooterCellPainter : FooterCellPainter
	{
		public SkinFooterCellPainter(object view)
		{
		}
	}

	public class SkinFooterPanelPainter : FooterPanelPainter
	{
		public SkinFooterPanelPainter(object view)
		{
		}
	}
}

namespace DevExpress.XtraEditors.Drawing
{
	/// <summary>An editor button painter, made with the button painter of its painter set.</summary>
	public class EditorButtonPainter : ObjectPainter
	{
		public EditorButtonPainter(ObjectPainter buttonPainter)
		{
		}
	}

	/// <summary>A column's filter button painter, made with an editor button painter.</summary>
	public class GridFilterButtonPainter : EditorButtonPainter
	{
		public GridFilterButtonPainter(EditorButtonPainter buttonPainter) : base(buttonPainter)
		{
		}
	}

	/// <summary>The check box painter of the filter panel.</summary>
	public class CheckObjectPainter : ObjectPainter
	{
	}

	/// <summary>Gives the check box painter for a look and feel (null: the default look).</summary>
	public static class CheckPainterHelper
	{
		public static ObjectPainter GetPainter(UserLookAndFeel lookAndFeel)
		{
			return new CheckObjectPainter();
		}
	}
}

namespace DevExpress.XtraEditors.Registrations.Skins
{
	/// <summary>The skin's filter button for a grid view; drawn flat, as the stand-in skin has no images.</summary>
	public class SkinGridFilterButtonPainter : DevExpress.XtraEditors.Drawing.GridFilterButtonPainter
	{
		public SkinGridFilterButtonPainter(object view) : base(new DevExpress.XtraEditors.Drawing.EditorButtonPainter(new WebFlatButtonObjectPainter()))
		{
		}
	}
}
