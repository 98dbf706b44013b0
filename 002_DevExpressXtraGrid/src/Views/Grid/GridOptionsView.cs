/*
 * Holds the display settings of a grid view: seventeen switches plus two enums for the new item
 * row position and the group row painting mode. Each setting sits in a private field behind a
 * virtual property whose setter skips a repeated value and otherwise reports name, old and new
 * value through OnChanged. Assign copies all nineteen settings from another instance straight into
 * the fields inside a BeginUpdate/EndUpdate pair. ConvertFromFlags maps a ViewOptionsFlags bit set
 * onto a subset of the settings through the setters. The obsolete ShowNewItemRow translates a bool
 * to and from NewItemRowPosition.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Controls;
using DevExpress.Data.Filtering;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.Grid {
	public class GridOptionsView : ColumnViewOptionsView {
		/// <summary>
		/// Seventeen bool fields and two enum fields back the properties of matching name; Assign
		/// writes them directly, bypassing the setters.
		/// </summary>
		bool autoCalcPreviewLineCount, allowCellMerge, columnAutoWidth, rowAutoHeight, showChildrenInGroupPanel;
		bool showColumnHeaders, showDetailButtons, showFooter, showGroupedColumns;
		bool showGroupPanel, showHorzLines, showIndicator;
		bool showPreview, showVertLines, showAutoFilterRow;
		bool enableAppearanceEvenRow, enableAppearanceOddRow;
		/// <summary>
		/// None means no new item row; ShowNewItemRow and ConvertFromFlags only ever produce None
		/// or Bottom.
		/// </summary>
		NewItemRowPosition newItemRowPosition;
		GroupDrawMode groupDrawMode;
		/// <summary>
		/// Each starting value must match the DefaultValue attribute on its property, or designer
		/// serialization would write out values that were never changed; all nineteen match as
		/// written.
		/// </summary>
		public GridOptionsView() {
			enableAppearanceEvenRow = enableAppearanceOddRow = false;
			allowCellMerge = false;
			groupDrawMode = GroupDrawMode.Default;
			newItemRowPosition = NewItemRowPosition.None;
			autoCalcPreviewLineCount = false;
			columnAutoWidth = true;
			rowAutoHeight = false;
			showChildrenInGroupPanel = false;
			showColumnHeaders = true;
			showDetailButtons = true;
			showAutoFilterRow = false;
			showFooter = false;
			showGroupedColumns = false;
			showGroupPanel = true;
			showHorzLines = true;
			showIndicator = true;
			showPreview = false;
			showVertLines = true;
		}
		[DefaultValue(GroupDrawMode.Default), XtraSerializableProperty(), Description("Gets or sets a value specifying how the group rows should be painted.")]
		public virtual GroupDrawMode GroupDrawMode { 
			get { return groupDrawMode; }
			// The enum value is stored without a range check; the only test is equality with the
			// current value.
			set { 
				if(GroupDrawMode == value) return;
				// The previous mode is read before the field changes so the event reports the
				// transition, e.g. from Default to another mode.
				GroupDrawMode prevValue = GroupDrawMode;
				groupDrawMode = value;
				OnChanged(new BaseOptionChangedEventArgs("GroupDrawMode", prevValue, GroupDrawMode));
			}
		}
		[XtraSerializableProperty(), DefaultValue(NewItemRowPosition.None), Description("Gets or sets the new item row's position within the view.")]
		public virtual NewItemRowPosition NewItemRowPosition { 
			get { return newItemRowPosition; }
			set { 
				if(NewItemRowPosition == value) return;
				// Capturing the old position first lets the event carry a move such as None to
				// Bottom.
				NewItemRowPosition prevValue = NewItemRowPosition;
				newItemRowPosition = value;
				OnChanged(new BaseOptionChangedEventArgs("NewItemRowPosition", prevValue, NewItemRowPosition));
			}
		}
		[Description("Gets or sets a value specifying whether the number of text lines within preview sections is calculated automatically depending on their contents."), DefaultValue(false), XtraSerializableProperty() ]
		public virtual bool AutoCalcPreviewLineCount { 
			get { return autoCalcPreviewLineCount; }
			set { 
				if(AutoCalcPreviewLineCount == value) return;
				bool prevValue = AutoCalcPreviewLineCount;
				autoCalcPreviewLineCount = value;
				OnChanged(new BaseOptionChangedEventArgs("AutoCalcPreviewLineCount", prevValue, AutoCalcPreviewLineCount));
			}
		}
		/// <summary>
		/// ConvertFromFlags fills this from the ViewOptionsFlags.AutoWidth bit, not from a bit of
		/// the same name.
		/// </summary>
		[DefaultValue(true), XtraSerializableProperty(), Description("Gets or sets a value specifying whether column widths are automatically modified so that the total columns' width matches the view's width.")
]
		public virtual bool ColumnAutoWidth { 
			get { return columnAutoWidth; }
			set { 
				if(ColumnAutoWidth == value) return;
				bool prevValue = ColumnAutoWidth;
				columnAutoWidth = value;
				OnChanged(new BaseOptionChangedEventArgs("ColumnAutoWidth", prevValue, ColumnAutoWidth));
			}
		}
		/// <summary>
		/// No ViewOptionsFlags bit maps to this switch, so ConvertFromFlags leaves it unchanged;
		/// the same holds for RowAutoHeight and ShowAutoFilterRow.
		/// </summary>
		[XtraSerializableProperty(), DefaultValue(false), Description("Gets or sets whether neighboring cells with identical values can merge.")]
		public virtual bool AllowCellMerge { 
			get { return allowCellMerge; }
			set { 
				if(AllowCellMerge == value) return;
				bool prevValue = AllowCellMerge;
				allowCellMerge = value;
				OnChanged(new BaseOptionChangedEventArgs("AllowCellMerge", prevValue, AllowCellMerge));
			}
		}
		[XtraSerializableProperty(), DefaultValue(false), Description("Gets or sets a value specifying whether the height of each data row is automatically adjusted to completely display the contents of its cells.")]
		public virtual bool RowAutoHeight { 
			get { return rowAutoHeight; }
			set { 
				if(RowAutoHeight == value) return;
				bool prevValue = RowAutoHeight;
				rowAutoHeight = value;
				OnChanged(new BaseOptionChangedEventArgs("RowAutoHeight", prevValue, RowAutoHeight));
			}
		}
		[XtraSerializableProperty(), DefaultValue(false), Description("Gets or sets a value specifying whether the view's group panel acts as a joined group panel.")]
		public virtual bool ShowChildrenInGroupPanel { 
			get { return showChildrenInGroupPanel; }
			set { 
				if(ShowChildrenInGroupPanel == value) return;
				bool prevValue = ShowChildrenInGroupPanel;
				showChildrenInGroupPanel = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowChildrenInGroupPanel", prevValue, ShowChildrenInGroupPanel));
			}
		}
		/// <summary>
		/// ConvertFromFlags fills this from the ViewOptionsFlags.ShowColumns bit.
		/// </summary>
		[XtraSerializableProperty(), DefaultValue(true), Description("Gets or sets a value specifying whether column headers are displayed.")]
		public virtual bool ShowColumnHeaders { 
			get { return showColumnHeaders; }
			set { 
				if(ShowColumnHeaders == value) return;
				bool prevValue = ShowColumnHeaders;
				showColumnHeaders = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowColumnHeaders", prevValue, ShowColumnHeaders));
			}
		}
		[XtraSerializableProperty(), DefaultValue(false), Description("Gets or sets whether the auto filter row is displayed.")]
		public virtual bool ShowAutoFilterRow {
			get { return showAutoFilterRow; }
			set { 
				if(ShowAutoFilterRow == value) return;
				bool prevValue = ShowAutoFilterRow;
				showAutoFilterRow = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowAutoFilterRow", prevValue, ShowAutoFilterRow));
			}
		}
		[XtraSerializableProperty(), DefaultValue(true), Description("Gets or sets a value specifying whether master rows display master-detail expand buttons.")]
		public virtual bool ShowDetailButtons { 
			get { return showDetailButtons; }
			set { 
				if(ShowDetailButtons == value) return;
				bool prevValue = ShowDetailButtons;
				showDetailButtons = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowDetailButtons", prevValue, ShowDetailButtons));
			}
		}
		[XtraSerializableProperty(), DefaultValue(false), Description("Gets or sets a value specifying whether the view footer is displayed.")]
		public virtual bool ShowFooter { 
			get { return showFooter; }
			set { 
				if(ShowFooter == value) return;
				bool prevValue = ShowFooter;
				showFooter = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowFooter", prevValue, ShowFooter));
			}
		}
		[XtraSerializableProperty(), DefaultValue(false), Description("Gets or sets a value specifying whether grouping columns are displayed within the view.")]
		public virtual bool ShowGroupedColumns { 
			get { return showGroupedColumns; }
			set { 
				if(ShowGroupedColumns == value) return;
				bool prevValue = ShowGroupedColumns;
				showGroupedColumns = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowGroupedColumns", prevValue, ShowGroupedColumns));
			}
		}
		[XtraSerializableProperty(), DefaultValue(true), Description("Gets or sets a value specifying whether the group panel is displayed.")]
		public virtual bool ShowGroupPanel { 
			get { return showGroupPanel; }
			set { 
				if(ShowGroupPanel == value) return;
				bool prevValue = ShowGroupPanel;
				showGroupPanel = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowGroupPanel", prevValue, ShowGroupPanel));
			}
		}
		[XtraSerializableProperty(), DefaultValue(true), Description("Gets or sets a value specifying whether horizontal grid lines are displayed.")]
		public virtual bool ShowHorzLines { 
			get { return showHorzLines; }
			set { 
				if(ShowHorzLines == value) return;
				bool prevValue = ShowHorzLines;
				showHorzLines = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowHorzLines", prevValue, ShowHorzLines));
			}
		}
		[XtraSerializableProperty(), DefaultValue(true), Description("Gets or sets a value specifying whether the row indicator panel is displayed.")]
		public virtual bool ShowIndicator { 
			get { return showIndicator; }
			set { 
				if(ShowIndicator == value) return;
				bool prevValue = ShowIndicator;
				showIndicator = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowIndicator", prevValue, ShowIndicator));
			}
		}
		/// <summary>
		/// An obsolete bool view over NewItemRowPosition. The attributes hide it from the property
		/// grid and code completion and keep designer serialization from writing it, so only
		/// NewItemRowPosition is persisted.
		/// </summary>
		[Obsolete("Use the NewItemRowPosition property of the view's OptionsView object instead."), Browsable(false), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public bool ShowNewItemRow { 
			// Reads true for any position other than None, not only for Bottom.
			get { return NewItemRowPosition != NewItemRowPosition.None; }
			// True always writes Bottom, so setting true while the row sits at another non-None
			// position moves it to Bottom. False writes None. The change is reported by the
			// NewItemRowPosition setter under that name, never as ShowNewItemRow.
			set { NewItemRowPosition = value ? NewItemRowPosition.Bottom : NewItemRowPosition.None; }
		}
		[Description("Gets or sets a value specifying whether preview sections are displayed."), XtraSerializableProperty(), DefaultValue(false), ]
		public virtual bool ShowPreview { 
			get { return showPreview; }
			set { 
				if(ShowPreview == value) return;
				bool prevValue = ShowPreview;
				showPreview = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowPreview", prevValue, ShowPreview));
			}
		}
		[XtraSerializableProperty(), DefaultValue(true), Description("Gets or sets a value specifying whether vertical grid lines are displayed.")]
		public virtual bool ShowVertLines { 
			get { return showVertLines; }
			set { 
				if(ShowVertLines == value) return;
				bool prevValue = ShowVertLines;
				showVertLines = value;
				OnChanged(new BaseOptionChangedEventArgs("ShowVertLines", prevValue, ShowVertLines));
			}
		}
		/// <summary>
		/// Neither appearance switch nor GroupDrawMode is set by ConvertFromFlags; they change only
		/// through their setters or Assign.
		/// </summary>
		[DefaultValue(false), XtraSerializableProperty, Description("Gets or sets whether the odd rows are painted using the appearance settings provided by the GridViewAppearances.OddRow property.")]
		public virtual bool EnableAppearanceOddRow { 
			get { return enableAppearanceOddRow; }
			set { 
				if(EnableAppearanceOddRow == value) return;
				bool prevValue = EnableAppearanceOddRow;
				enableAppearanceOddRow = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableAppearanceOddRow", prevValue, EnableAppearanceOddRow));
			}
		}
		[DefaultValue(false), XtraSerializableProperty, Description("Gets or sets whether the even rows are painted using the appearance settings provided by the GridViewAppearances.EvenRow property.")]
		public virtual bool EnableAppearanceEvenRow { 
			get { return enableAppearanceEvenRow; }
			set { 
				if(EnableAppearanceEvenRow == value) return;
				bool prevValue = EnableAppearanceEvenRow;
				enableAppearanceEvenRow = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableAppearanceEvenRow", prevValue, EnableAppearanceEvenRow));
			}
		}
		/// <summary>
		/// Assigns the base options first, then copies every setting of another GridOptionsView.
		/// The finally block calls EndUpdate on every exit, including the early return for a
		/// foreign options type and any exception from base.Assign.
		/// </summary>
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				base.Assign(options);
				// A null argument or an options object of another type gives null here and stops
				// the copy after the base part.
				GridOptionsView opt = options as GridOptionsView;
				if(opt == null) return;
				// Fields are written directly, so the setters' equality checks and per-property
				// OnChanged calls are skipped while the batch runs.
				enableAppearanceEvenRow = opt.EnableAppearanceEvenRow;
				enableAppearanceOddRow = opt.EnableAppearanceOddRow;
				allowCellMerge = opt.AllowCellMerge;
				showAutoFilterRow = opt.ShowAutoFilterRow;
				autoCalcPreviewLineCount = opt.AutoCalcPreviewLineCount;
				columnAutoWidth = opt.ColumnAutoWidth;
				rowAutoHeight = opt.RowAutoHeight;
				showChildrenInGroupPanel = opt.ShowChildrenInGroupPanel;
				showColumnHeaders = opt.ShowColumnHeaders;
				showDetailButtons = opt.ShowDetailButtons;
				showFooter = opt.ShowFooter;
				showGroupedColumns = opt.ShowGroupedColumns;
				showGroupPanel = opt.ShowGroupPanel;
				showHorzLines = opt.ShowHorzLines;
				showIndicator = opt.ShowIndicator;
				showPreview = opt.ShowPreview;
				showVertLines = opt.ShowVertLines;
				// The two enums are copied as-is without going through their setters, so no
				// separate NewItemRowPosition or GroupDrawMode event is raised for the copy.
				newItemRowPosition = opt.NewItemRowPosition;
				groupDrawMode = opt.GroupDrawMode;
			} finally {
				EndUpdate();
			}
		}
		/// <summary>
		/// Each mapped setting becomes true exactly when its bit is present, so absent bits switch
		/// settings off, even ones that default to on such as ShowGroupPanel. For example, flags of
		/// ShowColumns | ShowNewItemRow give ShowColumnHeaders true, NewItemRowPosition Bottom and
		/// every other mapped switch false. AllowCellMerge, RowAutoHeight, ShowAutoFilterRow, both
		/// appearance switches and GroupDrawMode keep their values.
		/// </summary>
		internal void ConvertFromFlags(ViewOptionsFlags flags) {
			// The setters are called one by one with no BeginUpdate around them, so each setting
			// that actually changes raises its own OnChanged, in the order written.
			AutoCalcPreviewLineCount = (flags & ViewOptionsFlags.AutoCalcPreviewLineCount) != 0;
			ColumnAutoWidth = (flags & ViewOptionsFlags.AutoWidth) != 0;
			ShowChildrenInGroupPanel = (flags & ViewOptionsFlags.ShowChildrenInGroupPanel) != 0;
			ShowColumnHeaders = (flags & ViewOptionsFlags.ShowColumns) != 0;
			ShowDetailButtons = (flags & ViewOptionsFlags.ShowDetailButtons) != 0;
			// ShowFilterPanel is inherited rather than declared here; it is the only setting in
			// this mapping without a field in this class.
			ShowFilterPanel = (flags & ViewOptionsFlags.ShowFilterPanel) != 0;
			ShowFooter = (flags & ViewOptionsFlags.ShowFooter) != 0;
			ShowGroupedColumns = (flags & ViewOptionsFlags.ShowGroupedColumns) != 0;
			ShowGroupPanel = (flags & ViewOptionsFlags.ShowGroupPanel) != 0;
			ShowHorzLines = (flags & ViewOptionsFlags.ShowHorzLines) != 0;
			ShowIndicator = (flags & ViewOptionsFlags.ShowIndicator) != 0;
			// The single ShowNewItemRow bit can only choose between Bottom and None, so when the
			// bit is set, any other non-None position is replaced by Bottom.
			NewItemRowPosition = (flags & ViewOptionsFlags.ShowNewItemRow) != 0 ? NewItemRowPosition.Bottom : NewItemRowPosition.None;
			ShowPreview = (flags & ViewOptionsFlags.ShowPreview) != 0;
			ShowVertLines = (flags & ViewOptionsFlags.ShowVertLines) != 0;
		}
	}
}
