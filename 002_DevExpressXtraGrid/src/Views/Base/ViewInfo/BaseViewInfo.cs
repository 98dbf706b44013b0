using System.Drawing;
namespace DevExpress.XtraGrid.Views.Base.ViewInfo {
	/// <summary>
	/// Base of the views' layout information.
	/// </summary>
	public class BaseViewInfo {
		/// <summary>
		/// A point outside any view, for calls that take a point but have none.
		/// </summary>
		public static readonly Point EmptyPoint = new Point(-10000, -10000);
	}
}
