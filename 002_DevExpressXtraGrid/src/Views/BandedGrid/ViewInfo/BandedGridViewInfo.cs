using DevExpress.XtraGrid.Views.Grid.ViewInfo;
namespace DevExpress.XtraGrid.Views.BandedGrid.ViewInfo {
	/// <summary>
	/// The layout of a banded grid view; its rectangles include the band panel.
	/// </summary>
	public class BandedGridViewInfo : GridViewInfo {
		public BandedGridViewInfo(BandedGridView view) : base(view) { }
		protected override GridViewRects CreateViewRects() { return new BandedGridViewRects(this); }
	}
}
