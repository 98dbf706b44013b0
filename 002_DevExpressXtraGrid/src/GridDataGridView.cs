using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
namespace DevExpress.XtraGrid {
	/// <summary>
	/// Draws a grid's main view: a DataGridView in virtual mode whose columns, rows, focus and colours
	/// follow the view at each Sync. Cell values are read and written through the view, and a focus
	/// move by the user's click or key goes to the view, which raises the focus events.
	/// </summary>
	internal class GridDataGridView : DataGridView {
		readonly GridControl grid;
		bool syncing, moving;
		internal GridDataGridView(GridControl grid) {
			this.grid = grid;
			Dock = DockStyle.Fill;
			VirtualMode = true;
			AllowUserToAddRows = false;
			AllowUserToDeleteRows = false;
			AllowUserToOrderColumns = false;
			AllowUserToResizeRows = false;
			SelectionMode = DataGridViewSelectionMode.CellSelect;
			MultiSelect = false;
			EnableHeadersVisualStyles = false;
		}
		ColumnView View { get { return grid.MainView as ColumnView; } }
		/// <summary>
		/// The view's column shown at a display column; null for none.
		/// </summary>
		internal GridColumn ColumnAt(int index) {
			return index >= 0 && index < Columns.Count ? (GridColumn)Columns[index].Tag : null;
		}
		int IndexOf(GridColumn column) {
			for(int i = 0; i < Columns.Count; i++)
				if(Columns[i].Tag == column) return i;
			return -1;
		}
		internal void Sync() {
			ColumnView view = View;
			syncing = true;
			try {
				SyncColumns(view);
				int rowCount = view == null || Columns.Count == 0 ? 0 : view.RowCount;
				if(RowCount != rowCount) RowCount = rowCount;
				SyncStyles(view as GridView);
				// While a user's move is handed to the view, the view is still between its two
				// focus changes: the display already shows where the user went.
				if(!moving) SyncCurrentCell(view);
			}
			finally {
				syncing = false;
			}
			Invalidate();
		}
		/// <summary>
		/// One display column per visible view column, in VisibleIndex order.
		/// </summary>
		void SyncColumns(ColumnView view) {
			List<GridColumn> shown = view != null ? view.Columns.GetVisibleColumns() : new List<GridColumn>();
			bool same = shown.Count == Columns.Count;
			for(int i = 0; same && i < shown.Count; i++) same = Columns[i].Tag == shown[i];
			if(!same) {
				Rows.Clear();
				Columns.Clear();
				foreach(GridColumn column in shown) {
					DataGridViewTextBoxColumn shownColumn = new DataGridViewTextBoxColumn();
					shownColumn.Tag = column;
					shownColumn.SortMode = DataGridViewColumnSortMode.Programmatic;
					Columns.Add(shownColumn);
				}
			}
			if(view == null) return;
			bool editable = view.OptionsBehavior.Editable;
			foreach(DataGridViewColumn shownColumn in Columns) {
				GridColumn column = (GridColumn)shownColumn.Tag;
				shownColumn.HeaderText = column.ToString();
				shownColumn.Width = Math.Max(column.Width, shownColumn.MinimumWidth);
				shownColumn.ReadOnly = !editable || !column.OptionsColumn.AllowEdit || column.OptionsColumn.ReadOnly;
				shownColumn.ValueType = view.GetColumnType(column);
				shownColumn.HeaderCell.SortGlyphDirection = GetSortOrder(view, column);
			}
		}
		static SortOrder GetSortOrder(ColumnView view, GridColumn column) {
			foreach(GridColumnSortInfo info in view.SortInfo) {
				if(info.Column != column) continue;
				if(info.SortOrder == ColumnSortOrder.Ascending) return SortOrder.Ascending;
				if(info.SortOrder == ColumnSortOrder.Descending) return SortOrder.Descending;
			}
			return SortOrder.None;
		}
		/// <summary>
		/// The view's indicator and colours: rows (even and odd ones while enabled), header panel and
		/// the empty area. The focused row and cell are coloured as their cells are formatted.
		/// </summary>
		void SyncStyles(GridView view) {
			if(view == null) return;
			GridViewAppearances appearance = view.Appearance;
			RowHeadersVisible = view.OptionsView.ShowIndicator;
			BackgroundColor = appearance.Empty.GetBackColor();
			Color back = appearance.Row.GetBackColor(), fore = appearance.Row.GetForeColor();
			DefaultCellStyle.BackColor = back;
			DefaultCellStyle.ForeColor = fore;
			if(appearance.Row.Options.UseFont) DefaultCellStyle.Font = appearance.Row.Font;
			SetRowStyle(RowsDefaultCellStyle, view.OptionsView.EnableAppearanceEvenRow ? appearance.EvenRow : null, back, fore);
			SetRowStyle(AlternatingRowsDefaultCellStyle, view.OptionsView.EnableAppearanceOddRow ? appearance.OddRow : null, back, fore);
			AppearanceObject header = appearance.HeaderPanel;
			ColumnHeadersDefaultCellStyle.BackColor = header.GetBackColor(SystemColors.Control);
			ColumnHeadersDefaultCellStyle.ForeColor = header.GetForeColor(SystemColors.WindowText);
			if(header.Options.UseFont) ColumnHeadersDefaultCellStyle.Font = header.Font;
		}
		static void SetRowStyle(DataGridViewCellStyle style, AppearanceObject appearance, Color back, Color fore) {
			style.BackColor = appearance != null ? appearance.GetBackColor(back) : back;
			style.ForeColor = appearance != null ? appearance.GetForeColor(fore) : fore;
		}
		void SyncCurrentCell(ColumnView view) {
			int row = view == null ? BaseView.InvalidRowHandle : view.FocusedRowHandle;
			if(row < 0 || row >= RowCount || Columns.Count == 0) {
				if(CurrentCell != null) CurrentCell = null;
				return;
			}
			int column = IndexOf(view.FocusedColumn);
			if(column < 0) column = Math.Max(CurrentCellAddress.X, 0);
			if(CurrentCellAddress.X == column && CurrentCellAddress.Y == row) return;
			CurrentCell = this[column, row];
			// The DataGridView may not scroll to a current cell set from code.
			int first = ScrollTo(FirstDisplayedScrollingRowIndex, DisplayedRowCount(false), row);
			if(first != FirstDisplayedScrollingRowIndex) FirstDisplayedScrollingRowIndex = first;
			first = ScrollTo(FirstDisplayedScrollingColumnIndex, DisplayedColumnCount(false), column);
			if(first != FirstDisplayedScrollingColumnIndex) FirstDisplayedScrollingColumnIndex = first;
		}
		/// <summary>
		/// The first index to show so that index is among the count shown; count 0 (nothing laid out
		/// yet) keeps the first.
		/// </summary>
		static int ScrollTo(int first, int count, int index) {
			if(count == 0 || index >= first && index < first + count) return first;
			return index < first ? index : index - count + 1;
		}
		protected override void OnCellFormatting(DataGridViewCellFormattingEventArgs e) {
			base.OnCellFormatting(e);
			GridView view = View as GridView;
			if(view == null || e.RowIndex != view.FocusedRowHandle) return;
			if(e.ColumnIndex == CurrentCellAddress.X) {
				AppearanceObject cell = view.Appearance.FocusedCell;
				e.CellStyle.SelectionBackColor = cell.GetBackColor(e.CellStyle.BackColor);
				e.CellStyle.SelectionForeColor = cell.GetForeColor(e.CellStyle.ForeColor);
				return;
			}
			AppearanceObject row = view.Appearance.FocusedRow;
			e.CellStyle.BackColor = row.GetBackColor(SystemColors.Highlight);
			e.CellStyle.ForeColor = row.GetForeColor(SystemColors.HighlightText);
		}
		protected override void OnCellValueNeeded(DataGridViewCellValueEventArgs e) {
			base.OnCellValueNeeded(e);
			GridColumn column = ColumnAt(e.ColumnIndex);
			if(column != null && View != null) e.Value = View.GetRowCellValue(e.RowIndex, column);
		}
		protected override void OnCellValuePushed(DataGridViewCellValueEventArgs e) {
			base.OnCellValuePushed(e);
			GridColumn column = ColumnAt(e.ColumnIndex);
			if(column != null && View != null) View.SetRowCellValue(e.RowIndex, column, e.Value);
		}
		protected override void OnColumnWidthChanged(DataGridViewColumnEventArgs e) {
			base.OnColumnWidthChanged(e);
			GridColumn column = ColumnAt(e.Column.Index);
			if(!syncing && column != null) column.Width = e.Column.Width;
		}
		/// <summary>
		/// A click or key never puts the current cell on a column that does not allow focus.
		/// </summary>
		protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress, bool validateCurrentCell, bool throughMouseClick) {
			if(!syncing && columnIndex >= 0) columnIndex = GetFocusableColumn(columnIndex, throughMouseClick);
			return base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick);
		}
		/// <summary>
		/// The target itself when it allows focus. Otherwise a click keeps the current column, and a
		/// key goes on past the target in its direction (or back towards the current column); with
		/// no column allowing focus the target is kept.
		/// </summary>
		int GetFocusableColumn(int target, bool byMouse) {
			if(CanFocus(target)) return target;
			int current = CurrentCellAddress.X;
			if(byMouse && CanFocus(current)) return current;
			int step = target < current ? -1 : 1;
			int found = FindFocusable(target + step, step);
			if(found < 0) found = FindFocusable(target - step, -step);
			return found < 0 ? target : found;
		}
		int FindFocusable(int start, int step) {
			for(int i = start; i >= 0 && i < Columns.Count; i += step)
				if(CanFocus(i)) return i;
			return -1;
		}
		bool CanFocus(int index) {
			GridColumn column = ColumnAt(index);
			return column != null && column.OptionsColumn.AllowFocus;
		}
		/// <summary>
		/// The user's move goes to the view, which raises its focus events. When the view ends
		/// elsewhere (a handler moved the focus again), the display follows once the move is done.
		/// </summary>
		protected override void OnCurrentCellChanged(EventArgs e) {
			base.OnCurrentCellChanged(e);
			ColumnView view = View;
			if(syncing || view == null || CurrentCell == null) return;
			Point cell = CurrentCellAddress;
			moving = true;
			try {
				view.FocusedRowHandle = cell.Y;
				GridColumn column = ColumnAt(cell.X);
				if(column != null) view.FocusedColumn = column;
			}
			finally {
				moving = false;
			}
			int shownColumn = IndexOf(view.FocusedColumn);
			if((view.FocusedRowHandle != cell.Y || shownColumn >= 0 && shownColumn != cell.X) && IsHandleCreated) BeginInvoke(new MethodInvoker(Sync));
		}
		/// <summary>
		/// Enter is left to the form's key handlers (KeyPreview) instead of moving to the next row;
		/// in an open editor it ends the edit as usual.
		/// </summary>
		protected override bool IsInputKey(Keys keyData) {
			return keyData == Keys.Enter && !IsCurrentCellInEditMode || base.IsInputKey(keyData);
		}
		protected override bool ProcessDataGridViewKey(KeyEventArgs e) {
			if(e.KeyData == Keys.Enter && !IsCurrentCellInEditMode) return false;
			return base.ProcessDataGridViewKey(e);
		}
	}

	/// <summary>
	/// The auto-filter row: a text box over each shown column. What is typed goes into the view's
	/// auto-filter row (AutoFilterRowHandle), which filters the rows; the box of a column that does
	/// not allow it is read-only.
	/// </summary>
	internal class AutoFilterRowPanel : Panel {
		readonly GridDataGridView display;
		bool syncing;
		internal AutoFilterRowPanel(GridDataGridView display) {
			this.display = display;
			Dock = DockStyle.Top;
			Height = 20;
			Visible = false;
			display.Layout += delegate { Arrange(); };
			display.Scroll += delegate { Arrange(); };
			display.ColumnWidthChanged += delegate { Arrange(); };
		}
		internal void Sync(GridView view) {
			bool show = view != null && view.OptionsView.ShowAutoFilterRow;
			Visible = show;
			if(!show) return;
			syncing = true;
			try {
				bool same = Controls.Count == display.Columns.Count;
				for(int i = 0; same && i < Controls.Count; i++) same = Controls[i].Tag == display.ColumnAt(i);
				if(!same) {
					while(Controls.Count > 0) Controls[0].Dispose();
					for(int i = 0; i < display.Columns.Count; i++) {
						TextBox box = new TextBox();
						box.Tag = display.ColumnAt(i);
						box.TextChanged += OnBoxTextChanged;
						Controls.Add(box);
					}
				}
				foreach(TextBox box in Controls) {
					GridColumn column = (GridColumn)box.Tag;
					box.ReadOnly = !column.OptionsFilter.AllowAutoFilter;
					// The box being typed in keeps its text as typed.
					if(!box.Focused) box.Text = Convert.ToString(view.GetRowCellValue(GridControl.AutoFilterRowHandle, column));
				}
			}
			finally {
				syncing = false;
			}
			Arrange();
		}
		/// <summary>
		/// Puts each box over its column as the display shows it now.
		/// </summary>
		void Arrange() {
			for(int i = 0; i < Controls.Count && i < display.Columns.Count; i++) {
				Rectangle bounds = display.GetColumnDisplayRectangle(i, false);
				Controls[i].Visible = bounds.Width > 0;
				Controls[i].SetBounds(bounds.X, 0, bounds.Width, 0, BoundsSpecified.X | BoundsSpecified.Y | BoundsSpecified.Width);
				Height = Controls[i].Height;
			}
		}
		void OnBoxTextChanged(object sender, EventArgs e) {
			if(syncing) return;
			TextBox box = (TextBox)sender;
			GridColumn column = (GridColumn)box.Tag;
			if(column.View != null) column.View.SetRowCellValue(GridControl.AutoFilterRowHandle, column, ParseValue(column.View.GetColumnType(column), box.Text));
		}
		/// <summary>
		/// The typed text as a value of the field's type where it reads as one (so "5" is the number
		/// 5 for a number field); otherwise the text itself.
		/// </summary>
		static object ParseValue(Type type, string text) {
			if(type == null || type == typeof(string) || text.Length == 0) return text;
			try {
				return TypeDescriptor.GetConverter(type).ConvertFromString(text);
			}
			catch(Exception) {
				return text;
			}
		}
	}
}
