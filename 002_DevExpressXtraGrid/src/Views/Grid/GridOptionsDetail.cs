/*
 * Holds the master-detail switches of a grid view. They control whether details are shown at all,
 * how master rows expand, whether details zoom, and how detail tabs, tooltips and expand buttons
 * appear. Every setter follows one pattern: it returns if the value is unchanged, and otherwise
 * stores the value and raises OnChanged with the option name and the previous and new values.
 * Assign copies every field from another GridOptionsDetail between BeginUpdate and EndUpdate.
 * ConvertFromFlags sets seven of the properties from a BehaviorOptionsFlags value through their
 * setters.
 */
using System.ComponentModel;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Design;
namespace DevExpress.XtraGrid.Views.Grid {
	public class GridOptionsDetail : ViewBaseOptions {
		bool allowExpandEmptyDetails, allowZoomDetail, enableMasterViewMode, autoZoomDetail, 
			  enableDetailToolTip, showDetailTabs, smartDetailHeight, smartDetailExpand, smartDetailExpandButton, allowOnlyOneMasterRowExpanded;
		/// <summary>
		/// Master view mode, zoom, detail tabs, smart expand and the smart expand button start on.
		/// Expanding empty details, auto zoom, detail tooltips, smart height and the
		/// single-expanded-master-row rule start off. Each of these matches the DefaultValue
		/// attribute on its property.
		/// </summary>
		public GridOptionsDetail() {
			smartDetailExpand = true;
			enableMasterViewMode = true;
			smartDetailExpandButton = true;
			allowExpandEmptyDetails = false;
			allowZoomDetail = true;
			autoZoomDetail = false;
			enableDetailToolTip = false;
			showDetailTabs = true;
			smartDetailHeight = false;
			allowOnlyOneMasterRowExpanded = false;
		}
		[DefaultValue(false), XtraSerializableProperty, Description("Gets or sets a value specifying whether several master rows can be expanded simultaneously.")]
		public virtual bool AllowOnlyOneMasterRowExpanded { 
			get { return allowOnlyOneMasterRowExpanded; }
			set {
				// An equal value returns at once, so repeated assignments raise no notification.
				if(AllowOnlyOneMasterRowExpanded == value) return;
				// The old value is captured before the field changes, so the event can report both
				// the old and the new value.
				bool prevAllowOnlyOneMasterRowExpanded = AllowOnlyOneMasterRowExpanded;
				allowOnlyOneMasterRowExpanded = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowOnlyOneMasterRowExpanded", prevAllowOnlyOneMasterRowExpanded, AllowOnlyOneMasterRowExpanded));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether master-detail expand buttons are displayed grayed out when their associated detail rows don't contain any data.")]
		public virtual bool SmartDetailExpandButton {
			get { return smartDetailExpandButton; }
			set {
				if(SmartDetailExpandButton == value) return;
				bool prevSmartDetailExpandButton = SmartDetailExpandButton;
				smartDetailExpandButton = value;
				OnChanged(new BaseOptionChangedEventArgs("SmartDetailExpandButton", prevSmartDetailExpandButton, SmartDetailExpandButton));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets a value specifying whether a view is automatically scrolled when one of its detail views is expanded, so all rows in that detail view will be displayed.")]
		public virtual bool SmartDetailExpand {
			get { return smartDetailExpand; }
			set {
				if(SmartDetailExpand == value) return;
				bool prevSmartDetailExpand = SmartDetailExpand;
				smartDetailExpand = value;
				OnChanged(new BaseOptionChangedEventArgs("SmartDetailExpand", prevSmartDetailExpand, SmartDetailExpand));
			}
		}
		[DefaultValue(false), XtraSerializableProperty, Description("Gets or sets a value specifying whether master rows can be expanded when details have no data.")]
		public virtual bool AllowExpandEmptyDetails {
			get { return allowExpandEmptyDetails; }
			set {
				if(AllowExpandEmptyDetails == value) return;
				bool prevAllowExpandEmptyDetails = AllowExpandEmptyDetails;
				allowExpandEmptyDetails = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowExpandEmptyDetails", prevAllowExpandEmptyDetails, AllowExpandEmptyDetails));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets a value specifying whether the view's immediate details can be maximized to fit the entire grid control's area.")]
		public virtual bool AllowZoomDetail {
			get { return allowZoomDetail; }
			set {
				if(AllowZoomDetail == value) return;
				bool prevAllowZoomDetail = AllowZoomDetail;
				allowZoomDetail = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowZoomDetail", prevAllowZoomDetail, AllowZoomDetail));
			}
		}
		[DefaultValue(false), XtraSerializableProperty, Description("Gets or sets a value specifying whether details are automatically maximized to fit the entire grid control's area when corresponding master rows are expanded.")]
		public virtual bool AutoZoomDetail {
			get { return autoZoomDetail; }
			set {
				// AutoZoomDetail is stored on its own; nothing in this class links it to
				// AllowZoomDetail.
				if(AutoZoomDetail == value) return;
				bool prevAutoZoomDetail = AutoZoomDetail;
				autoZoomDetail = value;
				OnChanged(new BaseOptionChangedEventArgs("AutoZoomDetail", prevAutoZoomDetail, AutoZoomDetail));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets a value specifying whether the view's details can be displayed.")]
		public virtual bool EnableMasterViewMode {
			get { return enableMasterViewMode; }
			set {
				if(EnableMasterViewMode == value) return;
				bool prevEnableMasterViewMode = EnableMasterViewMode;
				enableMasterViewMode = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableMasterViewMode", prevEnableMasterViewMode, EnableMasterViewMode));
			}
		}
		[DefaultValue(false), XtraSerializableProperty, Description("Gets or sets a value specifying whether detail tooltips are enabled.")]
		public virtual bool EnableDetailToolTip {
			get { return enableDetailToolTip; }
			set {
				if(EnableDetailToolTip == value) return;
				bool prevEnableDetailToolTip = EnableDetailToolTip;
				enableDetailToolTip = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableDetailToolTip", prevEnableDetailToolTip, EnableDetailToolTip));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets a value specifying whether detail tabs are displayed.")]
		public virtual bool ShowDetailTabs {
			get { return showDetailTabs; }
			set {
				if(ShowDetailTabs == value) return;
				bool prevShowDetailTabs = ShowDetailTabs;
				showDetailTabs = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowDetailTabs", prevShowDetailTabs, ShowDetailTabs));
			}
		}
		[DefaultValue(false), XtraSerializableProperty, Description("Reserved for future use.")]
		public virtual bool SmartDetailHeight {
			get { return smartDetailHeight; }
			set {
				if(SmartDetailHeight == value) return;
				bool prevSmartDetailHeight = SmartDetailHeight;
				smartDetailHeight = value;
				OnChanged(new BaseOptionChangedEventArgs("SmartDetailHeight", prevSmartDetailHeight, SmartDetailHeight));
			}
		}
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				// base.Assign runs first, so the shared options are copied even when the source is
				// not a GridOptionsDetail.
				base.Assign(options);
				GridOptionsDetail opt = options as GridOptionsDetail;
				// A source of another type stops here; finally still calls EndUpdate, so the
				// update bracket stays balanced.
				if(opt == null) return;
				// Writing fields instead of properties skips the separate OnChanged calls during
				// the copy.
				allowOnlyOneMasterRowExpanded = opt.AllowOnlyOneMasterRowExpanded;
				smartDetailExpandButton = opt.SmartDetailExpandButton;
				allowExpandEmptyDetails = opt.AllowExpandEmptyDetails;
				allowZoomDetail = opt.AllowZoomDetail;
				autoZoomDetail = opt.AutoZoomDetail;
				enableDetailToolTip = opt.EnableDetailToolTip;
				enableMasterViewMode = opt.EnableMasterViewMode;
				showDetailTabs = opt.ShowDetailTabs;
				smartDetailHeight = opt.SmartDetailHeight;
				smartDetailExpand = opt.SmartDetailExpand;
			}
			finally {
				EndUpdate();
			}
		}
		internal void ConvertFromFlags(BehaviorOptionsFlags flags) {
			// Each property becomes true only when its bit is present, so flags of zero make all
			// seven false. For example, flags holding AllowZoomDetail and EnableMasterViewMode
			// leave those two true and the other five false. ShowDetailTabs, SmartDetailExpand and
			// SmartDetailExpandButton keep their current values. Because the setters are used,
			// OnChanged fires for each property whose value actually changes.
			AllowOnlyOneMasterRowExpanded = (flags & BehaviorOptionsFlags.AllowOnlyOneMasterRowExpanded) != 0;
			AllowExpandEmptyDetails = (flags & BehaviorOptionsFlags.AllowExpandEmptyDetails) != 0;
			AllowZoomDetail = (flags & BehaviorOptionsFlags.AllowZoomDetail) != 0;
			AutoZoomDetail = (flags & BehaviorOptionsFlags.AutoZoomDetail) != 0;
			EnableDetailToolTip = (flags & BehaviorOptionsFlags.EnableDetailToolTip) != 0;
			EnableMasterViewMode = (flags & BehaviorOptionsFlags.EnableMasterViewMode) != 0;
			SmartDetailHeight = (flags & BehaviorOptionsFlags.SmartDetailHeight) != 0;
		}
	}
}
