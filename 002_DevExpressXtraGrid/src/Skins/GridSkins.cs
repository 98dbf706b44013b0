/*
 * Supplies the painters that draw grid elements in the skin style, plus helper types for drawing
 * expand buttons. GridSkinElementsPainter overrides the base painter's factory methods so that
 * each element painter it creates is a skinned variant bound to the same View. It also reads
 * indicator images and a header offset flag from the View's current grid skin.
 * DrawOutlookButtonArgs and DetailButtonObjectInfoArgs carry drawing state.
 * DetailButtonObjectPainter uses that state to draw a bordered plus or minus box. GridDrawing
 * offers a point test that rejects empty rectangles.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.XtraEditors.Drawing;
using DevExpress.XtraEditors.Registrations.Skins;

namespace DevExpress.XtraGrid.Skins {

    /// <summary>
    /// Each skin lookup goes through GridSkins.GetSkin(View), so results follow whatever skin the
    /// View uses when the method is called.
    /// </summary>
    public class GridSkinElementsPainter : XtraGrid.Views.Grid.Drawing.GridElementsPainter {
        public GridSkinElementsPainter(XtraGrid.Views.Base.BaseView view) : base(view) { }
        /// <summary>
        /// Returns the image list of the skin's indicator element when both the element and its
        /// image exist. Otherwise it returns the passed collection unchanged, so a skin without
        /// indicator images keeps the caller's defaults.
        /// </summary>
        public override object GetIndicatorImages(object imageCollection) {
            DevExpress.Skins.SkinElement indImages = DevExpress.Skins.GridSkins.GetSkin(View)[DevExpress.Skins.GridSkins.SkinIndicatorImages];
            if(indImages != null && indImages.Image != null) return indImages.Image.GetImages();
            return imageCollection;
        }

        /// <summary>
        /// The answer comes from a boolean property of the current skin, so it can change when the
        /// skin changes.
        /// </summary>
        public override bool ShouldInflateRowOnInvalidate() {
            return DevExpress.Skins.GridSkins.GetSkin(View).Properties.GetBoolean(DevExpress.Skins.GridSkins.OptHeaderRequireVertOffset);
        }

        /// <summary>
        /// Fixed to Skin, whatever look and feel the View is set to.
        /// </summary>
        protected override ActiveLookAndFeelStyle ElementsStyle {
            get { return ActiveLookAndFeelStyle.Skin; }
        }

        protected override DevExpress.Utils.Drawing.HeaderObjectPainter CreateColumnPainter() {
            return new DevExpress.Utils.Drawing.SkinHeaderObjectPainter(View);
        }
        protected override DevExpress.Utils.Drawing.IndicatorObjectPainter CreateIndicatorPainter() {
            return new DevExpress.Utils.Drawing.SkinIndicatorObjectPainter(View);
        }
        protected override DevExpress.Utils.Drawing.ObjectPainter CreateOpenCloseButtonPainter() {
            return new DevExpress.Utils.Drawing.SkinOpenCloseButtonObjectPainter(View);
        }

        protected override DevExpress.XtraGrid.Drawing.GridFilterPanelPainter CreateFilterPanelPainter() {
            return new DevExpress.XtraGrid.Drawing.SkinGridFilterPanelPainter(View);
        }

        protected override DevExpress.Utils.Drawing.GridGroupPanelPainter CreateGroupPanelPainter() {
            return new DevExpress.Utils.Drawing.SkinGridGroupPanelPainter(View);
        }
        protected override DevExpress.Utils.Drawing.ObjectPainter CreateColumnSortedShapePainter() {
            return new DevExpress.Utils.Drawing.SkinSortedShapeObjectPainter(View);
        }
        protected override Utils.Drawing.ObjectPainter CreateDetailButtonPainter() {
            return new DevExpress.XtraGrid.Drawing.SkinGridDetailButtonPainter(View);
        }
        protected override GridFilterButtonPainter CreateFilterButtonPainter() {
            return new SkinGridFilterButtonPainter(View);
        }
        protected override DevExpress.Utils.Drawing.FooterCellPainter CreateFooterCellPainter() {
            return new DevExpress.Utils.Drawing.SkinFooterCellPainter(View);
        }
        protected override DevExpress.Utils.Drawing.FooterPanelPainter CreateFooterPanelPainter() {
            return new DevExpress.Utils.Drawing.SkinFooterPanelPainter(View);
        }
        /// <summary>
        /// Group footers reuse the same skinned cell and panel painter types as the view footer.
        /// </summary>
        protected override DevExpress.Utils.Drawing.FooterCellPainter CreateGroupFooterCellPainter() {
            return new DevExpress.Utils.Drawing.SkinFooterCellPainter(View);
        }
        protected override DevExpress.Utils.Drawing.FooterPanelPainter CreateGroupFooterPanelPainter() {
            return new DevExpress.Utils.Drawing.SkinFooterPanelPainter(View);
        }
        protected override Utils.Drawing.ObjectPainter CreateSpecialTopRowPainter() { 
            return new XtraGrid.Drawing.SkinGridSpecialTopRowIndentPainter(View);
        }
    }
}

namespace DevExpress.XtraGrid.Drawing {
	/// <summary>
	/// Plain holder of public, mutable fields. Every shorter constructor chains to the
	/// seven-argument one. Unless a constructor sets them, the defaults are not simple style, not
	/// disabled, a Control back brush and a ControlText fore brush.
	/// </summary>
	public class DrawOutlookButtonArgs {
		public Graphics Graphics;
		public Rectangle Rect;
		public bool SimpleStyle;
		public bool Disabled;
		public bool Collapsed;
		public Brush BackBrush;
		public Brush ForeBrush;
		/// <summary>
		/// For example, new DrawOutlookButtonArgs(g) yields an empty Rect, Collapsed false and the
		/// Control and ControlText system brushes.
		/// </summary>
		public DrawOutlookButtonArgs(Graphics g) : this(g, Rectangle.Empty, false, SystemBrushes.Control, SystemBrushes.ControlText) {
		}
		public DrawOutlookButtonArgs(Graphics g, Rectangle rect, bool collapsed, Brush backBrush, Brush foreBrush) : this(g, rect, collapsed, false, false, backBrush, foreBrush) {
		}
		/// <summary>
		/// The parameter order differs from the overload above: the back brush comes before
		/// collapsed, and the fore brush is always ControlText.
		/// </summary>
		public DrawOutlookButtonArgs(Graphics g, Rectangle rect, Brush backBrush, bool collapsed, bool simpleStyle) : this(g, rect, collapsed, simpleStyle, false, backBrush, SystemBrushes.ControlText) {}
		public DrawOutlookButtonArgs(Graphics g, Rectangle rect, bool collapsed, bool simpleStyle, bool disabled) : this(g, rect, collapsed, simpleStyle, disabled, SystemBrushes.Control, SystemBrushes.ControlText) {}
		public DrawOutlookButtonArgs(Graphics g, Rectangle rect, bool collapsed, bool simpleStyle, bool disabled, Brush backBrush, Brush foreBrush) {
			Graphics = g;
			Rect = rect;
			Collapsed = collapsed;
			SimpleStyle = simpleStyle;
			Disabled = disabled;
			BackBrush = backBrush;
			ForeBrush = foreBrush;
		}
	}

	public class DetailButtonObjectInfoArgs : Utils.Drawing.ObjectInfoArgs {
		bool expanded;
		/// <summary>
		/// Defaults to empty bounds, not expanded and enabled, which gives the Normal state.
		/// </summary>
		public DetailButtonObjectInfoArgs() : this(Rectangle.Empty, false, true) {
		}
		public DetailButtonObjectInfoArgs(Rectangle bounds, bool expanded, bool enabled) {
			this.Bounds = bounds;
			this.expanded = expanded;
			// The enabled flag is stored only through State, mapped to either Normal or Disabled.
			this.State = enabled ? Utils.Drawing.ObjectState.Normal : Utils.Drawing.ObjectState.Disabled;
		}
		public bool Expanded { 
			get { return expanded; } 
			set { expanded = value; }
		}
	}

	public class DetailButtonObjectPainter : Utils.Drawing.ObjectPainter {
		/// <summary>
		/// Always 11 by 11 at the origin, whatever the arguments.
		/// </summary>
		public override Rectangle CalcObjectMinBounds(Utils.Drawing.ObjectInfoArgs e) {
			return new Rectangle(0, 0, 11, 11);
		}
		public override void DrawObject(Utils.Drawing.ObjectInfoArgs e) {
			// Callers must pass a DetailButtonObjectInfoArgs, because info is read below to choose
			// the sign.
			DetailButtonObjectInfoArgs info = e as DetailButtonObjectInfoArgs;
			Brush signBrush, backBrush;
			Rectangle r = e.Bounds;
			Graphics g = e.Graphics;
			Pen borderPen;
			// Enabled buttons have a dark sign on a light fill; disabled ones are all light.
			if(e.State == Utils.Drawing.ObjectState.Disabled) {
				signBrush = SystemBrushes.ControlLightLight;
				backBrush = SystemBrushes.ControlLight;
				borderPen = SystemPens.ControlLightLight;
			} else {
				signBrush = SystemBrushes.ControlDarkDark;
				backBrush = SystemBrushes.ControlLightLight;
				borderPen = SystemPens.ControlDark;
			}
			Utils.Paint.XPaint.Graphics.DrawRectangle(g, borderPen, r);
			// The border is drawn on the full bounds, and the fill then covers only the
			// one-pixel-smaller interior so it leaves the border visible.
			r.Inflate(-1, -1);
			e.Cache.Paint.FillRectangle(g, backBrush, r);
			// With 11 by 11 bounds at the origin, r becomes (1,1,9,9). The horizontal bar then
			// spans x 3 to 7 at y 5, and the vertical bar at x 5 spans y 3 to 7. When not
			// expanded, adding the vertical bar turns the minus into a plus.
			e.Cache.Paint.FillRectangle(g, signBrush, new Rectangle(r.Left + 2, r.Top + 4, 5, 1));
			if(!info.Expanded) e.Cache.Paint.FillRectangle(g, signBrush, new Rectangle(r.Left + 4, r.Top + 2, 1, 5));
		}
	}

	public class GridDrawing {
		public static bool PtInRect(Rectangle r, Point pt) {
			// Returns false for an empty rectangle before any containment test.
			return !r.IsEmpty && r.Contains(pt);
		}
	}
}
