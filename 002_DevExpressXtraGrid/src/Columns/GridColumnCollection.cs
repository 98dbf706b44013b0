using System.Collections;
using System.Collections.Generic;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Columns {
	/// <summary>
	/// The columns of a view. A column's AbsoluteIndex is its index here; a removed column belongs
	/// to no view.
	/// </summary>
	public class GridColumnCollection : CollectionBase {
		readonly ColumnView view;
		public GridColumnCollection(ColumnView view) {
			this.view = view;
		}
		public GridColumn this[int index] { get { return (GridColumn)List[index]; } }
		public int Add(GridColumn column) { return List.Add(column); }
		public void AddRange(GridColumn[] columns) {
			foreach(GridColumn column in columns) Add(column);
		}
		public void Remove(GridColumn column) { List.Remove(column); }
		public bool Contains(GridColumn column) { return List.Contains(column); }
		/// <summary>
		/// The number of visible columns.
		/// </summary>
		public int VisibleCount {
			get {
				int count = 0;
				foreach(GridColumn column in this)
					if(column.Visible) count++;
				return count;
			}
		}
		/// <summary>
		/// The visible columns in display order: by VisibleIndex, then by AbsoluteIndex.
		/// </summary>
		internal List<GridColumn> GetVisibleColumns() {
			List<GridColumn> shown = new List<GridColumn>();
			foreach(GridColumn column in this)
				if(column.Visible) shown.Add(column);
			shown.Sort(delegate(GridColumn a, GridColumn b) {
				return a.VisibleIndex != b.VisibleIndex ? a.VisibleIndex.CompareTo(b.VisibleIndex) : a.AbsoluteIndex.CompareTo(b.AbsoluteIndex);
			});
			return shown;
		}
		protected override void OnInsertComplete(int index, object value) { Reindex(); }
		protected override void OnRemoveComplete(int index, object value) {
			((GridColumn)value).SetView(null, -1);
			Reindex();
		}
		protected override void OnClear() {
			foreach(GridColumn column in this) column.SetView(null, -1);
		}
		protected override void OnClearComplete() { Reindex(); }
		void Reindex() {
			for(int i = 0; i < Count; i++) this[i].SetView(view, i);
			view.LayoutChanged();
		}
	}
}
