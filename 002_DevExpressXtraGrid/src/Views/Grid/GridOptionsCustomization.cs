using System.ComponentModel;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.Grid {
	/// <summary>
	/// What end users may rearrange in a grid view: move columns, filter, group and sort. All are
	/// allowed by default.
	/// </summary>
	public class GridOptionsCustomization : ViewBaseOptions {
		bool allowColumnMoving, allowFilter, allowGroup, allowSort;
		public GridOptionsCustomization() {
			allowColumnMoving = true;
			allowFilter = true;
			allowGroup = true;
			allowSort = true;
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether end users can move columns.")]
		public virtual bool AllowColumnMoving {
			get { return allowColumnMoving; }
			set {
				if(AllowColumnMoving == value) return;
				bool prevValue = AllowColumnMoving;
				allowColumnMoving = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowColumnMoving", prevValue, AllowColumnMoving));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether end users can filter the rows.")]
		public virtual bool AllowFilter {
			get { return allowFilter; }
			set {
				if(AllowFilter == value) return;
				bool prevValue = AllowFilter;
				allowFilter = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowFilter", prevValue, AllowFilter));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether end users can group the rows.")]
		public virtual bool AllowGroup {
			get { return allowGroup; }
			set {
				if(AllowGroup == value) return;
				bool prevValue = AllowGroup;
				allowGroup = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowGroup", prevValue, AllowGroup));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether end users can sort the rows.")]
		public virtual bool AllowSort {
			get { return allowSort; }
			set {
				if(AllowSort == value) return;
				bool prevValue = AllowSort;
				allowSort = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowSort", prevValue, AllowSort));
			}
		}
		/// <summary>
		/// Copies the fields inside one batch; a source of another type copies only the base part.
		/// </summary>
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				base.Assign(options);
				GridOptionsCustomization opt = options as GridOptionsCustomization;
				if(opt == null) return;
				allowColumnMoving = opt.AllowColumnMoving;
				allowFilter = opt.AllowFilter;
				allowGroup = opt.AllowGroup;
				allowSort = opt.AllowSort;
			}
			finally {
				EndUpdate();
			}
		}
		/// <summary>
		/// Goes through the setters, so each option that changes raises its own event; an absent
		/// flag turns its option off.
		/// </summary>
		internal void ConvertFromFlags(BehaviorOptionsFlags flags) {
			AllowColumnMoving = (flags & BehaviorOptionsFlags.AllowColumnMoving) != 0;
			AllowFilter = (flags & BehaviorOptionsFlags.AllowFilter) != 0;
			AllowGroup = (flags & BehaviorOptionsFlags.AllowGroup) != 0;
			AllowSort = (flags & BehaviorOptionsFlags.AllowSort) != 0;
		}
	}
}
