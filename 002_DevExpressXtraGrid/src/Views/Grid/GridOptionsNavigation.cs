namespace DevExpress.XtraGrid.Views.Grid {
	/// <summary>
	/// Cell navigation options of a grid view; no navigation option is used yet.
	/// </summary>
	public class GridOptionsNavigation : ViewBaseOptions {
		/// <summary>
		/// No navigation option has a legacy flag yet, so the flags leave these options as they are.
		/// </summary>
		internal void ConvertFromFlags(BehaviorOptionsFlags flags) { }
	}
}
