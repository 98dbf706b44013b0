/*
 * Drives a GridControl hosted in a shown form end to end, asserting what its inner DataGridView
 * displays and which events fire. The constructor builds one fixed three-row table and three
 * columns, binds them, and records focus changes and form key-downs in a shared list that each
 * test compares against in order. Input is simulated by building window messages and invoking the
 * protected WndProc through reflection, with Application.DoEvents flushing queued work after each
 * step. Each test gets a fresh instance, and Dispose closes the form.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using Xunit;

namespace XtraGrid.Tests
{
	/// <summary>A GridControl in a shown form over a table; needs a display (xvfb-run).</summary>
	public sealed class GridTests : IDisposable
	{
		readonly DataTable table = new DataTable();
		readonly Form form = new Form { KeyPreview = true, Size = new Size(500, 300) };
		readonly GridControl grid = new GridControl { Dock = DockStyle.Fill };
		readonly GridView view = new GridView();
		readonly GridColumn id = new GridColumn { FieldName = "ID", Caption = "No", VisibleIndex = 0, Width = 40 };
		/// <summary>
		/// The table's column is spelled Qty, but the assertions expect this column to show its
		/// values; visible order comes from VisibleIndex, giving ID, Name, qty even though qty is
		/// added before Name.
		/// </summary>
		readonly GridColumn qty = new GridColumn { FieldName = "qty", VisibleIndex = 2, Width = 60 };
		readonly GridColumn name = new GridColumn { FieldName = "Name", VisibleIndex = 1, Width = 90 };
		/// <summary>
		/// Focus changes and form key-downs are logged in the order they are raised; tests compare
		/// the whole list, so any extra event fails them.
		/// </summary>
		readonly List<string> events = new List<string>();

		public GridTests()
		{
			table.Columns.Add("ID", typeof(int));
			table.Columns.Add("Name");
			table.Columns.Add("Qty", typeof(int));
			table.Rows.Add(1, "Ab1", 5);
			table.Rows.Add(2, "Xy", 50);
			table.Rows.Add(3, "Ab2", 15);
			// ID can never take focus and gets no usable auto-filter box, so keyboard and click
			// focus skip it and its filter box is read-only.
			id.OptionsColumn.AllowFocus = false;
			id.OptionsFilter.AllowAutoFilter = false;
			view.Columns.AddRange(new[] { id, qty, name });
			grid.MainView = view;
			form.Controls.Add(grid);
			// The form is shown before binding, which creates the window handles that Key and Send
			// address and the cell rectangles that Click reads.
			form.Show();
			grid.DataSource = table;
			// Handlers are attached after binding, so any focus set during binding stays out of
			// the log and every test starts with an empty list.
			view.FocusedRowChanged += (s, e) => events.Add("row " + e.FocusedRowHandle);
			view.FocusedColumnChanged += (s, e) => events.Add("column " + e.FocusedColumn.FieldName);
			form.KeyDown += (s, e) => events.Add("form " + e.KeyCode);
			// Flushes pending messages so layout is finished before a test reads the grid.
			Application.DoEvents();
		}

		public void Dispose() => form.Dispose();

		/// <summary>
		/// The grid renders through exactly one child DataGridView; Single throws if there is none
		/// or more than one.
		/// </summary>
		DataGridView Rows => grid.Controls.OfType<DataGridView>().Single();

		/// <summary>
		/// WndProc is protected on Control, so it is looked up once by reflection to deliver
		/// messages synchronously, bypassing the message queue.
		/// </summary>
		static readonly MethodInfo WndProc = typeof(Control).GetMethod("WndProc", BindingFlags.Instance | BindingFlags.NonPublic);

		static void Send(Control control, int msg, int wParam, int lParam) =>
			WndProc.Invoke(control, new object[] { Message.Create(control.Handle, msg, (IntPtr)wParam, (IntPtr)lParam) });

		/// <summary>A key press as the message loop hands it over: pre-processing first, then the window.</summary>
		void Key(Keys key)
		{
			// The key code goes in wParam and lParam is zero; the message is first offered to
			// pre-processing as the message loop would do, so keys consumed there stop there.
			Message m = Message.Create(Rows.Handle, 0x100, (IntPtr)(int)key, IntPtr.Zero);
			// The message reaches the window only when pre-processing left it unhandled; sending
			// it both ways would handle the key twice.
			if (Rows.PreProcessControlMessage(ref m) != PreProcessControlState.MessageProcessed)
			{
				Send(Rows, 0x100, (int)key, 0);
			}
			Application.DoEvents();
		}

		void Click(int column, int row, bool twice = false)
		{
			Rectangle cell = Rows.GetCellDisplayRectangle(column, row, false);
			// Packs the cell centre into lParam with y in the high 16 bits and x in the low; for
			// example, a cell at (40, 22) sized 90x22 gives y 33 and x 85, so 33 << 16 | 85.
			int at = (cell.Y + cell.Height / 2) << 16 | (cell.X + cell.Width / 2);
			// The twice flag chooses which press message is sent; the release always follows at
			// the same point.
			Send(Rows, twice ? 0x203 : 0x201, 1, at);
			Send(Rows, 0x202, 0, at);
			Application.DoEvents();
		}

		/// <summary>
		/// Reads the formatted value, so numbers come back as strings such as "15".
		/// </summary>
		object Shown(int column, int row) => Rows[column, row].FormattedValue;

		[Fact]
		public void ShowsVisibleColumnsInOrderOverTheRowsAndFollowsLayoutChanges()
		{
			// Header text follows the visible order and uses Caption when one is set, otherwise
			// the field name.
			Assert.Equal(new[] { "No", "Name", "qty" }, Rows.Columns.Cast<DataGridViewColumn>().Select(c => c.HeaderText));
			Assert.Equal(new[] { 40, 90, 60 }, Rows.Columns.Cast<DataGridViewColumn>().Select(c => c.Width));
			// Row 2 is the third table row, ID 3.
			Assert.Equal(new object[] { "3", "Ab2", "15" }, new[] { Shown(0, 2), Shown(1, 2), Shown(2, 2) });
			Assert.Equal(3, view.RowCount);

			// Each change must reach the inner DataGridView without an explicit refresh: edit off
			// makes Name read-only, the indicator maps to row headers, the even-row colour becomes
			// the default row style, and hiding qty removes a column.
			name.OptionsColumn.AllowEdit = false;
			view.OptionsView.ShowIndicator = false;
			view.Appearance.EvenRow.BackColor = Color.Red;
			view.OptionsView.EnableAppearanceEvenRow = true;
			qty.Visible = false;
			Assert.True(Rows.Columns[1].ReadOnly);
			Assert.False(Rows.RowHeadersVisible);
			Assert.Equal(Color.Red, Rows.RowsDefaultCellStyle.BackColor);
			Assert.Equal(2, Rows.ColumnCount);

			// Rebinding to a filtered BindingSource leaves IDs 2 and 3, so row 0 is Xy.
			grid.DataSource = new BindingSource { DataSource = table, Filter = "ID > 1" };
			Assert.Equal(2, Rows.RowCount);
			Assert.Equal("Xy", Shown(1, 0));
		}

		[Fact]
		public void SortInfoOrdersTheRows()
		{
			// Sorting descending by qty gives 50, 15, 5; both the display and row handle 0 follow
			// the sorted order.
			view.SortInfo.Add(new GridColumnSortInfo(qty, ColumnSortOrder.Descending));
			Assert.Equal(new object[] { "50", "15", "5" }, Enumerable.Range(0, 3).Select(r => Shown(2, r)));
			Assert.Equal(50, view.GetRowCellValue(0, qty));
		}

		[Fact]
		public void FocusSetByCodeRaisesEachEventOnceAndMovesTheCurrentCell()
		{
			view.FocusedRowHandle = 2;
			// Setting the same column again is not a change, so FocusedColumnChanged is logged
			// only once.
			view.FocusedColumn = qty;
			view.FocusedColumn = qty;
			Assert.Equal(new[] { "row 2", "column qty" }, events);
			// CurrentCellAddress is (column, row): qty at visible index 2 on row 2.
			Assert.Equal(new Point(2, 2), Rows.CurrentCellAddress);
			Assert.Equal(new[] { 2 }, view.GetSelectedRows());
			Assert.Equal(15, view.GetFocusedValue());
		}

		[Fact]
		public void KeysMoveTheFocusPastColumnsNotAllowingItAndReachTheForm()
		{
			view.OptionsBehavior.Editable = false;
			// ID cannot take focus, so the first focused column is Name, the first visible column
			// that allows it.
			Assert.Equal(name, view.FocusedColumn);
			Key(Keys.Down);
			Key(Keys.Right);
			Key(Keys.Left);
			Key(Keys.Left);
			Key(Keys.A);
			Key(Keys.Enter);
			// The form sees each key first through KeyPreview, and then the grid moves the focus.
			// The second Left would land on ID, which refuses focus, so only the form entry is
			// logged. A and Enter change nothing in the grid.
			Assert.Equal(new[] { "form Down", "row 1", "form Right", "column qty", "form Left", "column Name", "form Left", "form A", "form Enter" }, events);
			Assert.Equal(new Point(1, 1), Rows.CurrentCellAddress);
		}

		[Fact]
		public void ClicksMoveTheFocusAndDoubleClickReachesTheGrid()
		{
			int doubleClicks = 0;
			grid.DoubleClick += (s, e) => doubleClicks++;
			// Clicking ID on row 2 moves the row, but the focused column stays Name because ID
			// cannot take focus.
			Click(0, 2);
			Assert.Equal(new[] { "row 2" }, events);
			Assert.Equal(name, view.FocusedColumn);
			// A double press on qty in row 1 moves both the row and the column, and raises
			// DoubleClick on the GridControl exactly once.
			Click(2, 1, twice: true);
			Assert.Equal(new[] { "row 2", "row 1", "column qty" }, events);
			Assert.Equal(1, doubleClicks);
		}

		[Fact]
		public void SetRowCellValueWritesTheSourceAndShowsIt()
		{
			// Binding goes through a BindingSource here; the write must reach both the DataTable
			// and the display.
			grid.DataSource = new BindingSource { DataSource = table };
			view.SetRowCellValue(1, name, "Zz");
			Assert.Equal("Zz", table.Rows[1]["Name"]);
			Assert.Equal("Zz", Shown(1, 1));
			view.FocusedRowHandle = 1;
			// Row handle 1 is the second row, whose ID is 2.
			Assert.Equal(2, view.GetFocusedRowCellValue(id));
		}

		[Fact]
		public void AutoFilterRowFiltersByPrefixOrEqualityAndClears()
		{
			view.OptionsView.ShowAutoFilterRow = true;
			// Turning on the auto-filter row adds one TextBox per visible column, nested one level
			// inside the grid's child controls, in visible order.
			TextBox[] boxes = grid.Controls.Cast<Control>().SelectMany(c => c.Controls.OfType<TextBox>()).ToArray();
			Assert.True(boxes[0].ReadOnly);
			// The default match is a case-insensitive prefix, so "ab" keeps Ab1 and Ab2.
			boxes[1].Text = "ab";
			Assert.Equal(new object[] { "Ab1", "Ab2" }, Enumerable.Range(0, Rows.RowCount).Select(r => Shown(1, r)));
			// Filters combine: a Name starting with "ab" and a qty starting with "5" leave only
			// Ab1 with 5, since 15 does not start with 5.
			boxes[2].Text = "5";
			Assert.Equal(new object[] { "5" }, Enumerable.Range(0, Rows.RowCount).Select(r => Shown(2, r)));
			// Clearing the Name box leaves only the qty prefix filter, which matches 5 and 50.
			boxes[1].Text = "";
			Assert.Equal(new object[] { "5", "50" }, Enumerable.Range(0, Rows.RowCount).Select(r => Shown(2, r)));
			// Under Equals, "50" matches only the value 50, and the filter string is built from
			// the column's field name.
			qty.OptionsFilter.AutoFilterCondition = AutoFilterCondition.Equals;
			boxes[2].Text = "50";
			Assert.Equal(1, view.RowCount);
			Assert.Equal("[qty] = 50", qty.FilterInfo.FilterString);
			// Empty text removes the filter and restores all three rows.
			boxes[2].Text = "";
			Assert.Equal(3, Rows.RowCount);
		}
	}
}
