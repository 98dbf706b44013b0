/*
 * Holds a column view's single selection setting, MultiSelect, which is off by default, and
 * reports real changes through OnChanged of ViewBaseOptions.
 */
using System.ComponentModel;
using DevExpress.Utils;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.Base
{
	public class ColumnViewOptionsSelection : ViewBaseOptions
	{
		private bool multiSelect;
		public ColumnViewOptionsSelection()
		{
			this.multiSelect = false;
		}
		[DefaultValue(false), DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsSelection,MultiSelect"), XtraSerializableProperty]
		public virtual bool MultiSelect
		{
			get
			{
				return this.multiSelect;
			}
			set
			{
				if (this.MultiSelect == value)
				{
					return;
				}
				bool oldValue = this.MultiSelect;
				this.multiSelect = value;
				base.OnChanged(new BaseOptionChangedEventArgs("MultiSelect", oldValue, this.MultiSelect));
			}
		}
		/// <summary>
		/// Copies MultiSelect from another ColumnViewOptionsSelection after base.Assign, writing
		/// the field without OnChanged. Any other source type copies only the base options.
		/// EndUpdate runs in the finally block on every path.
		/// </summary>
		public override void Assign(BaseOptions options)
		{
			base.BeginUpdate();
			try
			{
				base.Assign(options);
				ColumnViewOptionsSelection columnViewOptionsSelection = options as ColumnViewOptionsSelection;
				if (columnViewOptionsSelection == null)
				{
					return;
				}
				this.multiSelect = columnViewOptionsSelection.MultiSelect;
			}
			finally
			{
				base.EndUpdate();
			}
		}
	}
}
