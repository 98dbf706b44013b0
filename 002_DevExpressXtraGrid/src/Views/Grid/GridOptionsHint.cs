namespace DevExpress.XtraGrid.Views.Grid {
	/// <summary>
	/// Hint options of a grid view; no hint option is used yet.
	/// </summary>
	public class GridOptionsHint : ViewBaseOptions {
	}
}
