/*
 * An unchangeable record of one detail relation of a grid: its index, its name and a caption, all
 * set once in the constructor.
 */
namespace DevExpress.XtraGrid.Views.Grid {
	public class GridDetailInfo  {
		int relationIndex;
		string relationName;
		string caption;
		public GridDetailInfo(int relationIndex, string relationName, string caption) {
			this.relationIndex = relationIndex;
			this.relationName = relationName;
			this.caption = caption;
		}
		public int RelationIndex { get { return relationIndex; } }
		public string RelationName { get { return relationName; } }
		public string Caption { get { return caption;} }
	}
}
