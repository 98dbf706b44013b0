using System.ComponentModel;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.Base {
	/// <summary>
	/// Display options of a column view: whether the filter panel is shown.
	/// </summary>
	public class ColumnViewOptionsView : ViewBaseOptions {
		bool showFilterPanel;
		public ColumnViewOptionsView() {
			showFilterPanel = true;
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether the filter panel is shown while the view is filtered.")]
		public virtual bool ShowFilterPanel {
			get { return showFilterPanel; }
			set {
				if(ShowFilterPanel == value) return;
				bool prevValue = ShowFilterPanel;
				showFilterPanel = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowFilterPanel", prevValue, ShowFilterPanel));
			}
		}
		/// <summary>
		/// Copies the field inside one batch; a source of another type copies only the base part.
		/// </summary>
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				base.Assign(options);
				ColumnViewOptionsView opt = options as ColumnViewOptionsView;
				if(opt == null) return;
				showFilterPanel = opt.ShowFilterPanel;
			}
			finally {
				EndUpdate();
			}
		}
	}
}
