using System;
namespace DevExpress.XtraGrid {
	/// <summary>
	/// Legacy flag form of a column's options (see OptionsColumn and OptionsColumnFilter).
	/// </summary>
	[Flags]
	public enum ColumnOptions {
		None = 0,
		CanMoved = 0x1,
		CanGrouped = 0x2,
		CanResized = 0x4,
		CanSorted = 0x8,
		ReadOnly = 0x10,
		CanFiltered = 0x20,
		NonEditable = 0x40,
		CanFocused = 0x80,
		FixedWidth = 0x100,
		ShowInCustomizationForm = 0x200
	}

	/// <summary>
	/// Legacy flag form of a grid view's behaviour, detail, selection and customization options
	/// (GridView.BehaviorOptions).
	/// </summary>
	[Flags]
	public enum BehaviorOptionsFlags {
		None = 0,
		AutoSelectAllInEditor = 0x1,
		AutoUpdateTotalSummary = 0x2,
		Editable = 0x4,
		KeepGroupExpandedOnSorting = 0x8,
		SmartVertScrollBar = 0x10,
		AllowOnlyOneMasterRowExpanded = 0x20,
		AllowExpandEmptyDetails = 0x40,
		AllowZoomDetail = 0x80,
		AutoZoomDetail = 0x100,
		EnableDetailToolTip = 0x200,
		EnableMasterViewMode = 0x400,
		SmartDetailHeight = 0x800,
		RowAutoHeight = 0x1000,
		MultiSelect = 0x2000,
		AllowColumnMoving = 0x4000,
		AllowFilter = 0x8000,
		AllowGroup = 0x10000,
		AllowSort = 0x20000
	}

	/// <summary>
	/// Legacy flag form of a grid view's display options (GridView.ViewOptions).
	/// </summary>
	[Flags]
	public enum ViewOptionsFlags {
		None = 0,
		AutoCalcPreviewLineCount = 0x1,
		AutoWidth = 0x2,
		ShowChildrenInGroupPanel = 0x4,
		ShowColumns = 0x8,
		ShowDetailButtons = 0x10,
		ShowFilterPanel = 0x20,
		ShowFooter = 0x40,
		ShowGroupedColumns = 0x80,
		ShowGroupPanel = 0x100,
		ShowHorzLines = 0x200,
		ShowIndicator = 0x400,
		ShowNewItemRow = 0x800,
		ShowPreview = 0x1000,
		ShowVertLines = 0x2000
	}

	/// <summary>
	/// Legacy flag form of a grid view's print options (GridView.PrintOptions).
	/// </summary>
	[Flags]
	public enum PrintOptionsFlags {
		None = 0,
		AutoWidth = 0x1,
		ExpandAllDetails = 0x2,
		ExpandAllGroups = 0x4,
		PrintDetails = 0x8,
		PrintFilterInfo = 0x10,
		PrintFooter = 0x20,
		PrintGroupFooter = 0x40,
		PrintHeader = 0x80,
		PrintHorzLines = 0x100,
		PrintPreview = 0x200,
		PrintVertLines = 0x400,
		UsePrintStyles = 0x800
	}

	/// <summary>
	/// Legacy flag form of a grid view's menu options (GridView.MenuOptions).
	/// </summary>
	[Flags]
	public enum MenuOptionsFlags {
		None = 0,
		EnableColumnMenu = 0x1,
		EnableFooterMenu = 0x2,
		EnableGroupPanelMenu = 0x4
	}
}
