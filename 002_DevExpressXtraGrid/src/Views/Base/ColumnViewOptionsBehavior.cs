using System.ComponentModel;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.Base {
	/// <summary>
	/// Behaviour options of a column view: whether cells can be edited and whether an opened editor
	/// selects its whole text.
	/// </summary>
	public class ColumnViewOptionsBehavior : ViewBaseOptions {
		readonly ColumnView view;
		bool autoSelectAllInEditor, editable;
		public ColumnViewOptionsBehavior(ColumnView view) {
			this.view = view;
			autoSelectAllInEditor = true;
			editable = true;
		}
		/// <summary>
		/// The view owning these options; null when they were made without one.
		/// </summary>
		protected ColumnView View { get { return view; } }
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether an opened in-place editor selects its whole text.")]
		public virtual bool AutoSelectAllInEditor {
			get { return autoSelectAllInEditor; }
			set {
				if(AutoSelectAllInEditor == value) return;
				bool prevValue = AutoSelectAllInEditor;
				autoSelectAllInEditor = value;
				OnChanged(new BaseOptionChangedEventArgs("AutoSelectAllInEditor", prevValue, AutoSelectAllInEditor));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether end users can edit cell values.")]
		public virtual bool Editable {
			get { return editable; }
			set {
				if(Editable == value) return;
				bool prevValue = Editable;
				editable = value;
				OnChanged(new BaseOptionChangedEventArgs("Editable", prevValue, Editable));
			}
		}
		/// <summary>
		/// Copies the fields inside one batch; a source of another type copies only the base part.
		/// </summary>
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				base.Assign(options);
				ColumnViewOptionsBehavior opt = options as ColumnViewOptionsBehavior;
				if(opt == null) return;
				autoSelectAllInEditor = opt.AutoSelectAllInEditor;
				editable = opt.Editable;
			}
			finally {
				EndUpdate();
			}
		}
	}
}
