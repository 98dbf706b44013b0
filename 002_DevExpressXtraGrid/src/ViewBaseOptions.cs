using DevExpress.Utils.Controls;
namespace DevExpress.XtraGrid {
	/// <summary>
	/// Base of the grid's option sets: change notices, batching, Assign and the serialization check
	/// all come from BaseOptions.
	/// </summary>
	public class ViewBaseOptions : BaseOptions {
	}

	/// <summary>
	/// Marks a view that supports the grid designer.
	/// </summary>
	public interface IGridDesignTime {
	}
}
