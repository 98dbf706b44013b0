using System.Collections;
namespace DevExpress.XtraGrid.Views.Grid {
	/// <summary>
	/// What a grid view is doing with the mouse or an editor.
	/// </summary>
	public enum GridState { Normal, Editing, ColumnDown, ColumnDragging, ColumnSizing, RowSizing, RowDetailSizing }

	/// <summary>
	/// Which groups show a footer.
	/// </summary>
	public enum GroupFooterShowMode { VisibleIfExpanded, VisibleAlways, Hidden }

	/// <summary>
	/// How group rows are painted.
	/// </summary>
	public enum GroupDrawMode { Default, Standard, Office2003 }

	/// <summary>
	/// Where the new item row is shown; None hides it.
	/// </summary>
	public enum NewItemRowPosition { None, Top, Bottom }

	/// <summary>
	/// The order of groups by their summary values; no steps are kept yet.
	/// </summary>
	public class GroupSummarySortInfoCollection : CollectionBase {
	}
}
