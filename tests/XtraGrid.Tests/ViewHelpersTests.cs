/*
 * Exercises helpers around the grid views: skin-based painters, the detail button painter, hit
 * testing, print brick styles, view-info rectangles and row load results, plus the layout and
 * state setters of GridView. CountingView counts LayoutChanged and CloseEditor calls, so a test
 * can tell whether a setter relaid the view or closed an editor. NewBoundView puts two columns
 * totalling 800 pixels on a 500-pixel-wide grid, and the scroll-range tests depend on those
 * numbers. Skins are registered by name through the static GridSkins registry under names used
 * only here.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Skins;
using DevExpress.Utils;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Drawing;
using DevExpress.XtraEditors.Drawing;
using DevExpress.XtraEditors.Registrations.Skins;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Drawing;
using DevExpress.XtraGrid.Skins;
using DevExpress.XtraGrid.Views.Base.ViewInfo;
using DevExpress.XtraGrid.Views.BandedGrid;
using DevExpress.XtraGrid.Views.BandedGrid.ViewInfo;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.Drawing;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
using DevExpress.XtraGrid.Views.Printing;
using DevExpress.XtraPrinting;
using Xunit;

namespace XtraGrid.Tests
{
	/// <summary>A grid view that counts its layout refreshes and editor closings.</summary>
	class CountingView : GridView
	{
		/// <summary>
		/// The counters go up before the base call, so a call counts even when the base does
		/// nothing.
		/// </summary>
		public int Layouts, EditorCloses;
		public override void LayoutChanged() { Layouts++; base.LayoutChanged(); }
		public override void CloseEditor() { EditorCloses++; base.CloseEditor(); }
	}

	/// <summary>Painters, print helpers, view infos and the grid view's layout and state properties.</summary>
	public class ViewHelpersTests
	{
		/// <summary>A view shown by a 500-pixel wide grid over a table of rows 0..rows-1, with a 300 and a 500 wide visible column.</summary>
		static CountingView NewBoundView(int rows, DataTable table = null)
		{
			// A passed table that already has columns is used as is and rows is ignored; otherwise
			// the table gets ID and Name columns and that many rows, such as (0, N0).
			table = table ?? new DataTable("T");
			if (table.Columns.Count == 0)
			{
				table.Columns.Add("ID", typeof(int));
				table.Columns.Add("Name", typeof(string));
				for (int i = 0; i < rows; i++) table.Rows.Add(i, "N" + i);
			}
			CountingView view = new CountingView();
			view.Columns.Add(new GridColumn { FieldName = "ID", Width = 300, VisibleIndex = 0 });
			view.Columns.Add(new GridColumn { FieldName = "Name", Width = 500, VisibleIndex = 1 });
			// The grid is not placed on a form, yet the view still lays itself out against the
			// 500-pixel width.
			GridControl grid = new GridControl { Width = 500, Height = 200 };
			grid.MainView = view;
			grid.DataSource = table;
			return view;
		}

		// --- Painters ---

		[Fact]
		public void SkinPainter_IndicatorImagesAndRowInflation_ComeFromTheViewsSkin()
		{
			Image image = new Bitmap(4, 4);
			Skin full = new Skin();
			// Full supplies an indicator image and sets the vertical offset flag; NoImage has the
			// indicator element but no image.
			full[GridSkins.SkinIndicatorImages] = new SkinElement(new SkinImage(image));
			full.Properties[GridSkins.OptHeaderRequireVertOffset] = true;
			GridSkins.Register("ViewHelpers.Full", full);
			Skin noImage = new Skin();
			noImage[GridSkins.SkinIndicatorImages] = new SkinElement(null);
			GridSkins.Register("ViewHelpers.NoImage", noImage);
			object callers = new object();
			// Each painter gets a new view whose grid uses the given skin name.
			Func<string, GridSkinElementsPainter> painterFor = skinName =>
			{
				GridView view = new GridView();
				new GridControl { MainView = view }.LookAndFeel.SkinName = skinName;
				return new GridSkinElementsPainter(view);
			};

			Assert.Same(image, painterFor("ViewHelpers.Full").GetIndicatorImages(callers));
			Assert.True(painterFor("ViewHelpers.Full").ShouldInflateRowOnInvalidate());
			// When the skin has no image or is not registered, GetIndicatorImages returns the
			// caller's fallback object unchanged.
			Assert.Same(callers, painterFor("ViewHelpers.NoImage").GetIndicatorImages(callers));
			Assert.Same(callers, painterFor("Unregistered").GetIndicatorImages(callers));
			// An unregistered skin has no vertical offset flag, so rows are not inflated on
			// invalidation.
			Assert.False(painterFor("Unregistered").ShouldInflateRowOnInvalidate());
			// A view with no grid also falls back to the caller's object.
			Assert.Same(callers, new GridSkinElementsPainter(new GridView()).GetIndicatorImages(callers));
		}

		static Bitmap DrawButton(bool expanded, bool enabled)
		{
			Bitmap bitmap = new Bitmap(12, 12);
			// The button fills an 11x11 rectangle inside a 12x12 bitmap, so the last row and
			// column stay transparent, as the alpha check on the corner pixel shows.
			using (Graphics g = Graphics.FromImage(bitmap))
				new DetailButtonObjectPainter().DrawObject(new DetailButtonObjectInfoArgs(new Rectangle(0, 0, 11, 11), expanded, enabled) { Cache = new GraphicsCache(g) });
			return bitmap;
		}

		static int Argb(Color c) => c.ToArgb();

		[Fact]
		public void DetailButton_DarkPlusWhenCollapsed_MinusWhenExpanded_LightWhenDisabled()
		{
			Bitmap collapsed = DrawButton(false, true), expanded = DrawButton(true, true);
			// Collapsed and enabled: a dark outer edge at the bottom right, a light inner edge at
			// the top left, and a horizontal and a vertical stroke forming a plus.
			Assert.Equal(Argb(SystemColors.ControlDark), Argb(collapsed.GetPixel(10, 10)));
			Assert.Equal(0, collapsed.GetPixel(11, 11).A);
			Assert.Equal(Argb(SystemColors.ControlLightLight), Argb(collapsed.GetPixel(1, 1)));
			Assert.Equal(Argb(SystemColors.ControlDarkDark), Argb(collapsed.GetPixel(3, 5)));
			Assert.Equal(Argb(SystemColors.ControlDarkDark), Argb(collapsed.GetPixel(5, 3)));
			// Expanded: the point on the vertical stroke is light, leaving only the horizontal
			// stroke, a minus.
			Assert.Equal(Argb(SystemColors.ControlDarkDark), Argb(expanded.GetPixel(7, 5)));
			Assert.Equal(Argb(SystemColors.ControlLightLight), Argb(expanded.GetPixel(5, 3)));
			Bitmap disabled = DrawButton(false, false);
			// Disabled: the sign is drawn in the lightest colour and the inner edge in
			// ControlLight.
			Assert.Equal(Argb(SystemColors.ControlLightLight), Argb(disabled.GetPixel(5, 7)));
			Assert.Equal(Argb(SystemColors.ControlLight), Argb(disabled.GetPixel(1, 1)));
			Assert.Equal(Argb(SystemColors.ControlLightLight), Argb(disabled.GetPixel(0, 0)));
			// The outlook button keeps the back brush it is given.
			Assert.Same(Brushes.Red, new DrawOutlookButtonArgs(null, Rectangle.Empty, Brushes.Red, false, false).BackBrush);
		}

		[Fact]
		public void HitTesting_IgnoresEmptyBounds()
		{
			Assert.True(GridDrawing.PtInRect(new Rectangle(0, 0, 11, 11), new Point(10, 10)));
			// An empty rectangle contains no point, not even its own origin.
			Assert.False(GridDrawing.PtInRect(Rectangle.Empty, Point.Empty));
		}

		// --- Print helpers ---

		[Fact]
		public void BrickCache_StyleFromAppearance_GrayForEmptyBorder()
		{
			Font font = new Font(FontFamily.GenericSansSerif, 12);
			AppearanceObject appearance = new AppearanceObject { BackColor = Color.Red, ForeColor = Color.Blue, Font = font };
			BrickCache cache = new BrickCache();
			cache.Add("plain", appearance);
			// Color.Empty for the border comes out as Gray.
			cache.Add("framed", appearance, BorderSide.All, Color.Empty, 2);
			BrickStyle plain = cache["plain"], framed = cache["framed"];
			// Without border arguments the style has no sides, a transparent border and width 1;
			// the colours and font come from the appearance.
			Assert.Equal((BorderSide.None, Color.Transparent, 1), (plain.Sides, plain.BorderColor, plain.BorderWidth));
			Assert.Equal((Color.Red, Color.Blue, font), (plain.BackColor, plain.ForeColor, plain.Font));
			Assert.Equal((BorderSide.All, Color.Gray, 2), (framed.Sides, framed.BorderColor, framed.BorderWidth));
			// An unknown key returns null instead of throwing, and so does every key after Clear.
			Assert.Null(cache["unknown"]);
			cache.Clear();
			Assert.Null(cache["plain"]);
		}

		[Fact]
		public void BandedPrintOption_NotifiesOnlyARealChange()
		{
			BandedGridOptionsPrint options = new BandedGridOptionsPrint();
			int notices = 0;
			options.Changed += (s, e) => { notices++; Assert.Equal(("PrintBandHeader", (object)true, (object)false), (e.Name, e.OldValue, e.NewValue)); };
			// Changing the default true to false notifies once; the repeated false is not a
			// change.
			options.PrintBandHeader = false;
			options.PrintBandHeader = false;
			Assert.Equal(1, notices);
		}

		// --- View infos ---

		[Fact]
		public void BandedRects_PanelWidth_AssignTo_Clear()
		{
			BandedGridView view = new BandedGridView();
			view.Bands.Add(new GridBand { Width = 100 });
			view.Bands.Add(new GridBand { Width = 150 });
			view.Bands.Add(new GridBand { Width = 80, Visible = false });
			BandedGridViewRects rects = (BandedGridViewRects)view.ViewInfo.ViewRects;
			// Before any layout, the width sums the visible bands only: 100 + 150 = 250, skipping
			// the hidden 80.
			Assert.Equal(250, rects.BandPanelWidth);
			rects.IndicatorPanel = new Rectangle(0, 0, 20, 40);
			rects.BandPanel = new Rectangle(0, 0, 300, 20);
			rects.BandTotalWidth = 330;
			// Once a band panel is set, the width matches its 300 less the 20-pixel indicator.
			Assert.Equal(280, rects.BandPanelWidth);

			BandedGridViewRects copy = new BandedGridViewRects(new BandedGridViewInfo(view));
			GridViewRects plain = new GridViewRects(new GridViewInfo(new GridView()));
			// AssignTo a banded target copies the band fields too; into plain GridViewRects only
			// common fields such as the indicator panel.
			rects.AssignTo(copy);
			rects.AssignTo(plain);
			Assert.Equal((rects.BandPanel, 330, rects.IndicatorPanel), (copy.BandPanel, copy.BandTotalWidth, copy.IndicatorPanel));
			Assert.Equal(rects.IndicatorPanel, plain.IndicatorPanel);

			// Clear empties the rectangles and the total, and the width falls back to the sum of
			// visible bands.
			rects.Clear();
			Assert.Equal((Rectangle.Empty, 0, Rectangle.Empty), (rects.BandPanel, rects.BandTotalWidth, rects.IndicatorPanel));
			Assert.Equal(250, rects.BandPanelWidth);
		}

		[Fact]
		public void IndentInfos_OffsetTogether()
		{
			IndentInfoCollection indents = new IndentInfoCollection();
			indents.Add(new IndentInfo(null, new Rectangle(0, 0, 5, 5), null));
			indents.Add(new IndentInfo(null, new Rectangle(5, 0, 5, 5), null, true));
			// Both indents shift by the same offset and keep their 5-pixel spacing.
			indents.OffsetContent(10, 2);
			Assert.Equal(new Point(10, 2), indents[0].Bounds.Location);
			Assert.Equal(new Point(15, 2), indents[1].Bounds.Location);
		}

		[Fact]
		public void RowsLoadInfo_ClearResults_KeepsTheRows()
		{
			GridRowsLoadInfo info = new GridRowsLoadInfo(null, 3);
			GridRowCollection rows = new GridRowCollection();
			info.ResultRows = rows;
			info.ResultRowCount = 4;
			info.ResultRowsHeight = 80;
			info.ResultAllRowsFit = true;
			// ClearResults resets the count, height and fit flag but keeps the same rows
			// collection.
			info.ClearResults();
			Assert.Equal((0, 0, false), (info.ResultRowCount, info.ResultRowsHeight, info.ResultAllRowsFit));
			Assert.Same(rows, info.ResultRows);
		}

		// --- GridView layout and state ---

		[Fact]
		public void LayoutSetters_Clamp_AndRelayoutOnlyOnARealChange()
		{
			CountingView view = new CountingView();
			// FixedLineWidth has a minimum of 1; moving to 1 is one relayout.
			view.FixedLineWidth = 0;
			Assert.Equal((1, 1), (view.FixedLineWidth, view.Layouts));
			// FixedLineWidth tops out at 12, IndicatorWidth 3 becomes -1, heights cap at 100, a
			// preview count of 0 becomes -1 and a negative relation index becomes 0. Only three of
			// these six calls change the held value and trigger a relayout.
			view.FixedLineWidth = 20;
			view.IndicatorWidth = 3;
			view.RowSeparatorHeight = 150;
			view.GroupRowHeight = 500;
			view.PreviewLineCount = 0;
			view.DefaultRelationIndex = -4;
			Assert.Equal((12, -1, 100, 100, -1, 0), (view.FixedLineWidth, view.IndicatorWidth, view.RowSeparatorHeight, view.GroupRowHeight, view.PreviewLineCount, view.DefaultRelationIndex));
			Assert.Equal(4, view.Layouts);
		}

		[Fact]
		public void TopRowIndex_StaysWithinRowCount()
		{
			CountingView view = NewBoundView(5);
			// Clamped to the last row index, 4 for five rows, and to 0 from below.
			view.TopRowIndex = 10;
			Assert.Equal(4, view.TopRowIndex);
			view.TopRowIndex = -3;
			Assert.Equal(0, view.TopRowIndex);
		}

		[Fact]
		public void LeftCoord_StaysWithinScrollRange_ClosingTheEditor()
		{
			CountingView view = NewBoundView(1);
			view.OptionsView.ColumnAutoWidth = false;
			// The columns total 300 + 500 = 800 against a 500-wide panel, so the largest left
			// offset is 800 - 500 = 300.
			Assert.Equal((800, 500), (view.CalcHScrollRange(), view.ViewInfo.ViewRects.ColumnPanelWidth));
			int closes = view.EditorCloses;
			// Setting the offset closes any open editor.
			view.LeftCoord = 1000;
			Assert.Equal(300, view.LeftCoord);
			Assert.Equal(closes + 1, view.EditorCloses);
			view.LeftCoord = -5;
			Assert.Equal(0, view.LeftCoord);
			view.LeftCoord = 100;
			// Auto width fits the columns to the panel, leaving nothing to scroll, so the offset
			// resets to 0.
			view.OptionsView.ColumnAutoWidth = true;
			Assert.Equal(0, view.LeftCoord);
		}

		[Fact]
		public void FocusedColumn_ClosesEditor_RaisesEventOnce()
		{
			CountingView view = NewBoundView(2);
			GridColumn first = view.Columns[0], second = view.Columns[1];
			Assert.Same(first, view.FocusedColumn);
			int closes = view.EditorCloses, events = 0;
			// The event carries the previous and the new column; the repeated set raises nothing
			// and closes no editor.
			view.FocusedColumnChanged += (s, e) => { events++; Assert.Equal((first, second), (e.PrevFocusedColumn, e.FocusedColumn)); };
			view.FocusedColumn = second;
			view.FocusedColumn = second;
			Assert.Equal((1, closes + 1), (events, view.EditorCloses));
		}

		[Fact]
		public void CustomizationFormBounds_SmallSizeStoresZero_KeptOnScreen()
		{
			GridView view = new GridView();
			// A size this small is stored as zero while the location is kept; an off-screen
			// location is moved into the primary screen's working area.
			view.CustomizationFormBounds = new Rectangle(10, 10, 150, 50);
			Assert.Equal(new Rectangle(10, 10, 0, 0), view.CustomizationFormBounds);
			view.CustomizationFormBounds = new Rectangle(50000, 50000, 300, 200);
			Assert.True(Screen.PrimaryScreen.WorkingArea.Contains(view.CustomizationFormBounds));
			view.CustomizationFormBounds = Rectangle.Empty;
			Assert.Equal(Rectangle.Empty, view.CustomizationFormBounds);
		}

		[Fact]
		public void DetailButtons_ShownForARelation_WhileBothSwitchesAreOn()
		{
			DataSet set = new DataSet();
			DataTable master = set.Tables.Add("Master"), detail = set.Tables.Add("Detail");
			master.Columns.Add("ID", typeof(int));
			detail.Columns.Add("MasterID", typeof(int));
			set.Relations.Add("Details", master.Columns[0], detail.Columns[0]);
			master.Rows.Add(1);
			// The master table brings its relation, so the view shows detail buttons and indents
			// each level by 19.
			GridView view = NewBoundView(0, master);
			Assert.True(view.IsShowDetailButtons);
			Assert.Equal(19, view.LevelIndent);
			view.OptionsView.ShowDetailButtons = false;
			Assert.False(view.IsShowDetailButtons);
			view.OptionsView.ShowDetailButtons = true;
			// Detail buttons need both ShowDetailButtons and EnableMasterViewMode, and a table
			// with no relation never shows them.
			view.OptionsDetail.EnableMasterViewMode = false;
			Assert.False(view.IsShowDetailButtons);
			Assert.False(NewBoundView(1).IsShowDetailButtons);
		}

		[Fact]
		public void AllowOnlyOneMasterRowExpanded_IsTheViewsDetailOption()
		{
			GridView view = new GridView();
#pragma warning disable 618
			// The obsolete behavior property forwards to OptionsDetail; the surrounding warning
			// suppression covers the obsolete member.
			view.OptionsBehavior.AllowOnlyOneMasterRowExpanded = true;
			Assert.True(view.OptionsDetail.AllowOnlyOneMasterRowExpanded);
#pragma warning restore 618
		}
	}
}
