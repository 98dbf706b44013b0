using System.Collections;
using System.Text;
using DevExpress.Data;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Columns {
	/// <summary>
	/// One sort step: a column and its direction.
	/// </summary>
	public class GridColumnSortInfo {
		readonly GridColumn column;
		readonly ColumnSortOrder sortOrder;
		public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) {
			this.column = column;
			this.sortOrder = sortOrder;
		}
		public GridColumn Column { get { return column; } }
		public ColumnSortOrder SortOrder { get { return sortOrder; } }
	}

	/// <summary>
	/// The sort steps of a view, first step first. A change re-sorts the view's rows.
	/// </summary>
	public class GridColumnSortInfoCollection : CollectionBase {
		readonly ColumnView view;
		public GridColumnSortInfoCollection(ColumnView view) {
			this.view = view;
		}
		public GridColumnSortInfo this[int index] { get { return (GridColumnSortInfo)List[index]; } }
		public int Add(GridColumnSortInfo info) { return List.Add(info); }
		public void AddRange(GridColumnSortInfo[] infos) {
			foreach(GridColumnSortInfo info in infos) Add(info);
		}
		/// <summary>
		/// The sort in DataView form, such as "[Chapter] ASC"; steps with no direction are left out.
		/// </summary>
		internal string GetSortString() {
			StringBuilder sort = new StringBuilder();
			foreach(GridColumnSortInfo info in this) {
				if(info.Column == null || info.SortOrder == ColumnSortOrder.None) continue;
				if(sort.Length > 0) sort.Append(", ");
				sort.Append('[').Append(info.Column.FieldName).Append(info.SortOrder == ColumnSortOrder.Ascending ? "] ASC" : "] DESC");
			}
			return sort.ToString();
		}
		protected override void OnInsertComplete(int index, object value) { view.OnDataSourceChanged(); }
		protected override void OnRemoveComplete(int index, object value) { view.OnDataSourceChanged(); }
		protected override void OnClearComplete() { view.OnDataSourceChanged(); }
	}
}
