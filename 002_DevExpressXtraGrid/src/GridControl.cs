using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
namespace DevExpress.XtraGrid {
	/// <summary>
	/// The grid control: holds the data source, the views (MainView shows the data) and the editors
	/// the views may use. A DataGridView inside shows the main view, with the group panel and the
	/// auto-filter row above it when the view's options ask for them; the view keeps the state.
	/// </summary>
	public class GridControl : Control, ISupportInitialize {
		/// <summary>
		/// The row handle of the auto-filter row: a view's value there is a column's filter value.
		/// </summary>
		public const int AutoFilterRowHandle = -999997;
		readonly GridDataGridView display;
		readonly AutoFilterRowPanel autoFilterRow;
		readonly Label groupPanel;
		BaseView mainView;
		object dataSource;
		readonly ViewRepositoryCollection viewCollection;
		readonly List<RepositoryItem> repositoryItems = new List<RepositoryItem>();
		readonly GridEmbeddedNavigator embeddedNavigator = new GridEmbeddedNavigator();
		readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();
		public GridControl() {
			viewCollection = new ViewRepositoryCollection(this);
			// Tab and Focus() land on the rows inside, not on the grid itself.
			SetStyle(ControlStyles.Selectable, false);
			display = new GridDataGridView(this);
			display.DoubleClick += delegate(object sender, EventArgs e) { OnDoubleClick(e); };
			autoFilterRow = new AutoFilterRowPanel(display);
			groupPanel = new Label();
			groupPanel.Dock = DockStyle.Top;
			groupPanel.Height = 36;
			groupPanel.TextAlign = ContentAlignment.MiddleLeft;
			// Docked controls are laid out from the last added: the group panel on top, then the
			// auto-filter row, and the rows fill the rest.
			Controls.Add(display);
			Controls.Add(autoFilterRow);
			Controls.Add(groupPanel);
			SyncDisplay();
		}
		/// <summary>
		/// The view that shows the data source. Setting it attaches the view to this grid.
		/// </summary>
		[DefaultValue(null)]
		public BaseView MainView {
			get { return mainView; }
			set {
				if(mainView == value) return;
				mainView = value;
				if(value != null) value.GridControl = this;
				OnDataSourceChanged();
				SyncDisplay();
			}
		}
		/// <summary>
		/// A DataTable, DataView, BindingSource or any list; the main view reads and writes its rows.
		/// </summary>
		[DefaultValue(null), AttributeProvider(typeof(IListSource))]
		public object DataSource {
			get { return dataSource; }
			set {
				if(dataSource == value) return;
				dataSource = value;
				OnDataSourceChanged();
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public ViewRepositoryCollection ViewCollection { get { return viewCollection; } }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public List<RepositoryItem> RepositoryItems { get { return repositoryItems; } }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public GridEmbeddedNavigator EmbeddedNavigator { get { return embeddedNavigator; } }
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }
		void OnDataSourceChanged() {
			if(mainView != null) mainView.OnDataSourceChanged();
		}
		/// <summary>
		/// Shows the main view as it is now: the group panel, the auto-filter row, the columns, rows,
		/// focus and colours.
		/// </summary>
		internal void SyncDisplay() {
			GridView gridView = mainView as GridView;
			groupPanel.Visible = gridView != null && gridView.OptionsView.ShowGroupPanel;
			if(groupPanel.Visible) {
				groupPanel.Text = !string.IsNullOrEmpty(gridView.GroupPanelText) ? gridView.GroupPanelText : "Drag a column header here to group by that column";
				groupPanel.BackColor = gridView.Appearance.GroupPanel.GetBackColor(SystemColors.ControlDark);
				groupPanel.ForeColor = gridView.Appearance.GroupPanel.GetForeColor(SystemColors.ControlLightLight);
			}
			display.Sync();
			autoFilterRow.Sync(gridView);
		}
		/// <summary>
		/// The grid passes the input focus on to its rows.
		/// </summary>
		protected override void OnGotFocus(EventArgs e) {
			base.OnGotFocus(e);
			if(display.CanFocus) display.Focus();
		}
		/// <summary>
		/// The grid holds nothing that waits for initialisation; each view tracks its own loading.
		/// </summary>
		public void BeginInit() { }
		public void EndInit() { }
	}

	/// <summary>
	/// The views of a grid. Adding a view attaches it to the grid; a view is held once.
	/// </summary>
	public class ViewRepositoryCollection : CollectionBase {
		readonly GridControl grid;
		internal ViewRepositoryCollection(GridControl grid) {
			this.grid = grid;
		}
		public BaseView this[int index] { get { return (BaseView)List[index]; } }
		public int Add(BaseView view) {
			int index = List.IndexOf(view);
			return index >= 0 ? index : List.Add(view);
		}
		public void AddRange(BaseView[] views) {
			foreach(BaseView view in views) Add(view);
		}
		protected override void OnInsertComplete(int index, object value) {
			((BaseView)value).GridControl = grid;
		}
	}

	/// <summary>
	/// The navigator bar the grid can show below its rows; only its name is kept for now.
	/// </summary>
	public class GridEmbeddedNavigator {
		string name = "";
		public string Name {
			get { return name; }
			set { name = value ?? ""; }
		}
	}
}
