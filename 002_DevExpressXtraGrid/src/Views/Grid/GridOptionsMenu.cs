/*
 * Holds three switches for a grid view's context menus: column header, footer and group panel, all
 * on by default. Setters raise OnChanged only for a real change. Assign copies the fields from
 * another GridOptionsMenu between BeginUpdate and EndUpdate, and ConvertFromFlags sets all three
 * switches from a MenuOptionsFlags value.
 */
using System.ComponentModel;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Views.Grid {
	public class GridOptionsMenu : ViewBaseOptions {
		bool enableColumnMenu, enableFooterMenu, enableGroupPanelMenu;
		public GridOptionsMenu() {
			enableColumnMenu = true;
			enableFooterMenu = true;
			enableGroupPanelMenu = true;
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether the end users can invoke column header context menus.")]
		public virtual bool EnableColumnMenu {
			get { return enableColumnMenu; }
			set {
				// An unchanged value returns early, so OnChanged reports only actual changes,
				// along with the old and new values.
				if(EnableColumnMenu == value) return;
				bool prevEnableColumnMenu = EnableColumnMenu;
				enableColumnMenu = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableColumnMenu", prevEnableColumnMenu, EnableColumnMenu));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether end users can invoke footer context menus. ")]
		public virtual bool EnableFooterMenu {
			get { return enableFooterMenu; }
			set {
				if(EnableFooterMenu == value) return;
				bool prevEnableFooterMenu = EnableFooterMenu;
				enableFooterMenu = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableFooterMenu", prevEnableFooterMenu, EnableFooterMenu));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, Description("Gets or sets whether end users can invoke the group panel context menu. ")]
		public virtual bool EnableGroupPanelMenu {
			get { return enableGroupPanelMenu; }
			set {
				if(EnableGroupPanelMenu == value) return;
				bool prevEnableGroupPanelMenu = EnableGroupPanelMenu;
				enableGroupPanelMenu = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableGroupPanelMenu", prevEnableGroupPanelMenu, EnableGroupPanelMenu));
			}
		}
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				base.Assign(options);
				GridOptionsMenu opt = options as GridOptionsMenu;
				// For a source of another type only the base options are copied; finally still
				// calls EndUpdate.
				if(opt == null) return;
				enableColumnMenu = opt.EnableColumnMenu;
				enableFooterMenu = opt.EnableFooterMenu;
				enableGroupPanelMenu = opt.EnableGroupPanelMenu;
			}
			finally {
				EndUpdate();
			}
		}
		internal void ConvertFromFlags(MenuOptionsFlags flags) {
			// A bit that is clear turns its menu off, so flags of zero disable all three menus. A
			// flags value holding only EnableFooterMenu leaves just the footer menu on.
			EnableColumnMenu = (flags & MenuOptionsFlags.EnableColumnMenu) != 0;
			EnableFooterMenu = (flags & MenuOptionsFlags.EnableFooterMenu) != 0;
			EnableGroupPanelMenu = (flags & MenuOptionsFlags.EnableGroupPanelMenu) != 0;
		}
	}
}
