/*
 * Provides the web-styled set of grid element painters by overriding the painter factory methods
 * of GridElementsPainter. Column headers, the indicator and the filter buttons use web button
 * painters, and sort glyphs use the flat shape painter. ElementsStyle is fixed to Flat whatever
 * look-and-feel the view has.
 */
using DevExpress.LookAndFeel;
using DevExpress.Utils.Drawing;
using DevExpress.XtraEditors.Drawing;
using DevExpress.XtraGrid.Drawing;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
namespace DevExpress.XtraGrid.Views.Grid.Drawing
{
	public class GridWebElementsPainter : GridElementsPainter
	{
		public GridWebElementsPainter(BaseView view) : base(view)
		{
		}
		protected override HeaderObjectPainter CreateColumnPainter()
		{
			return new HeaderObjectPainter(new HeaderWebButtonObjectPainter());
		}
		protected override ActiveLookAndFeelStyle ElementsStyle
		{
			get
			{
				return ActiveLookAndFeelStyle.Flat;
			}
		}
		protected override GridFilterButtonPainter CreateFilterButtonPainter()
		{
			return new GridFilterButtonPainter(new EditorButtonPainter(new WebFlatButtonObjectPainter()));
		}
		protected override IndicatorObjectPainter CreateIndicatorPainter()
		{
			return new IndicatorObjectPainter(new WebIndicatorButtonObjectPainter());
		}
		protected override ObjectPainter CreateColumnSortedShapePainter()
		{
			return new FlatSortedShapeObjectPainter();
		}
		protected override GridFilterPanelPainter CreateFilterPanelPainter()
		{
			// Only the check painter depends on ElementsLookAndFeel. The panel's button painter is
			// always the web flat one.
			return new GridFilterPanelPainter(new EditorButtonPainter(new WebFlatButtonObjectPainter()), CheckPainterHelper.GetPainter(this.ElementsLookAndFeel));
		}
	}
}
