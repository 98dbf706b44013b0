using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
namespace DevExpress.XtraGrid.Views.Base {
	/// <summary>
	/// Base of the grid's views: the grid it belongs to, its loading state (BeginInit to EndInit),
	/// the editor and state queries, and the layout refresh.
	/// </summary>
	[DesignTimeVisible(false), ToolboxItem(false)]
	public abstract class BaseView : Component, ISupportInitialize {
		/// <summary>
		/// A row handle that names no row.
		/// </summary>
		public const int InvalidRowHandle = int.MinValue;
		GridControl gridControl;
		string name = "";
		int loadingCount;
		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public GridControl GridControl {
			get { return gridControl; }
			set {
				if(gridControl == value) return;
				gridControl = value;
				OnDataSourceChanged();
			}
		}
		[DefaultValue("")]
		public string Name {
			get { return name; }
			set { name = value ?? ""; }
		}
		/// <summary>
		/// True between BeginInit and EndInit, while a designer or a layout load sets properties.
		/// </summary>
		[Browsable(false)]
		public bool IsLoading { get { return loadingCount > 0; } }
		public virtual void BeginInit() { loadingCount++; }
		/// <summary>
		/// The outermost EndInit takes up the data source and refreshes the layout.
		/// </summary>
		public virtual void EndInit() {
			if(loadingCount == 0) return;
			if(--loadingCount > 0) return;
			OnDataSourceChanged();
			LayoutChanged();
		}
		/// <summary>
		/// Called when the grid, its data source or the view's sorting changes.
		/// </summary>
		protected internal virtual void OnDataSourceChanged() { }
		/// <summary>
		/// Recomputes and repaints the view; nothing happens while loading.
		/// </summary>
		public virtual void LayoutChanged() {
			if(IsLoading || gridControl == null) return;
			gridControl.Invalidate();
		}
		[Browsable(false)]
		public virtual ViewStyles ViewStyles { get { return null; } }
		[Browsable(false)]
		public virtual bool IsDefaultState { get { return true; } }
		[Browsable(false)]
		public virtual bool IsDraggingState { get { return false; } }
		[Browsable(false)]
		public virtual bool IsSizingState { get { return false; } }
		[Browsable(false)]
		public virtual bool IsEditing { get { return false; } }
		/// <summary>
		/// The open in-place editor; null, as no editor is opened yet.
		/// </summary>
		[Browsable(false)]
		public virtual Control ActiveEditor { get { return null; } }
		/// <summary>
		/// The text of the open editor; null when no editor is open.
		/// </summary>
		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual object EditingValue {
			get { return ActiveEditor == null ? null : ActiveEditor.Text; }
			set { if(ActiveEditor != null) ActiveEditor.Text = value == null ? "" : value.ToString(); }
		}
		/// <summary>
		/// Closes the in-place editor; nothing to do while none is open.
		/// </summary>
		public virtual void CloseEditor() { }
		/// <summary>
		/// The look and feel the view paints with: its grid's, or null outside a grid.
		/// </summary>
		internal UserLookAndFeel ElementsLookAndFeel { get { return gridControl == null ? null : gridControl.LookAndFeel; } }
	}

	/// <summary>
	/// The named styles of a view; none are held yet.
	/// </summary>
	public class ViewStyles {
	}
}
