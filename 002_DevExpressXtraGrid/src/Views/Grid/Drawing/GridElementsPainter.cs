/*
 * Holds the painters a grid view draws its elements with, for one look-and-feel style. Each public
 * property builds its painter on first read through a Create* factory and keeps it in a field. A
 * derived set must supply five factories and ElementsStyle; the other factories have defaults it
 * may override. The view passed in supplies the look and feel the painters read.
 */
using DevExpress.LookAndFeel;
using DevExpress.Utils.Drawing;
using DevExpress.XtraEditors.Drawing;
using DevExpress.XtraGrid.Drawing;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Views.Grid.Drawing {
	/// <summary>
	/// The set of element painters a grid view draws with. A derived set names its style and
	/// makes the painters it changes; each painter is made once, on first use.
	/// </summary>
	public abstract class GridElementsPainter {
		/// <summary>
		/// May be null; ElementsLookAndFeel checks for that before reading the view.
		/// </summary>
		readonly BaseView view;
		/// <summary>
		/// The cached painters below stay null until their property is first read.
		/// </summary>
		HeaderObjectPainter column;
		GridFilterButtonPainter filterButton;
		IndicatorObjectPainter indicator;
		ObjectPainter columnSortedShape, openCloseButton, detailButton, specialTopRow;
		GridFilterPanelPainter filterPanel;
		GridGroupPanelPainter groupPanel;
		FooterCellPainter footerCell, groupFooterCell;
		FooterPanelPainter footerPanel, groupFooterPanel;
		protected GridElementsPainter(BaseView view) {
			this.view = view;
		}
		public BaseView View { get { return view; } }
		/// <summary>
		/// The look and feel the view paints with; null outside a grid.
		/// </summary>
		protected UserLookAndFeel ElementsLookAndFeel { get { return view == null ? null : view.ElementsLookAndFeel; } }
		public ActiveLookAndFeelStyle Style { get { return ElementsStyle; } }
		/// <summary>
		/// The first read calls the factory and stores its result, so later reads return that same
		/// object. If a factory returns null, the next read calls it again.
		/// </summary>
		public HeaderObjectPainter Column { get { return column ?? (column = CreateColumnPainter()); } }
		public GridFilterButtonPainter FilterButton { get { return filterButton ?? (filterButton = CreateFilterButtonPainter()); } }
		public IndicatorObjectPainter Indicator { get { return indicator ?? (indicator = CreateIndicatorPainter()); } }
		public ObjectPainter ColumnSortedShape { get { return columnSortedShape ?? (columnSortedShape = CreateColumnSortedShapePainter()); } }
		public GridFilterPanelPainter FilterPanel { get { return filterPanel ?? (filterPanel = CreateFilterPanelPainter()); } }
		public ObjectPainter OpenCloseButton { get { return openCloseButton ?? (openCloseButton = CreateOpenCloseButtonPainter()); } }
		public GridGroupPanelPainter GroupPanel { get { return groupPanel ?? (groupPanel = CreateGroupPanelPainter()); } }
		public ObjectPainter DetailButton { get { return detailButton ?? (detailButton = CreateDetailButtonPainter()); } }
		public FooterCellPainter FooterCell { get { return footerCell ?? (footerCell = CreateFooterCellPainter()); } }
		public FooterPanelPainter FooterPanel { get { return footerPanel ?? (footerPanel = CreateFooterPanelPainter()); } }
		public FooterCellPainter GroupFooterCell { get { return groupFooterCell ?? (groupFooterCell = CreateGroupFooterCellPainter()); } }
		public FooterPanelPainter GroupFooterPanel { get { return groupFooterPanel ?? (groupFooterPanel = CreateGroupFooterPanelPainter()); } }
		public ObjectPainter SpecialTopRow { get { return specialTopRow ?? (specialTopRow = CreateSpecialTopRowPainter()); } }
		/// <summary>
		/// Read through Style; each derived set names its own style here.
		/// </summary>
		protected abstract ActiveLookAndFeelStyle ElementsStyle { get; }
		/// <summary>
		/// The five abstract factories cover the column header, filter button, indicator, sort
		/// shape and filter panel. These are the painters whose look differs between styles.
		/// </summary>
		protected abstract HeaderObjectPainter CreateColumnPainter();
		protected abstract GridFilterButtonPainter CreateFilterButtonPainter();
		protected abstract IndicatorObjectPainter CreateIndicatorPainter();
		protected abstract ObjectPainter CreateColumnSortedShapePainter();
		protected abstract GridFilterPanelPainter CreateFilterPanelPainter();
		/// <summary>
		/// OpenCloseButton and DetailButton default to the same painter type. Each property still
		/// keeps its own instance, so a derived set can replace one without the other.
		/// </summary>
		protected virtual ObjectPainter CreateOpenCloseButtonPainter() { return new DetailButtonObjectPainter(); }
		protected virtual GridGroupPanelPainter CreateGroupPanelPainter() { return new GridGroupPanelPainter(); }
		protected virtual ObjectPainter CreateDetailButtonPainter() { return new DetailButtonObjectPainter(); }
		protected virtual FooterCellPainter CreateFooterCellPainter() { return new FooterCellPainter(); }
		protected virtual FooterPanelPainter CreateFooterPanelPainter() { return new FooterPanelPainter(); }
		/// <summary>
		/// The group footer defaults to the view footer's painter types, but in separate instances
		/// cached in their own fields.
		/// </summary>
		protected virtual FooterCellPainter CreateGroupFooterCellPainter() { return new FooterCellPainter(); }
		protected virtual FooterPanelPainter CreateGroupFooterPanelPainter() { return new FooterPanelPainter(); }
		protected virtual ObjectPainter CreateSpecialTopRowPainter() { return new ObjectPainter(); }
		/// <summary>
		/// The indicator images to use; the base keeps the caller's collection.
		/// </summary>
		public virtual object GetIndicatorImages(object imageCollection) { return imageCollection; }
		public virtual bool ShouldInflateRowOnInvalidate() { return false; }
	}
}
