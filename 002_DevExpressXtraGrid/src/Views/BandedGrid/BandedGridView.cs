using System.Collections.Generic;
using System.ComponentModel;
using DevExpress.XtraGrid.Views.BandedGrid.ViewInfo;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
namespace DevExpress.XtraGrid.Views.BandedGrid {
	/// <summary>
	/// A grid view whose columns sit under bands (headers spanning several columns).
	/// </summary>
	public class BandedGridView : GridView {
		readonly List<GridBand> bands = new List<GridBand>();
		/// <summary>
		/// The top-level bands, left to right.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public List<GridBand> Bands { get { return bands; } }
		protected override GridViewInfo CreateViewInfo() { return new BandedGridViewInfo(this); }
	}

	/// <summary>
	/// A band: a header over columns. A hidden band takes no width.
	/// </summary>
	public class GridBand {
		bool visible = true;
		int width = 75;
		[DefaultValue(true)]
		public bool Visible {
			get { return visible; }
			set { visible = value; }
		}
		[DefaultValue(75)]
		public int Width {
			get { return width; }
			set { width = value < 0 ? 0 : value; }
		}
		[Browsable(false)]
		public int VisibleWidth { get { return visible ? width : 0; } }
	}
}
