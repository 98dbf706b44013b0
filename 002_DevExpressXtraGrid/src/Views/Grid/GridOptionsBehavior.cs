/*
 * Holds grid-specific behavior switches on top of the column view's behavior options. Each setter
 * ignores an unchanged value; otherwise it stores the new value and raises OnChanged with the
 * option name and the old and new values. Assign copies all five switches from another
 * GridOptionsBehavior straight into the fields between BeginUpdate and EndUpdate. ConvertFromFlags
 * maps a BehaviorOptionsFlags bit set onto properties through their setters.
 * AllowOnlyOneMasterRowExpanded keeps no state of its own and forwards to the owning GridView's
 * detail options.
 */
using System;
using System.ComponentModel;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.Grid {
	public class GridOptionsBehavior : DevExpress.XtraGrid.Views.Base.ColumnViewOptionsBehavior {
        /// <summary>
        /// Used as the option name in the AutoExpandAllGroups change notification, in place of a
        /// string literal.
        /// </summary>
        internal const string AutoExpandAllGroupsName = "AutoExpandAllGroups";
		bool autoUpdateTotalSummary, keepGroupExpandedOnSorting, smartVertScrollBar, allowIncrementalSearch, autoExpandAllGroups;
		public GridOptionsBehavior(DevExpress.XtraGrid.Views.Base.ColumnView view) : base(view) {
			autoUpdateTotalSummary = true;
            autoExpandAllGroups = false;
			keepGroupExpandedOnSorting = true;
			smartVertScrollBar = true;
			allowIncrementalSearch = false;
		}
		/// <summary>
		/// Builds the options with a null view; the defaults set above still apply.
		/// </summary>
		public GridOptionsBehavior() : this(null) {}
		/// <summary>
		/// The as cast yields null when the base view is not a GridView.
		/// </summary>
		protected GridView View { get { return base.View as GridView; } }
		[DefaultValue(false), XtraSerializableProperty, Description("Gets or sets a value specifying whether end users can locate rows by typing the desired column value.")]
		public virtual bool AllowIncrementalSearch {
			get { return allowIncrementalSearch; }
			set {
				// Assigning the current value returns early, so an assignment that changes nothing
				// raises no notification.
				if(AllowIncrementalSearch == value) return;
				bool prevAllowIncrementalSearch = AllowIncrementalSearch;
				allowIncrementalSearch = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowIncrementalSearch", prevAllowIncrementalSearch, AllowIncrementalSearch));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets a value specifying whether total summaries are automatically updated when changing column values.")]
		public virtual bool AutoUpdateTotalSummary {
			get { return autoUpdateTotalSummary; }
			set {
				if(AutoUpdateTotalSummary == value) return;
				bool prevAutoUpdateTotalSummary = AutoUpdateTotalSummary;
				autoUpdateTotalSummary = value;
				OnChanged(new BaseOptionChangedEventArgs("AutoUpdateTotalSummary", prevAutoUpdateTotalSummary, AutoUpdateTotalSummary));
			}
		}
		[XtraSerializableProperty, DefaultValue(false), Description("Gets or sets whether all the groups within the view are automatically expanded.")]
		public virtual bool AutoExpandAllGroups { 
			get { return autoExpandAllGroups; }
			set {
				if(AutoExpandAllGroups == value) return;
				bool prevAutoExpandAllGroups = AutoExpandAllGroups;
				autoExpandAllGroups = value;
				OnChanged(new BaseOptionChangedEventArgs(AutoExpandAllGroupsName, prevAutoExpandAllGroups, AutoExpandAllGroups));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets a value specifying whether the group rows' expanded state is preserved when applying data sorting.")]
		public virtual bool KeepGroupExpandedOnSorting {
			get { return keepGroupExpandedOnSorting; }
			set {
				if(KeepGroupExpandedOnSorting == value) return;
				bool prevKeepGroupExpandedOnSorting = KeepGroupExpandedOnSorting;
				keepGroupExpandedOnSorting = value;
				OnChanged(new BaseOptionChangedEventArgs("KeepGroupExpandedOnSorting", prevKeepGroupExpandedOnSorting, KeepGroupExpandedOnSorting));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets a value specifying whether scrolling the view to the bottom places the last row to the top of the view. ")]
		public virtual bool SmartVertScrollBar {
			get { return smartVertScrollBar; }
			set {
				if(SmartVertScrollBar == value) return;
				bool prevSmartVertScrollBar = SmartVertScrollBar;
				smartVertScrollBar = value;
				OnChanged(new BaseOptionChangedEventArgs("SmartVertScrollBar", prevSmartVertScrollBar, SmartVertScrollBar));
			}
		}
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				base.Assign(options);
				GridOptionsBehavior opt = options as GridOptionsBehavior;
				// For a source of another options type, only the base options are copied. The
				// return still passes through finally, so EndUpdate is called.
				if(opt == null) return;
				// Fields are written directly, bypassing the setters, so no separate OnChanged is
				// raised for each property during the copy.
				autoExpandAllGroups = opt.AutoExpandAllGroups;
				allowIncrementalSearch = opt.AllowIncrementalSearch;
				autoUpdateTotalSummary = opt.AutoUpdateTotalSummary;
				keepGroupExpandedOnSorting = opt.KeepGroupExpandedOnSorting;
				smartVertScrollBar = opt.SmartVertScrollBar;
			}
			finally {
				EndUpdate();
			}
		}
		internal void ConvertFromFlags(BehaviorOptionsFlags flags) {
			// Each property is true exactly when its bit is set, so a flags value of zero turns
			// all five off. For example, flags holding only Editable give Editable true and the
			// other four false. AllowIncrementalSearch and AutoExpandAllGroups are not touched.
			AutoSelectAllInEditor = (flags & BehaviorOptionsFlags.AutoSelectAllInEditor) != 0;
			AutoUpdateTotalSummary = (flags & BehaviorOptionsFlags.AutoUpdateTotalSummary) != 0;
			Editable = (flags & BehaviorOptionsFlags.Editable) != 0;
			KeepGroupExpandedOnSorting = (flags & BehaviorOptionsFlags.KeepGroupExpandedOnSorting) != 0;
			SmartVertScrollBar = (flags & BehaviorOptionsFlags.SmartVertScrollBar) != 0;
		}
		[Browsable(false), EditorBrowsable(EditorBrowsableState.Never), Obsolete("Use the OptionsDetail.AllowOnlyOneMasterRowExpanded property instead."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AllowOnlyOneMasterRowExpanded {
			// Reads and writes View.OptionsDetail, so it needs a GridView owner. It is hidden from
			// the property grid, from code editors and from designer serialization.
			get { return View.OptionsDetail.AllowOnlyOneMasterRowExpanded; }
			set { View.OptionsDetail.AllowOnlyOneMasterRowExpanded = value; }
		}
	}
}
