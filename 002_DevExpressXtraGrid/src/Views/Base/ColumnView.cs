using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
namespace DevExpress.XtraGrid.Views.Base {
	/// <summary>
	/// A view made of columns over the rows of its grid's data source. Row handles are row indexes
	/// in the view's order (the source order, or for a DataTable, DataView or BindingSource over one
	/// the SortInfo order, without the rows the columns' filters leave out). The option objects are
	/// made by the Create* factories, which a derived view overrides. The grid shows the view and
	/// follows each LayoutChanged.
	/// </summary>
	public abstract class ColumnView : BaseView {
		readonly GridColumnCollection columns;
		readonly GridColumnSortInfoCollection sortInfo;
		readonly ColumnViewOptionsBehavior optionsBehavior;
		readonly ColumnViewOptionsSelection optionsSelection;
		readonly ColumnViewOptionsView optionsView;
		int focusedRowHandle = InvalidRowHandle;
		IList dataList;
		bool dataListReady, ownsDataList;
		public event FocusedRowChangedEventHandler FocusedRowChanged;
		public event FocusedColumnChangedEventHandler FocusedColumnChanged;
		protected ColumnView() {
			columns = new GridColumnCollection(this);
			sortInfo = new GridColumnSortInfoCollection(this);
			optionsBehavior = CreateOptionsBehavior();
			optionsSelection = CreateOptionsSelection();
			optionsView = CreateOptionsView();
			optionsBehavior.Changed += delegate { LayoutChanged(); };
			optionsView.Changed += delegate { LayoutChanged(); };
		}
		protected virtual ColumnViewOptionsBehavior CreateOptionsBehavior() { return new ColumnViewOptionsBehavior(this); }
		protected virtual ColumnViewOptionsSelection CreateOptionsSelection() { return new ColumnViewOptionsSelection(); }
		protected virtual ColumnViewOptionsView CreateOptionsView() { return new ColumnViewOptionsView(); }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public ColumnViewOptionsBehavior OptionsBehavior { get { return optionsBehavior; } }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public ColumnViewOptionsSelection OptionsSelection { get { return optionsSelection; } }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public ColumnViewOptionsView OptionsView { get { return optionsView; } }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public GridColumnCollection Columns { get { return columns; } }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public GridColumnSortInfoCollection SortInfo { get { return sortInfo; } }
		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public abstract GridColumn FocusedColumn { get; set; }
		/// <summary>
		/// The number of data rows; 0 without a data source.
		/// </summary>
		[Browsable(false)]
		public virtual int RowCount {
			get {
				IList list = DataList;
				return list == null ? 0 : list.Count;
			}
		}
		/// <summary>
		/// The focused row; InvalidRowHandle while there are no rows. Any other value is brought
		/// into 0..RowCount-1, and a real move raises FocusedRowChanged.
		/// </summary>
		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int FocusedRowHandle {
			get { return focusedRowHandle; }
			set {
				int count = RowCount;
				if(count == 0) value = InvalidRowHandle;
				else if(value < 0) value = 0;
				else if(value >= count) value = count - 1;
				if(focusedRowHandle == value) return;
				int prevHandle = focusedRowHandle;
				CloseEditor();
				focusedRowHandle = value;
				LayoutChanged();
				OnFocusedRowChanged(new FocusedRowChangedEventArgs(prevHandle, focusedRowHandle));
			}
		}
		protected virtual void OnFocusedRowChanged(FocusedRowChangedEventArgs e) {
			FocusedRowChangedEventHandler handler = FocusedRowChanged;
			if(handler != null) handler(this, e);
		}
		/// <summary>
		/// Raises FocusedColumnChanged; called after the focused column is stored.
		/// </summary>
		protected virtual void DoFocusedColumnChanged(GridColumn prevFocusedColumn, GridColumn focusedColumn) {
			FocusedColumnChangedEventHandler handler = FocusedColumnChanged;
			if(handler != null) handler(this, new FocusedColumnChangedEventArgs(prevFocusedColumn, focusedColumn));
		}
		/// <summary>
		/// Scrolls the column into view; the grid already scrolls to the focused cell as it shows it.
		/// </summary>
		public virtual void MakeColumnVisible(GridColumn column) { }
		/// <summary>
		/// The selected rows: the focused row, or null when no row is focused.
		/// </summary>
		public virtual int[] GetSelectedRows() {
			return IsValidRowHandle(FocusedRowHandle) ? new int[] { FocusedRowHandle } : null;
		}
		public bool IsValidRowHandle(int rowHandle) {
			return rowHandle >= 0 && rowHandle < RowCount;
		}
		/// <summary>
		/// The value of the column's field in the row; null for an unknown row, column or field.
		/// </summary>
		public virtual object GetRowCellValue(int rowHandle, GridColumn column) {
			PropertyDescriptor property = GetColumnProperty(column);
			if(property == null || !IsValidRowHandle(rowHandle)) return null;
			return property.GetValue(DataList[rowHandle]);
		}
		/// <summary>
		/// Writes the value into the row's field in the data source.
		/// </summary>
		public virtual void SetRowCellValue(int rowHandle, GridColumn column, object value) {
			PropertyDescriptor property = GetColumnProperty(column);
			if(property == null || !IsValidRowHandle(rowHandle)) return;
			property.SetValue(DataList[rowHandle], value);
			LayoutChanged();
		}
		public object GetFocusedRowCellValue(GridColumn column) { return GetRowCellValue(FocusedRowHandle, column); }
		public object GetFocusedValue() { return GetRowCellValue(FocusedRowHandle, FocusedColumn); }
		/// <summary>
		/// The editor for a cell: the column's own, or null for the default editor. The same holds
		/// for the special rows (such as the auto-filter row).
		/// </summary>
		public virtual RepositoryItem GetRowCellRepositoryItem(int rowHandle, GridColumn column) {
			return column == null ? null : column.ColumnEdit;
		}
		/// <summary>
		/// The text a filter on the column shows for a value: the value's own text.
		/// </summary>
		public virtual string GetFilterDisplayTextByColumn(GridColumn column, object value) {
			return value == null ? "" : value.ToString();
		}
		/// <summary>
		/// Refreshes the view; the grid showing it as its main view follows.
		/// </summary>
		public override void LayoutChanged() {
			base.LayoutChanged();
			if(!IsLoading && GridControl != null && GridControl.MainView == this) GridControl.SyncDisplay();
		}
		/// <summary>
		/// The rows of the grid's data source when this view is the grid's main view; null otherwise.
		/// A change in the list (rows added, removed or edited) refreshes the view.
		/// </summary>
		protected IList DataList {
			get {
				if(!dataListReady) {
					dataList = CreateDataList();
					dataListReady = true;
					IBindingList bindingList = dataList as IBindingList;
					if(bindingList != null) bindingList.ListChanged += OnListChanged;
				}
				return dataList;
			}
		}
		void ReleaseDataList() {
			IBindingList bindingList = dataList as IBindingList;
			if(bindingList != null) bindingList.ListChanged -= OnListChanged;
			// A DataView made for the view's order or filter stays registered with its table until
			// disposed.
			if(ownsDataList) ((DataView)dataList).Dispose();
			ownsDataList = false;
			dataList = null;
			dataListReady = false;
		}
		void OnListChanged(object sender, ListChangedEventArgs e) {
			FocusedRowHandle = focusedRowHandle;
			CheckFocusedColumn();
			LayoutChanged();
		}
		IList CreateDataList() {
			if(GridControl == null || GridControl.MainView != this) return null;
			object source = GridControl.DataSource;
			IListSource listSource = source as IListSource;
			IList list = listSource != null ? listSource.GetList() : source as IList;
			// A sorted or filtered view of a table gets its own DataView, so the caller's view keeps
			// its order and rows.
			BindingSource bindingSource = list as BindingSource;
			DataView dataView = (bindingSource != null ? bindingSource.List : list) as DataView;
			string sort = SortInfo.GetSortString(), filter = GetFilterString();
			if(dataView == null || sort.Length == 0 && filter.Length == 0) return list;
			if(dataView.RowFilter.Length > 0) filter = filter.Length == 0 ? dataView.RowFilter : "(" + dataView.RowFilter + ") AND " + filter;
			ownsDataList = true;
			try {
				return new DataView(dataView.Table, filter, sort, dataView.RowStateFilter);
			}
			catch(DataException) {
				// A filter the table cannot evaluate (such as text typed for a number) keeps no row.
				return new DataView(dataView.Table, "false", sort, dataView.RowStateFilter);
			}
		}
		/// <summary>
		/// The columns' filters joined by AND, in DataView RowFilter form; empty when none is set.
		/// </summary>
		string GetFilterString() {
			StringBuilder filter = new StringBuilder();
			foreach(GridColumn column in Columns) {
				string criterion = column.FilterInfo.FilterString;
				if(criterion.Length == 0) continue;
				if(filter.Length > 0) filter.Append(" AND ");
				filter.Append('(').Append(criterion).Append(')');
			}
			return filter.ToString();
		}
		/// <summary>
		/// The type of the column's field; null for an unknown column or field.
		/// </summary>
		internal Type GetColumnType(GridColumn column) {
			PropertyDescriptor property = GetColumnProperty(column);
			return property == null ? null : property.PropertyType;
		}
		PropertyDescriptor GetColumnProperty(GridColumn column) {
			IList list = DataList;
			if(list == null || column == null) return null;
			ITypedList typedList = list as ITypedList;
			PropertyDescriptorCollection properties = typedList != null ? typedList.GetItemProperties(null) : (list.Count > 0 ? TypeDescriptor.GetProperties(list[0]) : null);
			return properties == null ? null : properties.Find(column.FieldName, true);
		}
		/// <summary>
		/// Takes up a new data source, order or filter: the first row gets the focus.
		/// </summary>
		protected internal override void OnDataSourceChanged() {
			ReleaseDataList();
			if(IsLoading) return;
			FocusedRowHandle = 0;
			CheckFocusedColumn();
			LayoutChanged();
		}
		/// <summary>
		/// Once there are rows, the focused column stays if it is still a column of the view, else
		/// the first visible column allowing focus takes it. Without rows nothing is focused, and no
		/// focus event comes before a row can be focused.
		/// </summary>
		void CheckFocusedColumn() {
			if(RowCount > 0 && (FocusedColumn == null || FocusedColumn.View != this)) FocusedColumn = GetFirstFocusableColumn();
		}
		GridColumn GetFirstFocusableColumn() {
			List<GridColumn> shown = Columns.GetVisibleColumns();
			foreach(GridColumn column in shown)
				if(column.OptionsColumn.AllowFocus) return column;
			return shown.Count > 0 ? shown[0] : null;
		}
	}
}
