/*
 * Records indent areas, each with a rectangle, an owner, an appearance and a group-style flag. The
 * collection holds a set of them so the whole set can be moved by one offset through
 * OffsetContent.
 */
using System.Drawing;
using System.Collections;
using DevExpress.Utils;
namespace DevExpress.XtraGrid.Views.Base.ViewInfo {
	[System.ComponentModel.ListBindable(false)]
	public class IndentInfoCollection : System.Collections.CollectionBase {
		public int Add(IndentInfo info) {
			return List.Add(info);
		}
		public IndentInfo this[int index] { get { return List[index] as IndentInfo; } }
		public virtual void OffsetContent(int x, int y) {
			foreach(IndentInfo info in this)
				info.OffsetContent(x, y);
		}
	}
	public class IndentInfo  {
		public object IndentOwner;
		Rectangle bounds;
		public AppearanceObject Appearance;
		public bool IsGroupStyle;
		public IndentInfo(object indentOwner, Rectangle bounds, AppearanceObject appearance, bool isGroupStyle) {
			IndentOwner = indentOwner;
			this.bounds = bounds;
			this.Appearance = appearance;
			this.IsGroupStyle = isGroupStyle;
		}
		public Rectangle Bounds { get { return bounds; } }
		/// <summary>
		/// Same as the main constructor, with IsGroupStyle set to false.
		/// </summary>
		public IndentInfo(object indentOwner, Rectangle bounds, AppearanceObject appearance) : this(indentOwner, bounds, appearance, false) {}
		public virtual void OffsetContent(int x, int y) {
			// bounds is a field, so Offset changes the stored rectangle in place and not a copy.
			bounds.Offset(x, y);
		}
	}
}
