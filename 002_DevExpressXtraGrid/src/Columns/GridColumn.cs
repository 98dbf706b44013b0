using System.ComponentModel;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Columns {
	/// <summary>
	/// One column of a view: the field it shows, its caption, width, place among the visible
	/// columns and its options. A new column is hidden (VisibleIndex -1) and belongs to no view.
	/// </summary>
	[DesignTimeVisible(false), ToolboxItem(false)]
	public class GridColumn : Component {
		string caption = "", fieldName = "", name = "";
		int visibleIndex = -1, width = 75, absoluteIndex = -1;
		ColumnView view;
		RepositoryItem columnEdit;
		ColumnFilterMode filterMode = ColumnFilterMode.Value;
		readonly OptionsColumn optionsColumn = new OptionsColumn();
		readonly OptionsColumnFilter optionsFilter = new OptionsColumnFilter();
		ColumnFilterInfo filterInfo = ColumnFilterInfo.Empty;
		public GridColumn() {
			optionsColumn.Changed += delegate { LayoutChanged(); };
			optionsFilter.Changed += delegate { LayoutChanged(); };
		}
		[DefaultValue(""), Localizable(true)]
		public string Caption {
			get { return caption; }
			set {
				if(value == null) value = "";
				if(caption == value) return;
				caption = value;
				LayoutChanged();
			}
		}
		/// <summary>
		/// The data field shown; it is matched to the source's fields ignoring case.
		/// </summary>
		[DefaultValue("")]
		public string FieldName {
			get { return fieldName; }
			set {
				if(value == null) value = "";
				if(fieldName == value) return;
				fieldName = value;
				LayoutChanged();
			}
		}
		[DefaultValue(""), Browsable(false)]
		public string Name {
			get { return name; }
			set { name = value ?? ""; }
		}
		/// <summary>
		/// Showing a hidden column puts it after the visible ones; hiding it sets VisibleIndex to -1.
		/// </summary>
		[DefaultValue(false)]
		public bool Visible {
			get { return visibleIndex >= 0; }
			set {
				if(Visible == value) return;
				VisibleIndex = value ? (view == null ? 0 : view.Columns.VisibleCount) : -1;
			}
		}
		/// <summary>
		/// Position among the visible columns; -1 (and anything lower) hides the column.
		/// </summary>
		[DefaultValue(-1)]
		public int VisibleIndex {
			get { return visibleIndex; }
			set {
				if(value < -1) value = -1;
				if(visibleIndex == value) return;
				visibleIndex = value;
				LayoutChanged();
			}
		}
		[DefaultValue(75)]
		public int Width {
			get { return width; }
			set {
				if(value < 0) value = 0;
				if(width == value) return;
				width = value;
				LayoutChanged();
			}
		}
		/// <summary>
		/// Index in the view's Columns collection; -1 while the column belongs to no view.
		/// </summary>
		[Browsable(false)]
		public int AbsoluteIndex { get { return absoluteIndex; } }
		/// <summary>
		/// The view holding the column; null once the column is removed from it.
		/// </summary>
		[Browsable(false)]
		public ColumnView View { get { return view; } }
		/// <summary>
		/// The editor for the column's cells; null for the view's default editor.
		/// </summary>
		[DefaultValue(null)]
		public RepositoryItem ColumnEdit {
			get { return columnEdit; }
			set { columnEdit = value; }
		}
		/// <summary>
		/// Whether the column filters by the cell values or by their display text.
		/// </summary>
		[DefaultValue(ColumnFilterMode.Value)]
		public ColumnFilterMode FilterMode {
			get { return filterMode; }
			set { filterMode = value; }
		}
		public ColumnFilterMode GetFilterMode() { return FilterMode; }
		/// <summary>
		/// The column's filter, such as the one the auto-filter row sets; the view shows only the
		/// rows every column's filter keeps. Null sets ColumnFilterInfo.Empty, no filter.
		/// </summary>
		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public ColumnFilterInfo FilterInfo {
			get { return filterInfo; }
			set {
				filterInfo = value ?? ColumnFilterInfo.Empty;
				if(view != null) view.OnDataSourceChanged();
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public OptionsColumn OptionsColumn { get { return optionsColumn; } }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public OptionsColumnFilter OptionsFilter { get { return optionsFilter; } }
		internal void SetView(ColumnView view, int absoluteIndex) {
			this.view = view;
			this.absoluteIndex = absoluteIndex;
		}
		void LayoutChanged() {
			if(view != null) view.LayoutChanged();
		}
		public override string ToString() { return caption.Length > 0 ? caption : fieldName; }
	}
}
