/*
 * GridViewInfo whose only override makes IsNull return true.
 */
namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
	internal class NullGridViewInfo : GridViewInfo
	{
		public NullGridViewInfo(GridView gridView) : base(gridView)
		{
		}
		public override bool IsNull
		{
			get
			{
				return true;
			}
		}
	}
}
