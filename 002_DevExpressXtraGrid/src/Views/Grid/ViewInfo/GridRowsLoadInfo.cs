/*
 * Carries the inputs and outputs of one grid row-loading pass. The caller fixes the Graphics, the
 * top visible row index, a height limit and two mode switches at construction, and these stay
 * read-only. The rows, their count, their total height and whether all rows fit are settable
 * results, and ClearResults resets them.
 */
using System.Drawing;
namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
	public class GridRowsLoadInfo
	{
		private System.Drawing.Graphics graphics;
		private GridRowCollection resultRows;
		private int topVisibleRowIndex;
		private int maxRowsHeight;
		private int resultRowCount;
		private int resultRowsHeight;
		private bool useMinRowHeight;
		private bool calcOnly;
		private bool resultAllRowsFit;
		/// <summary>
		/// Shortcut constructor that passes maxRowsHeight -1, calcOnly false and useMinRowHeight
		/// true.
		/// </summary>
		public GridRowsLoadInfo(System.Drawing.Graphics graphics, int topVisibleRowIndex) : this(graphics, topVisibleRowIndex, -1, false, true)
		{
		}
		public GridRowsLoadInfo(System.Drawing.Graphics graphics, int topVisibleRowIndex, int maxRowsHeight, bool calcOnly, bool useMinRowHeight)
		{
			this.graphics = graphics;
			this.topVisibleRowIndex = topVisibleRowIndex;
			this.maxRowsHeight = maxRowsHeight;
			this.useMinRowHeight = useMinRowHeight;
			this.calcOnly = calcOnly;
			this.resultRows = null;
			// ClearResults is virtual, so an override in a derived class runs here before that
			// class's own constructor body has executed.
			this.ClearResults();
		}
		/// <summary>
		/// Resets the count and height to 0 and the fit flag to false, but leaves ResultRows as it
		/// is.
		/// </summary>
		public virtual void ClearResults()
		{
			this.resultRowCount = (this.resultRowsHeight = 0);
			this.resultAllRowsFit = false;
		}
		public GridRowCollection ResultRows
		{
			get
			{
				return this.resultRows;
			}
			set
			{
				this.resultRows = value;
			}
		}
		public int ResultRowCount
		{
			get
			{
				return this.resultRowCount;
			}
			set
			{
				this.resultRowCount = value;
			}
		}
		public int ResultRowsHeight
		{
			get
			{
				return this.resultRowsHeight;
			}
			set
			{
				this.resultRowsHeight = value;
			}
		}
		public bool ResultAllRowsFit
		{
			get
			{
				return this.resultAllRowsFit;
			}
			set
			{
				this.resultAllRowsFit = value;
			}
		}
		public int MaxRowsHeight
		{
			get
			{
				return this.maxRowsHeight;
			}
		}
		public bool UseMinRowHeight
		{
			get
			{
				return this.useMinRowHeight;
			}
		}
		public bool CalcOnly
		{
			get
			{
				return this.calcOnly;
			}
		}
		public System.Drawing.Graphics Graphics
		{
			get
			{
				return this.graphics;
			}
		}
		public int TopVisibleRowIndex
		{
			get
			{
				return this.topVisibleRowIndex;
			}
		}
	}
}
