// Stand-in for the control suite's bar and docking components: plain holders of what Mainfrm's designer sets (both bars are hidden and nothing handles their items).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
	/// <summary>Where a bar docks.</summary>
	public enum BarDockStyle
	{
		None,
		Top
	}

	/// <summary>What a bar item shows.</summary>
	public enum BarItemPaintStyle
	{
		Standard,
		CaptionGlyph
	}

	/// <summary>Options of the bars a controller governs.</summary>
	public class BarManagerProperties
	{
		public bool AllowLinkLighting { get; set; } = true;
	}

	/// <summary>Look settings shared by a bar manager, a dock manager and a tabbed MDI manager.</summary>
	public class BarAndDockingController : Component, ISupportInitialize
	{
		readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();
		readonly BarManagerProperties propertiesBar = new BarManagerProperties();

		public BarAndDockingController()
		{
		}

		public BarAndDockingController(IContainer container)
		{
			container?.Add(this);
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public UserLookAndFeel LookAndFeel
		{
			get { return lookAndFeel; }
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public BarManagerProperties PropertiesBar
		{
			get { return propertiesBar; }
		}

		public void BeginInit()
		{
		}

		public void EndInit()
		{
		}
	}

	/// <summary>A named group of bar items.</summary>
	public class BarManagerCategory
	{
		public BarManagerCategory(string name, Guid guid)
		{
			Name = name;
			Guid = guid;
		}

		public string Name { get; set; }

		public Guid Guid { get; set; }
	}

	/// <summary>An item a bar or a menu shows.</summary>
	public class BarItem : Component
	{
		public string Caption { get; set; } = "";

		public Guid CategoryGuid { get; set; }

		public int Id { get; set; } = -1;

		public int ImageIndex { get; set; } = -1;

		public string Name { get; set; } = "";

		public BarItemPaintStyle PaintStyle { get; set; } = BarItemPaintStyle.Standard;
	}

	/// <summary>A button on a bar.</summary>
	public class BarButtonItem : BarItem
	{
	}

	/// <summary>A submenu on a bar.</summary>
	public class BarSubItem : BarItem
	{
	}

	/// <summary>The record of one item shown on a bar.</summary>
	public class LinkPersistInfo
	{
		public LinkPersistInfo(BarItem item)
		{
			Item = item;
		}

		public BarItem Item { get; set; }
	}

	/// <summary>A toolbar or menu bar; kept, never shown.</summary>
	public class Bar
	{
		readonly List<LinkPersistInfo> linksPersistInfo = new List<LinkPersistInfo>();

		public string BarName { get; set; } = "";

		public int DockCol { get; set; }

		public int DockRow { get; set; }

		public BarDockStyle DockStyle { get; set; } = BarDockStyle.None;

		public List<LinkPersistInfo> LinksPersistInfo
		{
			get { return linksPersistInfo; }
		}

		public string Text { get; set; } = "";

		public bool Visible { get; set; } = true;
	}

	/// <summary>The strip along a form edge that would hold docked bars; empty and zero-sized here.</summary>
	public class BarDockControl : Control
	{
		public BarDockControl()
		{
			TabStop = false;
		}

		protected override Size DefaultSize
		{
			get { return Size.Empty; }
		}
	}

	/// <summary>Holds a form's bars, items, categories and dock strips.</summary>
	public class BarManager : Component, ISupportInitialize
	{
		readonly List<Bar> bars = new List<Bar>();
		readonly List<BarManagerCategory> categories = new List<BarManagerCategory>();
		readonly List<BarDockControl> dockControls = new List<BarDockControl>();
		readonly List<BarItem> items = new List<BarItem>();
		readonly List<RepositoryItem> repositoryItems = new List<RepositoryItem>();

		public BarManager()
		{
		}

		public BarManager(IContainer container)
		{
			container?.Add(this);
		}

		public List<Bar> Bars
		{
			get { return bars; }
		}

		public List<BarManagerCategory> Categories
		{
			get { return categories; }
		}

		public BarAndDockingController Controller { get; set; }

		public List<BarDockControl> DockControls
		{
			get { return dockControls; }
		}

		public Docking.DockManager DockManager { get; set; }

		public Control Form { get; set; }

		public object Images { get; set; }

		public List<BarItem> Items
		{
			get { return items; }
		}

		public int MaxItemId { get; set; }

		public List<RepositoryItem> RepositoryItems
		{
			get { return repositoryItems; }
		}

		public void BeginInit()
		{
		}

		public void EndInit()
		{
		}
	}
}

namespace DevExpress.XtraBars.Docking
{
	/// <summary>Manages dock panels of a form; the program has none.</summary>
	public class DockManager : Component, ISupportInitialize
	{
		readonly List<string> topZIndexControls = new List<string>();

		public DockManager()
		{
		}

		public DockManager(IContainer container)
		{
			container?.Add(this);
		}

		public BarAndDockingController Controller { get; set; }

		public Control Form { get; set; }

		public List<string> TopZIndexControls
		{
			get { return topZIndexControls; }
		}

		public void BeginInit()
		{
		}

		public void EndInit()
		{
		}
	}
}
