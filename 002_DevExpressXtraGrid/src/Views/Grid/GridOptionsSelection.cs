/*
 * Extends the column view's selection options with grid switches. These cover focused-cell,
 * focused-row and hidden-selection appearances, selection through the row indicator, and inverted
 * focus styling. Setters skip unchanged values; otherwise they store the value and raise OnChanged
 * with the old and new values. Assign copies the five switches from another GridOptionsSelection
 * between BeginUpdate and EndUpdate. ConvertFromFlags sets only the inherited MultiSelect option,
 * from a BehaviorOptionsFlags value.
 */
using System.ComponentModel;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Views.Grid {
	public class GridOptionsSelection : DevExpress.XtraGrid.Views.Base.ColumnViewOptionsSelection {
		bool invertSelection, enableAppearanceFocusedRow, enableAppearanceFocusedCell, enableAppearanceHideSelection, useIndicatorForSelection;
		/// <summary>
		/// Every switch starts enabled except InvertSelection, matching the DefaultValue
		/// attributes.
		/// </summary>
		public GridOptionsSelection() { 
			invertSelection = false;
			enableAppearanceHideSelection = true;
			enableAppearanceFocusedRow  = true;
			enableAppearanceFocusedCell = true;
			useIndicatorForSelection = true;
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether rows can be selected via the Row Indicator Panel when the grid is in multiple selection mode.")]
		public virtual bool UseIndicatorForSelection {
			get { return useIndicatorForSelection; }
			set {
				if(UseIndicatorForSelection == value) return;
				// Reading the field here gives the same previous value that the property would
				// return.
				bool prevUseIndicatorForSelection = useIndicatorForSelection;
				useIndicatorForSelection = value;
				OnChanged(new BaseOptionChangedEventArgs("UseIndicatorForSelection", prevUseIndicatorForSelection, UseIndicatorForSelection));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether the appearance settings for focused cell are enabled.")]
		public virtual bool EnableAppearanceFocusedCell { 
			get { return enableAppearanceFocusedCell; }
			set {
				if(EnableAppearanceFocusedCell == value) return;
				bool prevEnableAppearanceFocusedCell = EnableAppearanceFocusedCell;
				enableAppearanceFocusedCell = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableAppearanceFocusedCell", prevEnableAppearanceFocusedCell, EnableAppearanceFocusedCell));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether the appearance settings for focused row are enabled.")]
		public virtual bool EnableAppearanceFocusedRow { 
			get { return enableAppearanceFocusedRow; }
			set {
				if(EnableAppearanceFocusedRow == value) return;
				bool prevEnableAppearanceFocusedRow = EnableAppearanceFocusedRow;
				enableAppearanceFocusedRow = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableAppearanceFocusedRow", prevEnableAppearanceFocusedRow, EnableAppearanceFocusedRow));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether the appearance settings used to paint the selected row(s) when the grid control is not focused are enabled.")]
		public virtual bool EnableAppearanceHideSelection { 
			get { return enableAppearanceHideSelection; }
			set {
				if(EnableAppearanceHideSelection == value) return;
				bool prevEnableAppearanceHideSelection = EnableAppearanceHideSelection;
				enableAppearanceHideSelection = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableAppearanceHideSelection", prevEnableAppearanceHideSelection, EnableAppearanceHideSelection));
			}
		}
		[DefaultValue(false), XtraSerializableProperty, Description("Gets or sets a value specifying whether the focused style is applied to the focused cell only or to all but the focused row cell.")]
		public virtual bool InvertSelection {
			get { return invertSelection; }
			set {
				if(InvertSelection == value) return;
				bool prevInvertSelection = InvertSelection;
				invertSelection = value;
				OnChanged(new BaseOptionChangedEventArgs("InvertSelection", prevInvertSelection, InvertSelection));
			}
		}
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				// base.Assign runs before the type check, so a source of another options type
				// still passes on the shared selection options.
				base.Assign(options);
				GridOptionsSelection opt = options as GridOptionsSelection;
				// On this early return, finally still calls EndUpdate to balance BeginUpdate.
				if(opt == null) return;
				// Fields are assigned directly, so no OnChanged fires for each switch during the
				// copy.
				useIndicatorForSelection = opt.UseIndicatorForSelection;
				invertSelection = opt.InvertSelection;
				enableAppearanceFocusedCell = opt.EnableAppearanceFocusedCell;
				enableAppearanceFocusedRow = opt.EnableAppearanceFocusedRow;
				enableAppearanceHideSelection = opt.EnableAppearanceHideSelection;
			}
			finally {
				EndUpdate();
			}
		}
		internal void ConvertFromFlags(BehaviorOptionsFlags flags) {
			// Only MultiSelect comes from the flags, and it is true exactly when the MultiSelect
			// bit is set. The five grid-specific switches keep their current values.
			MultiSelect = (flags & BehaviorOptionsFlags.MultiSelect) != 0;
		}
	}
}
