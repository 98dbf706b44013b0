// Stand-in for the control suite's navigation bar: an owner-drawn list of group headers with their clickable items (caption and small image) below.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace DevExpress.XtraNavBar
{
	/// <summary>The paint style a navigation bar is asked for; this stand-in paints one style for all.</summary>
	public enum NavBarViewKind
	{
		Default,
		NavigationPane
	}

	/// <summary>Handles a click on an item link.</summary>
	public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);

	/// <summary>Names the link that was clicked.</summary>
	public class NavBarLinkEventArgs : EventArgs
	{
		public NavBarLinkEventArgs(NavBarItemLink link)
		{
			Link = link;
		}

		public NavBarItemLink Link { get; }
	}

	/// <summary>An item: its caption and small image show in every group that links it.</summary>
	public class NavBarItem : Component
	{
		string caption = "";
		Image smallImage;

		public string Name { get; set; } = "";

		public string Caption
		{
			get { return caption; }
			set
			{
				caption = value ?? "";
				OnChanged();
			}
		}

		public object Tag { get; set; }

		public Image SmallImage
		{
			get { return smallImage; }
			set
			{
				smallImage = value;
				OnChanged();
			}
		}

		/// <summary>Raised when a link to this item is clicked; sender is the item.</summary>
		public event NavBarLinkEventHandler LinkClicked;

		internal event EventHandler Changed;

		void OnChanged()
		{
			Changed?.Invoke(this, EventArgs.Empty);
		}

		internal void RaiseLinkClicked(NavBarItemLink link)
		{
			LinkClicked?.Invoke(this, new NavBarLinkEventArgs(link));
		}
	}

	/// <summary>An item as a group shows it.</summary>
	public class NavBarItemLink
	{
		internal NavBarItemLink(NavBarItem item)
		{
			Item = item;
		}

		public NavBarItem Item { get; }

		public NavBarGroup Group { get; internal set; }

		public string Caption
		{
			get { return Item.Caption; }
		}

		/// <summary>Does what a click on the link does: raises the item's LinkClicked.</summary>
		public void PerformClick()
		{
			Item.RaiseLinkClicked(this);
		}
	}

	/// <summary>The links of a group.</summary>
	public class NavBarItemLinkCollection : Collection<NavBarItemLink>
	{
		readonly NavBarGroup group;

		internal NavBarItemLinkCollection(NavBarGroup group)
		{
			this.group = group;
		}

		/// <summary>Links the item into the group and returns the link.</summary>
		public NavBarItemLink Add(NavBarItem item)
		{
			if (item == null)
			{
				throw new ArgumentNullException(nameof(item));
			}
			NavBarItemLink link = new NavBarItemLink(item);
			Add(link);
			return link;
		}

		protected override void InsertItem(int index, NavBarItemLink link)
		{
			if (link == null)
			{
				throw new ArgumentNullException(nameof(link));
			}
			base.InsertItem(index, link);
			Attach(link);
			group.OnItemChanged();
		}

		protected override void SetItem(int index, NavBarItemLink link)
		{
			if (link == null)
			{
				throw new ArgumentNullException(nameof(link));
			}
			Detach(this[index]);
			base.SetItem(index, link);
			Attach(link);
			group.OnItemChanged();
		}

		protected override void RemoveItem(int index)
		{
			Detach(this[index]);
			base.RemoveItem(index);
			group.OnItemChanged();
		}

		protected override void ClearItems()
		{
			foreach (NavBarItemLink link in this)
			{
				Detach(link);
			}
			base.ClearItems();
			group.OnItemChanged();
		}

		void Attach(NavBarItemLink link)
		{
			link.Group = group;
			link.Item.Changed += group.OnLinkedItemChanged;
		}

		void Detach(NavBarItemLink link)
		{
			link.Item.Changed -= group.OnLinkedItemChanged;
			link.Group = null;
		}
	}

	/// <summary>A group: a caption header with its item links below it.</summary>
	public class NavBarGroup : Component
	{
		readonly NavBarItemLinkCollection itemLinks;
		string caption = "";
		bool expanded = true;

		public NavBarGroup()
		{
			itemLinks = new NavBarItemLinkCollection(this);
		}

		public string Name { get; set; } = "";

		public string Caption
		{
			get { return caption; }
			set
			{
				caption = value ?? "";
				NavBar?.RefreshLayout();
			}
		}

		public object Tag { get; set; }

		/// <summary>True while the group's items show; a click on the header toggles it.</summary>
		public bool Expanded
		{
			get { return expanded; }
			set
			{
				expanded = value;
				NavBar?.RefreshLayout();
			}
		}

		public NavBarItemLinkCollection ItemLinks
		{
			get { return itemLinks; }
		}

		/// <summary>The control that shows the group.</summary>
		public NavBarControl NavBar { get; internal set; }

		/// <summary>Raised when links are added or removed, or a linked item changes.</summary>
		public event EventHandler ItemChanged;

		internal void OnLinkedItemChanged(object sender, EventArgs e)
		{
			OnItemChanged();
		}

		internal void OnItemChanged()
		{
			ItemChanged?.Invoke(this, EventArgs.Empty);
			NavBar?.RefreshLayout();
		}
	}

	/// <summary>The groups of a navigation bar.</summary>
	public class NavBarGroupCollection : Collection<NavBarGroup>
	{
		readonly NavBarControl owner;

		internal NavBarGroupCollection(NavBarControl owner)
		{
			this.owner = owner;
		}

		protected override void InsertItem(int index, NavBarGroup group)
		{
			if (group == null)
			{
				throw new ArgumentNullException(nameof(group));
			}
			base.InsertItem(index, group);
			group.NavBar = owner;
			owner.RefreshLayout();
		}

		protected override void SetItem(int index, NavBarGroup group)
		{
			if (group == null)
			{
				throw new ArgumentNullException(nameof(group));
			}
			this[index].NavBar = null;
			base.SetItem(index, group);
			group.NavBar = owner;
			owner.RefreshLayout();
		}

		protected override void RemoveItem(int index)
		{
			NavBarGroup group = this[index];
			base.RemoveItem(index);
			group.NavBar = null;
			owner.OnGroupRemoved(group);
			owner.RefreshLayout();
		}

		protected override void ClearItems()
		{
			List<NavBarGroup> removed = new List<NavBarGroup>(this);
			base.ClearItems();
			foreach (NavBarGroup group in removed)
			{
				group.NavBar = null;
				owner.OnGroupRemoved(group);
			}
			owner.RefreshLayout();
		}
	}

	/// <summary>
	/// The navigation bar: each group as a header row, its item links below as rows with small image and caption.
	/// A click on an item raises the item's LinkClicked; a click on a header folds or unfolds the group.
	/// </summary>
	public class NavBarControl : Control, ISupportInitialize
	{
		/// <summary>One laid-out row, in content coordinates (before scrolling).</summary>
		sealed class Row
		{
			public NavBarGroup Group;
			public NavBarItemLink Link;
			public Rectangle Bounds;
		}

		const int ImageSize = 16;
		const int GroupGap = 2;

		static readonly Color HeaderTop = Color.FromArgb(247, 239, 226);
		static readonly Color HeaderBottom = Color.FromArgb(219, 198, 167);
		static readonly Color HeaderBorder = Color.FromArgb(168, 138, 98);
		static readonly Color HeaderText = Color.FromArgb(72, 46, 20);
		static readonly Color ItemText = Color.FromArgb(40, 30, 20);
		static readonly Color HotBack = Color.FromArgb(238, 220, 190);
		static readonly Color HotBorder = Color.FromArgb(190, 150, 100);
		static readonly Color PressedBack = Color.FromArgb(222, 196, 156);

		readonly NavBarGroupCollection groups;
		readonly List<Row> rows = new List<Row>();
		readonly VScrollBar scrollBar;
		NavBarGroup activeGroup;
		Font headerFont;
		Row hotRow;
		Row pressedRow;
		int initCount;
		int scrollOffset;
		int contentHeight;

		public NavBarControl()
		{
			SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer
				| ControlStyles.ResizeRedraw, true);
			groups = new NavBarGroupCollection(this);
			BackColor = Color.FromArgb(252, 249, 244);
			scrollBar = new VScrollBar();
			scrollBar.Dock = DockStyle.Right;
			scrollBar.Visible = false;
			scrollBar.ValueChanged += OnScrollValueChanged;
			Controls.Add(scrollBar);
		}

		protected override Size DefaultSize
		{
			get { return new Size(200, 300); }
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public NavBarGroupCollection Groups
		{
			get { return groups; }
		}

		/// <summary>The group last clicked (or set); its header paints highlighted.</summary>
		public NavBarGroup ActiveGroup
		{
			get { return activeGroup; }
			set
			{
				activeGroup = value;
				Invalidate();
			}
		}

		/// <summary>
		/// Only stored here: RefreshLayout and OnPaint never read it, so NavigationPane lays out
		/// the same stacked headers and links as Default. In the suite, the NavigationPane view
		/// shows only the active group's links, with the groups as buttons below.
		/// </summary>
		public NavBarViewKind PaintStyleKind { get; set; } = NavBarViewKind.Default;

		public bool StoreDefaultPaintStyleName { get; set; }

		public void BeginInit()
		{
			initCount++;
		}

		public void EndInit()
		{
			if (initCount > 0)
			{
				initCount--;
			}
			RefreshLayout();
		}

		internal void OnGroupRemoved(NavBarGroup group)
		{
			if (activeGroup == group)
			{
				activeGroup = null;
			}
		}

		int HeaderHeight
		{
			get { return Math.Max(26, HeaderFont.Height + 10); }
		}

		int ItemHeight
		{
			get { return Math.Max(ImageSize + 6, Font.Height + 8); }
		}

		Font HeaderFont
		{
			get
			{
				if (headerFont == null)
				{
					headerFont = new Font(Font, FontStyle.Bold);
				}
				return headerFont;
			}
		}

		/// <summary>Lays the rows out again and repaints.</summary>
		internal void RefreshLayout()
		{
			if (initCount > 0 || IsDisposed)
			{
				return;
			}
			rows.Clear();
			hotRow = null;
			pressedRow = null;
			int y = 0;
			foreach (NavBarGroup group in groups)
			{
				rows.Add(new Row { Group = group, Bounds = new Rectangle(0, y, 0, HeaderHeight) });
				y += HeaderHeight;
				if (group.Expanded)
				{
					foreach (NavBarItemLink link in group.ItemLinks)
					{
						rows.Add(new Row { Group = group, Link = link, Bounds = new Rectangle(0, y, 0, ItemHeight) });
						y += ItemHeight;
					}
				}
				y += GroupGap;
			}
			contentHeight = y;
			UpdateScrollBar();
			int width = ClientSize.Width - (scrollBar.Visible ? scrollBar.Width : 0);
			foreach (Row row in rows)
			{
				row.Bounds.Width = Math.Max(0, width);
			}
			Invalidate();
		}

		void UpdateScrollBar()
		{
			int view = ClientSize.Height;
			if (contentHeight > view && view > 0)
			{
				scrollBar.Minimum = 0;
				scrollBar.Maximum = contentHeight - 1;
				scrollBar.LargeChange = view;
				scrollBar.SmallChange = ItemHeight;
				scrollOffset = Math.Min(scrollOffset, contentHeight - view);
				scrollBar.Value = Math.Max(0, scrollOffset);
				scrollBar.Visible = true;
			}
			else
			{
				scrollOffset = 0;
				scrollBar.Visible = false;
			}
		}

		void OnScrollValueChanged(object sender, EventArgs e)
		{
			if (scrollOffset != scrollBar.Value)
			{
				scrollOffset = scrollBar.Value;
				Invalidate();
			}
		}

		/// <summary>The row under a client point, or null.</summary>
		Row RowAt(Point point)
		{
			if (scrollBar.Visible && point.X >= ClientSize.Width - scrollBar.Width)
			{
				return null;
			}
			Point content = new Point(point.X, point.Y + scrollOffset);
			foreach (Row row in rows)
			{
				if (row.Bounds.Contains(content))
				{
					return row;
				}
			}
			return null;
		}

		protected override void OnSizeChanged(EventArgs e)
		{
			base.OnSizeChanged(e);
			RefreshLayout();
		}

		protected override void OnFontChanged(EventArgs e)
		{
			headerFont?.Dispose();
			headerFont = null;
			base.OnFontChanged(e);
			RefreshLayout();
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			Row row = RowAt(e.Location);
			if (row != hotRow)
			{
				hotRow = row;
				Cursor = row != null ? Cursors.Hand : Cursors.Default;
				Invalidate();
			}
		}

		protected override void OnMouseLeave(EventArgs e)
		{
			base.OnMouseLeave(e);
			if (hotRow != null || pressedRow != null)
			{
				hotRow = null;
				pressedRow = null;
				Cursor = Cursors.Default;
				Invalidate();
			}
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (e.Button == MouseButtons.Left)
			{
				pressedRow = RowAt(e.Location);
				Invalidate();
			}
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (e.Button != MouseButtons.Left)
			{
				return;
			}
			Row pressed = pressedRow;
			pressedRow = null;
			Invalidate();
			if (pressed == null || RowAt(e.Location) != pressed)
			{
				return;
			}
			if (pressed.Link != null)
			{
				pressed.Link.PerformClick();
			}
			else
			{
				ActiveGroup = pressed.Group;
				pressed.Group.Expanded = !pressed.Group.Expanded;
			}
		}

		protected override void OnMouseWheel(MouseEventArgs e)
		{
			base.OnMouseWheel(e);
			if (!scrollBar.Visible)
			{
				return;
			}
			int max = contentHeight - ClientSize.Height;
			int target = scrollOffset - e.Delta / 120 * ItemHeight * 3;
			scrollBar.Value = Math.Max(0, Math.Min(max, target));
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			Graphics g = e.Graphics;
			g.Clear(BackColor);
			foreach (Row row in rows)
			{
				Rectangle bounds = row.Bounds;
				bounds.Offset(0, -scrollOffset);
				if (bounds.Width <= 0 || !bounds.IntersectsWith(e.ClipRectangle))
				{
					continue;
				}
				if (row.Link == null)
				{
					PaintHeader(g, row, bounds);
				}
				else
				{
					PaintItem(g, row, bounds);
				}
			}
		}

		void PaintHeader(Graphics g, Row row, Rectangle bounds)
		{
			bool active = row.Group == activeGroup;
			bool hot = row == hotRow;
			Color top = hot ? Color.White : HeaderTop;
			Color bottom = active ? PressedBack : HeaderBottom;
			using (LinearGradientBrush brush = new LinearGradientBrush(bounds, top, bottom, LinearGradientMode.Vertical))
			{
				g.FillRectangle(brush, bounds);
			}
			using (Pen pen = new Pen(HeaderBorder))
			{
				g.DrawRectangle(pen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1);
			}
			// Fold glyph at the right: a triangle pointing down when expanded, right when folded.
			int cx = bounds.Right - 14;
			int cy = bounds.Top + bounds.Height / 2;
			Point[] glyph = row.Group.Expanded
				? new[] { new Point(cx - 4, cy - 2), new Point(cx + 4, cy - 2), new Point(cx, cy + 3) }
				: new[] { new Point(cx - 2, cy - 4), new Point(cx - 2, cy + 4), new Point(cx + 3, cy) };
			using (SolidBrush brush = new SolidBrush(HeaderText))
			{
				g.FillPolygon(brush, glyph);
			}
			Rectangle text = new Rectangle(bounds.X + 8, bounds.Y, Math.Max(0, bounds.Width - 30), bounds.Height);
			TextRenderer.DrawText(g, row.Group.Caption, HeaderFont, text, HeaderText,
				TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis
				| TextFormatFlags.SingleLine | TextFormatFlags.NoPrefix);
		}

		void PaintItem(Graphics g, Row row, Rectangle bounds)
		{
			if (row == pressedRow || row == hotRow)
			{
				Rectangle back = new Rectangle(bounds.X + 3, bounds.Y + 1, bounds.Width - 7, bounds.Height - 3);
				using (SolidBrush brush = new SolidBrush(row == pressedRow ? PressedBack : HotBack))
				{
					g.FillRectangle(brush, back);
				}
				using (Pen pen = new Pen(HotBorder))
				{
					g.DrawRectangle(pen, back);
				}
			}
			int x = bounds.X + 14;
			Image image = row.Link.Item.SmallImage;
			if (image != null)
			{
				Rectangle imageBounds = new Rectangle(x, bounds.Y + (bounds.Height - ImageSize) / 2, ImageSize, ImageSize);
				g.DrawImage(image, imageBounds);
			}
			x += ImageSize + 6;
			Rectangle text = new Rectangle(x, bounds.Y, Math.Max(0, bounds.Right - x - 4), bounds.Height);
			TextRenderer.DrawText(g, row.Link.Item.Caption, Font, text, ItemText,
				TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis
				| TextFormatFlags.SingleLine | TextFormatFlags.NoPrefix);
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				headerFont?.Dispose();
				headerFont = null;
			}
			base.Dispose(disposing);
		}
	}
}
