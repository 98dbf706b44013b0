using System.Windows.Forms;
namespace DevExpress.XtraGrid.Views.Grid.Customization {
	/// <summary>
	/// The window listing hidden columns that end users can drag back; not opened yet.
	/// </summary>
	public class CustomizationForm : Form {
	}
}
