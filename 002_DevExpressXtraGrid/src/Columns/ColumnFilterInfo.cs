namespace DevExpress.XtraGrid.Columns {
	/// <summary>
	/// How the auto-filter row compares a typed value: Default acts as Like (prefix match).
	/// </summary>
	public enum AutoFilterCondition { Default, Like, Equals }

	/// <summary>
	/// Whether a column filters by its cell values or by their display text.
	/// </summary>
	public enum ColumnFilterMode { Value, DisplayText }

	public enum ColumnFilterType { None, AutoFilter }

	/// <summary>
	/// A column's filter: the criterion text, the text shown for it, the raw value typed and where
	/// it came from. Empty means no filter.
	/// </summary>
	public class ColumnFilterInfo {
		public static readonly ColumnFilterInfo Empty = new ColumnFilterInfo("", "", null, ColumnFilterType.None);
		readonly string filterString, displayText;
		readonly object value;
		readonly ColumnFilterType type;
		public ColumnFilterInfo(string filterString, string displayText, object value, ColumnFilterType type) {
			this.filterString = filterString ?? "";
			this.displayText = displayText ?? "";
			this.value = value;
			this.type = type;
		}
		public string FilterString { get { return filterString; } }
		public string DisplayText { get { return displayText; } }
		public object Value { get { return value; } }
		public ColumnFilterType Type { get { return type; } }
	}
}
