/*
 * Small printing helpers. PrintInfoArgs carries the view, the printing system, the brick graphics,
 * the current indent and the vertical position through printing calls. BrickCache builds brick
 * styles from appearances and stores them by name. PrintColumnInfo records a column's print bounds
 * and its row span.
 */
using System.Drawing;
using System.Collections;
using DevExpress.Utils;
using DevExpress.XtraPrinting;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Printing;
using DevExpress.XtraGrid.Views.Base.ViewInfo;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
using DevExpress.XtraGrid.Views.BandedGrid.ViewInfo;
using System.Drawing.Drawing2D;
namespace DevExpress.XtraGrid.Views.Printing {
	public class PrintInfoArgs  {
		public BaseView View;
		public IPrintingSystem PS;
		public int Indent, Y;
		public IBrickGraphics Graph;
		/// <summary>
		/// Leaves the printing system and graphics null, and starts at indent 0 and Y 0.
		/// </summary>
		public PrintInfoArgs(BaseView view) : this(view, null, null, 0, 0) {}
		public PrintInfoArgs(BaseView view, IPrintingSystem ps, IBrickGraphics graph, int indent, int y) {
			View = view;
			PS = ps;
			Indent = indent;
			Y = y;
			Graph = graph;
		}
	}
	public class BrickCache {
		Hashtable bricks;
		public BrickCache() {
			bricks = new Hashtable();
		}
		public BrickStyle this[string name] { 
			get {
				// Bricks is a System.Collections.Hashtable, so an unknown name reads as null and
				// the indexer returns null instead of throwing.
				return Bricks[name] as BrickStyle;
			}
		}
		protected Hashtable Bricks { get { return bricks; } }
		public void Add(string name, AppearanceObject appearance, BorderSide borderSide, Color borderColor, int borderWidth) {
			// Assigning through the indexer replaces any style already stored under the same name.
			Bricks[name] = Create(appearance, borderSide, borderColor, borderWidth);
		}
		public void Add(string name, AppearanceObject appearance) {
			// Uses no border sides, a transparent border colour and a border width of 1.
			Add(name, appearance, BorderSide.None, Color.Transparent, 1);
		}
		public void Clear() {
			Bricks.Clear();
		}
		public BrickStyle Create(AppearanceObject appearance,
			BorderSide borderSide, Color borderColor, int borderWidth) {
			// Only Color.Empty is replaced by gray; Color.Transparent, as the short Add passes it,
			// is kept.
			if(borderColor == Color.Empty) borderColor = Color.Gray;
			return new BrickStyle(borderSide, borderWidth, borderColor,
				appearance.GetBackColor(), appearance.GetForeColor(), appearance.GetFont(), new BrickStringFormat(appearance.GetStringFormat()));
		}
	}
	public class PrintColumnInfo {
		public GridColumn Column;
		public Rectangle Bounds;
		public int RowCount, RowIndex;
		public PrintColumnInfo(GridColumn column) {
			Column = column;
			Bounds = Rectangle.Empty;
			// A column prints on one row at index 0 until callers set a span.
			RowCount = 1;
			RowIndex = 0;
		}
		public PrintColumnInfo() : this(null) {}
	}
}
