using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.Customization;
using DevExpress.XtraGrid.Views.Grid.Handler;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
namespace DevExpress.XtraGrid.Views.Grid {
	/// <summary>
	/// The grid view's state: its option objects, layout fields (each at its DefaultValue when
	/// made), appearances, view info and focus. The grid control shows it.
	/// </summary>
	public partial class GridView : DevExpress.Skins.ISkinProvider {
		readonly GridOptionsHint _optionsHint;
		readonly GridOptionsDetail _optionsDetail;
		readonly GridOptionsCustomization _optionsCustomization;
		readonly GridOptionsNavigation _optionsNavigation;
		readonly GridOptionsMenu _optionsMenu;
		readonly GridOptionsPrint _optionsPrint;
		readonly ViewStyles viewStyles;
		readonly GroupSummarySortInfoCollection groupSummarySortInfo;
		readonly GridViewAppearances appearance;
		readonly GridViewInfo viewInfo;
		readonly GridHandler handler;
		int fixedLineWidth, indicatorWidth, columnPanelRowHeight, rowSeparatorHeight, footerPanelHeight, rowHeight, groupRowHeight;
		int previewLineCount, bestFitMaxRowCount, defaultRelationIndex, leftCoord, topRowIndex;
		string groupFormat, childGridLevelName, vertScrollTipFieldName, previewFieldName, groupPanelText, newItemRowText;
		DevExpress.Utils.ScrollVisibility horzScrollVisibility, vertScrollVisibility;
		GroupFooterShowMode groupFooterShowMode;
		Rectangle customizationFormBounds;
		CustomizationForm customizationForm = null;
		GridColumn fFocusedColumn;
#pragma warning disable 0414
		// Cache markers written by the property setters; the code that reads them comes with the
		// preview and scrolling layout.
		int previewFieldHandle;
		bool requireCheckTopRowIndex;
#pragma warning restore 0414
		public GridView() {
			_optionsHint = new GridOptionsHint();
			_optionsDetail = new GridOptionsDetail();
			_optionsCustomization = new GridOptionsCustomization();
			_optionsNavigation = new GridOptionsNavigation();
			_optionsMenu = new GridOptionsMenu();
			_optionsPrint = new GridOptionsPrint();
			viewStyles = new ViewStyles();
			groupSummarySortInfo = new GroupSummarySortInfoCollection();
			appearance = new GridViewAppearances();
			handler = new GridHandler(this);
			fixedLineWidth = 2;
			indicatorWidth = columnPanelRowHeight = footerPanelHeight = rowHeight = groupRowHeight = -1;
			previewLineCount = bestFitMaxRowCount = -1;
			rowSeparatorHeight = defaultRelationIndex = 0;
			horzScrollVisibility = vertScrollVisibility = DevExpress.Utils.ScrollVisibility.Auto;
			groupFormat = "{0}: [#image]{1} {2}";
			childGridLevelName = vertScrollTipFieldName = previewFieldName = groupPanelText = newItemRowText = "";
			groupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded;
			customizationFormBounds = Rectangle.Empty;
			previewFieldHandle = -1;
			viewInfo = CreateViewInfo();
		}
		protected override ColumnViewOptionsBehavior CreateOptionsBehavior() { return new GridOptionsBehavior(this); }
		protected override ColumnViewOptionsSelection CreateOptionsSelection() { return new GridOptionsSelection(); }
		protected override ColumnViewOptionsView CreateOptionsView() { return new GridOptionsView(); }
		protected virtual GridViewInfo CreateViewInfo() { return new GridViewInfo(this); }
		/// <summary>
		/// The auto-filter row (GridControl.AutoFilterRowHandle) holds each column's filter value.
		/// </summary>
		public override object GetRowCellValue(int rowHandle, GridColumn column) {
			if(rowHandle != GridControl.AutoFilterRowHandle) return base.GetRowCellValue(rowHandle, column);
			return column == null ? null : column.FilterInfo.Value;
		}
		/// <summary>
		/// A value written into the auto-filter row filters the rows by the column, through
		/// CreateFilterRowInfo (null or empty clears it); a column not allowing it is left as is.
		/// </summary>
		public override void SetRowCellValue(int rowHandle, GridColumn column, object value) {
			if(rowHandle != GridControl.AutoFilterRowHandle) base.SetRowCellValue(rowHandle, column, value);
			else if(column != null && column.OptionsFilter.AllowAutoFilter) column.FilterInfo = CreateFilterRowInfo(column, value);
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public GridViewAppearances Appearance { get { return appearance; } }
		[Browsable(false)]
		public GridViewInfo ViewInfo { get { return viewInfo; } }
		/// <summary>
		/// What the view is doing; there is no mouse or editor handling yet, so it stays Normal.
		/// </summary>
		[Browsable(false)]
		public GridState State { get { return GridState.Normal; } }
		internal GridHandler Handler { get { return handler; } }
		/// <summary>
		/// The skin named by the grid's look and feel, which the skin painters draw with.
		/// </summary>
		string DevExpress.Skins.ISkinProvider.SkinName { get { return ElementsLookAndFeel == null ? null : ElementsLookAndFeel.SkinName; } }
		/// <summary>
		/// The content width: the widths of the visible columns summed.
		/// </summary>
		public virtual int CalcHScrollRange() {
			int width = 0;
			foreach(GridColumn column in Columns)
				if(column.Visible) width += column.Width;
			return width;
		}
		/// <summary>
		/// Refreshes one cell; with no cell layout yet the whole view is refreshed.
		/// </summary>
		protected virtual void UpdateCellViewInfo(int rowHandle, GridColumn column, Point hitPoint) { LayoutChanged(); }
		protected virtual void DoLeftCoordChanged() { LayoutChanged(); }
		protected virtual int CheckTopRowIndex(int newTopRowIndex) {
			if(newTopRowIndex >= RowCount) newTopRowIndex = RowCount - 1;
			return newTopRowIndex < 0 ? 0 : newTopRowIndex;
		}
		protected virtual void InternalSetTopRowIndex(int newTopRowIndex) {
			topRowIndex = newTopRowIndex;
			LayoutChanged();
		}
		/// <summary>
		/// The detail relations of the data source's table, one per child relation; null when there
		/// is none. Unless ignoreEmpty is set, a real row gets only the relations it has child rows in.
		/// </summary>
		public virtual GridDetailInfo[] GetDetailInfo(int rowHandle, bool ignoreEmpty) {
			DataView dataView = DataList as DataView;
			BindingSource bindingSource = DataList as BindingSource;
			if(bindingSource != null) dataView = bindingSource.List as DataView;
			if(dataView == null || dataView.Table == null) return null;
			List<GridDetailInfo> details = new List<GridDetailInfo>();
			DataRelationCollection relations = dataView.Table.ChildRelations;
			for(int i = 0; i < relations.Count; i++) {
				if(!ignoreEmpty && IsValidRowHandle(rowHandle)) {
					DataRowView row = DataList[rowHandle] as DataRowView;
					if(row != null && row.CreateChildView(relations[i]).Count == 0) continue;
				}
				details.Add(new GridDetailInfo(i, relations[i].RelationName, relations[i].RelationName));
			}
			return details.Count == 0 ? null : details.ToArray();
		}
	}
}
