// Stand-in for the editor descriptions of DevExpress.XtraEditors.Repository that the grid's auto-filter row tells apart.
namespace DevExpress.XtraEditors.Repository
{
	/// <summary>A check box editor.</summary>
	public class RepositoryItemCheckEdit : RepositoryItem
	{
	}

	/// <summary>A date editor.</summary>
	public class RepositoryItemDateEdit : RepositoryItem
	{
	}

	/// <summary>A lookup editor.</summary>
	public class RepositoryItemLookUpEdit : RepositoryItem
	{
	}

	/// <summary>An image combo box editor.</summary>
	public class RepositoryItemImageComboBox : RepositoryItem
	{
	}
}
