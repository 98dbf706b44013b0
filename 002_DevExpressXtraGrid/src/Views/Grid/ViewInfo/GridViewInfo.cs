using System.Collections;
using System.Drawing;
using DevExpress.XtraGrid.Views.Base.ViewInfo;
namespace DevExpress.XtraGrid.Views.Grid.ViewInfo {
	/// <summary>
	/// The layout of a grid view: its rectangles and element sizes. Empty until the view is laid out.
	/// </summary>
	public class GridViewInfo : BaseViewInfo {
		readonly GridView view;
		readonly GridViewRects viewRects;
		public GridViewInfo(GridView view) {
			this.view = view;
			viewRects = CreateViewRects();
		}
		protected virtual GridViewRects CreateViewRects() { return new GridViewRects(this); }
		public GridView View { get { return view; } }
		public virtual bool IsNull { get { return false; } }
		public GridViewRects ViewRects { get { return viewRects; } }
		/// <summary>
		/// The master-detail expand button's size: the detail button painter's 11x11 box.
		/// </summary>
		public Size PlusMinusButtonSize { get { return new Size(11, 11); } }
	}

	/// <summary>
	/// The rectangles of a grid view's parts; all empty after Clear.
	/// </summary>
	public class GridViewRects {
		readonly GridViewInfo viewInfo;
		public Rectangle ColumnPanel, IndicatorPanel;
		public GridViewRects(GridViewInfo viewInfo) {
			this.viewInfo = viewInfo;
			Clear();
		}
		public GridView View { get { return viewInfo.View; } }
		/// <summary>
		/// The width the columns are shown in: the laid-out column panel, else the grid's client
		/// width less the indicator; 0 outside a grid.
		/// </summary>
		public int ColumnPanelWidth {
			get {
				if(ColumnPanel.Width > 0) return ColumnPanel.Width;
				GridControl grid = View == null ? null : View.GridControl;
				return grid == null ? 0 : System.Math.Max(0, grid.ClientSize.Width - IndicatorWidth);
			}
		}
		public int IndicatorWidth { get { return IndicatorPanel.Width; } }
		public virtual void Clear() {
			ColumnPanel = IndicatorPanel = Rectangle.Empty;
		}
		public virtual void AssignTo(GridViewRects target) {
			target.ColumnPanel = ColumnPanel;
			target.IndicatorPanel = IndicatorPanel;
		}
	}

	/// <summary>
	/// The laid-out rows of a grid view; none are laid out yet.
	/// </summary>
	public class GridRowCollection : CollectionBase {
	}
}
