using DevExpress.Utils.Drawing;
using DevExpress.XtraEditors.Drawing;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Drawing {
	/// <summary>
	/// Draws the filter panel: its close button and its enable check box through the two painters
	/// given.
	/// </summary>
	public class GridFilterPanelPainter : ObjectPainter {
		readonly EditorButtonPainter buttonPainter;
		readonly ObjectPainter checkPainter;
		public GridFilterPanelPainter(EditorButtonPainter buttonPainter, ObjectPainter checkPainter) {
			this.buttonPainter = buttonPainter;
			this.checkPainter = checkPainter;
		}
		public EditorButtonPainter ButtonPainter { get { return buttonPainter; } }
		public ObjectPainter CheckPainter { get { return checkPainter; } }
	}

	/// <summary>
	/// The skin's filter panel; the stand-in skin has no images, so it uses the flat button and
	/// the check box of the view's look and feel.
	/// </summary>
	public class SkinGridFilterPanelPainter : GridFilterPanelPainter {
		public SkinGridFilterPanelPainter(BaseView view) : base(new EditorButtonPainter(new WebFlatButtonObjectPainter()), CheckPainterHelper.GetPainter(view == null ? null : view.ElementsLookAndFeel)) { }
	}

	/// <summary>
	/// The skin's master-detail button: the plus/minus box.
	/// </summary>
	public class SkinGridDetailButtonPainter : DetailButtonObjectPainter {
		public SkinGridDetailButtonPainter(BaseView view) { }
	}

	/// <summary>
	/// The skin's indent beside the special top rows (auto-filter and new item rows); draws nothing.
	/// </summary>
	public class SkinGridSpecialTopRowIndentPainter : ObjectPainter {
		public SkinGridSpecialTopRowIndentPainter(BaseView view) { }
	}
}
