using System.ComponentModel;
using DevExpress.Utils;
namespace DevExpress.XtraGrid.Views.Grid {
	/// <summary>
	/// The appearances of a grid view's elements.
	/// </summary>
	[TypeConverter(typeof(ExpandableObjectConverter))]
	public class GridViewAppearances {
		readonly AppearanceObject columnFilterButton = new AppearanceObject(), columnFilterButtonActive = new AppearanceObject(),
			empty = new AppearanceObject(), evenRow = new AppearanceObject(), filterCloseButton = new AppearanceObject(),
			filterPanel = new AppearanceObject(), fixedLine = new AppearanceObject(), focusedCell = new AppearanceObject(),
			focusedRow = new AppearanceObject(), footerPanel = new AppearanceObject(), groupButton = new AppearanceObject(),
			groupFooter = new AppearanceObject(), groupPanel = new AppearanceObject(), groupRow = new AppearanceObject(),
			headerPanel = new AppearanceObject(), hideSelectionRow = new AppearanceObject(), horzLine = new AppearanceObject(),
			oddRow = new AppearanceObject(), preview = new AppearanceObject(), row = new AppearanceObject(),
			rowSeparator = new AppearanceObject(), selectedRow = new AppearanceObject(), vertLine = new AppearanceObject();
		public AppearanceObject ColumnFilterButton { get { return columnFilterButton; } }
		public AppearanceObject ColumnFilterButtonActive { get { return columnFilterButtonActive; } }
		public AppearanceObject Empty { get { return empty; } }
		public AppearanceObject EvenRow { get { return evenRow; } }
		public AppearanceObject FilterCloseButton { get { return filterCloseButton; } }
		public AppearanceObject FilterPanel { get { return filterPanel; } }
		public AppearanceObject FixedLine { get { return fixedLine; } }
		public AppearanceObject FocusedCell { get { return focusedCell; } }
		public AppearanceObject FocusedRow { get { return focusedRow; } }
		public AppearanceObject FooterPanel { get { return footerPanel; } }
		public AppearanceObject GroupButton { get { return groupButton; } }
		public AppearanceObject GroupFooter { get { return groupFooter; } }
		public AppearanceObject GroupPanel { get { return groupPanel; } }
		public AppearanceObject GroupRow { get { return groupRow; } }
		public AppearanceObject HeaderPanel { get { return headerPanel; } }
		public AppearanceObject HideSelectionRow { get { return hideSelectionRow; } }
		public AppearanceObject HorzLine { get { return horzLine; } }
		public AppearanceObject OddRow { get { return oddRow; } }
		public AppearanceObject Preview { get { return preview; } }
		public AppearanceObject Row { get { return row; } }
		public AppearanceObject RowSeparator { get { return rowSeparator; } }
		public AppearanceObject SelectedRow { get { return selectedRow; } }
		public AppearanceObject VertLine { get { return vertLine; } }
	}
}
