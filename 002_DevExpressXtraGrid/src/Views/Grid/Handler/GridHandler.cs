using DevExpress.XtraGrid.Columns;
namespace DevExpress.XtraGrid.Views.Grid.Handler {
	/// <summary>
	/// The mouse and keyboard handler of a grid view; it keeps what was under the last mouse-down.
	/// </summary>
	public class GridHandler {
		readonly GridView view;
		readonly GridHitInfo downPointHitInfo = new GridHitInfo();
		public GridHandler(GridView view) {
			this.view = view;
		}
		public GridView View { get { return view; } }
		public GridHitInfo DownPointHitInfo { get { return downPointHitInfo; } }
	}

	/// <summary>
	/// What lies at a point of a grid view; Column is null off the columns.
	/// </summary>
	public class GridHitInfo {
		public GridColumn Column { get; set; }
	}
}
