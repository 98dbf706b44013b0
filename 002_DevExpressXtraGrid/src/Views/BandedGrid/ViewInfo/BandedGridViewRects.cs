/*
 * Holds the layout rectangles of a banded grid view: the base grid rectangles plus the band panel
 * bounds and a running band width. AssignTo copies the band fields and then the shared fields into
 * another rect set. NullBandedGridViewInfo is a banded view info whose IsNull is always true.
 */
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using DevExpress.XtraGrid.Views.Base.ViewInfo;
using DevExpress.Utils;
using DevExpress.Utils.Drawing;
using DevExpress.Utils.Base;
using Hashtable = System.Collections.Generic.Dictionary<object, bool>;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
using DevExpress.XtraGrid.Drawing;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Printing;
using DevExpress.XtraGrid.Views.Base.Layout;
namespace DevExpress.XtraGrid.Views.BandedGrid.ViewInfo {
	#region NullViewInfo
	internal class NullBandedGridViewInfo : BandedGridViewInfo {
		public NullBandedGridViewInfo(BandedGridView gridView) : base(gridView) { }
		public override bool IsNull { get { return true; } }
	}
	#endregion NullViewInfo
	#region BandedGridViewRects
	public class BandedGridViewRects : GridViewRects { 
		Rectangle bandPanel;
		public int BandTotalWidth;
		/// <summary>
		/// Clear runs in the constructor, so the band panel starts empty and BandTotalWidth starts
		/// at zero before any layout.
		/// </summary>
		public BandedGridViewRects(BandedGridViewInfo viewInfo) : base(viewInfo) { Clear(); }
		public override void Clear() {
			bandPanel = Rectangle.Empty;
			BandTotalWidth = 0;
			base.Clear();
		}
		public BandedGridView View { get { return base.View as BandedGridView; } }
		public Rectangle BandPanel { 
			get { return bandPanel; } 
			set { bandPanel = value; }
		}
		public int BandPanelWidth {
			get { 
				// A laid-out panel includes the indicator column, so its width is subtracted: a
				// 300-pixel panel with a 20-pixel indicator gives 280. Without a panel width,
				// visible bands are summed instead, so bands of 100 and 150 plus a hidden 50 give
				// 250.
				if(BandPanel.Width > 0) return BandPanel.Width - IndicatorWidth;
				int width = 0;
				foreach(GridBand band in View.Bands) {
					if(!band.Visible) continue;
					width += band.VisibleWidth;
				}
				return width;
			}
		}
		public override void AssignTo(GridViewRects vr) {
			BandedGridViewRects rects = vr as BandedGridViewRects;
			// Band fields are copied only when the target is banded; base.AssignTo still copies
			// the shared rectangles either way.
			if(rects != null) {
				rects.BandPanel = BandPanel;
				rects.BandTotalWidth = BandTotalWidth;
			}
			base.AssignTo(vr);
		}
	}
	#endregion BandedGridViewRects
}
