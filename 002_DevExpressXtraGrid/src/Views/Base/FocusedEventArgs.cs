using System;
using DevExpress.XtraGrid.Columns;
namespace DevExpress.XtraGrid.Views.Base {
	public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);
	public delegate void FocusedColumnChangedEventHandler(object sender, FocusedColumnChangedEventArgs e);

	/// <summary>
	/// The row handles focused before and after a focus move.
	/// </summary>
	public class FocusedRowChangedEventArgs : EventArgs {
		readonly int prevFocusedRowHandle, focusedRowHandle;
		public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) {
			this.prevFocusedRowHandle = prevFocusedRowHandle;
			this.focusedRowHandle = focusedRowHandle;
		}
		public int PrevFocusedRowHandle { get { return prevFocusedRowHandle; } }
		public int FocusedRowHandle { get { return focusedRowHandle; } }
	}

	/// <summary>
	/// The columns focused before and after a focus move; either may be null.
	/// </summary>
	public class FocusedColumnChangedEventArgs : EventArgs {
		readonly GridColumn prevFocusedColumn, focusedColumn;
		public FocusedColumnChangedEventArgs(GridColumn prevFocusedColumn, GridColumn focusedColumn) {
			this.prevFocusedColumn = prevFocusedColumn;
			this.focusedColumn = focusedColumn;
		}
		public GridColumn PrevFocusedColumn { get { return prevFocusedColumn; } }
		public GridColumn FocusedColumn { get { return focusedColumn; } }
	}
}
