using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid {
	/// <summary>
	/// The grid control: holds the data source, the views (MainView shows the data) and the editors
	/// the views may use. It draws nothing yet; the on-screen grid comes later.
	/// </summary>
	public class GridControl : Control, ISupportInitialize {
		BaseView mainView;
		object dataSource;
		readonly ViewRepositoryCollection viewCollection;
		readonly List<RepositoryItem> repositoryItems = new List<RepositoryItem>();
		readonly GridEmbeddedNavigator embeddedNavigator = new GridEmbeddedNavigator();
		readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();
		public GridControl() {
			viewCollection = new ViewRepositoryCollection(this);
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
