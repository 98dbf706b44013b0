/*
 * Holds the filter settings of a column view: most-recently-used filter lists, the custom filter
 * dialog choice, and the size and content of the column filter popup. Numeric setters clamp their
 * input into a range before the equality check. After that they behave like the boolean setters:
 * skip unchanged values, store, and pass the property name with old and new values to OnChanged.
 * Assign copies all nine settings from another instance inside a BeginUpdate/EndUpdate bracket.
 */
using System.ComponentModel;
using DevExpress.Utils;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.Base
{
	public class ColumnViewOptionsFilter : ViewBaseOptions
	{
		private bool allowMRUFilterList;
		private bool allowColumnMRUFilterList;
		private bool useNewCustomFilterDialog;
		private bool showAllTableValuesInFilterPopup;
		private int mruFilterListCount;
		private int mruFilterListPopupCount;
		private int mruColumnFilterListCount;
		private int columnFilterPopupMaxRecordsCount;
		private int columnFilterPopupRowCount;
		/// <summary>
		/// The constructor values match the DefaultValue attributes: -1 maximum records, 20 popup
		/// rows, both MRU lists allowed, MRU sizes 10, 7 and 5, and the two remaining switches off.
		/// </summary>
		public ColumnViewOptionsFilter()
		{
			this.columnFilterPopupMaxRecordsCount = -1;
			this.columnFilterPopupRowCount = 20;
			this.allowMRUFilterList = (this.allowColumnMRUFilterList = true);
			this.mruFilterListCount = 10;
			this.mruFilterListPopupCount = 7;
			this.mruColumnFilterListCount = 5;
			this.showAllTableValuesInFilterPopup = false;
			this.useNewCustomFilterDialog = false;
		}
		[DefaultValue(false), DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,ShowAllTableValuesInFilterPopup"), XtraSerializableProperty]
		public virtual bool ShowAllTableValuesInFilterPopup
		{
			get
			{
				return this.showAllTableValuesInFilterPopup;
			}
			set
			{
				if (this.ShowAllTableValuesInFilterPopup == value)
				{
					return;
				}
				bool oldValue = this.ShowAllTableValuesInFilterPopup;
				this.showAllTableValuesInFilterPopup = value;
				base.OnChanged(new BaseOptionChangedEventArgs("ShowAllTableValuesInFilterPopup", oldValue, this.ShowAllTableValuesInFilterPopup));
			}
		}
		[XtraSerializableProperty, DefaultValue(false), DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,UseNewCustomFilterDialog")]
		public virtual bool UseNewCustomFilterDialog
		{
			get
			{
				return this.useNewCustomFilterDialog;
			}
			set
			{
				if (this.UseNewCustomFilterDialog == value)
				{
					return;
				}
				bool oldValue = this.UseNewCustomFilterDialog;
				this.useNewCustomFilterDialog = value;
				base.OnChanged(new BaseOptionChangedEventArgs("UseNewCustomFilterDialog", oldValue, this.UseNewCustomFilterDialog));
			}
		}
		[DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,ColumnFilterPopupMaxRecordsCount"), DefaultValue(-1), XtraSerializableProperty]
		public virtual int ColumnFilterPopupMaxRecordsCount
		{
			get
			{
				return this.columnFilterPopupMaxRecordsCount;
			}
			set
			{
				// Any negative input collapses to -1, so -5 and -1 are stored alike, while zero
				// and positive values pass unchanged. Clamping happens before the equality check,
				// so setting -5 while -1 is already stored raises nothing.
				if (value < 0)
				{
					value = -1;
				}
				if (this.ColumnFilterPopupMaxRecordsCount == value)
				{
					return;
				}
				int oldValue = this.ColumnFilterPopupMaxRecordsCount;
				this.columnFilterPopupMaxRecordsCount = value;
				base.OnChanged(new BaseOptionChangedEventArgs("ColumnFilterPopupMaxRecordsCount", oldValue, this.ColumnFilterPopupMaxRecordsCount));
			}
		}
		[DefaultValue(20), XtraSerializableProperty, DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,ColumnFilterPopupRowCount")]
		public virtual int ColumnFilterPopupRowCount
		{
			get
			{
				return this.columnFilterPopupRowCount;
			}
			set
			{
				// Clamped to the range 4 to 100 inclusive: 2 is stored as 4, 250 as 100, and 20
				// unchanged. Because clamping comes before the comparison, setting 250 while 100
				// is already stored raises no notification.
				if (value < 4)
				{
					value = 4;
				}
				if (value > 100)
				{
					value = 100;
				}
				if (this.ColumnFilterPopupRowCount == value)
				{
					return;
				}
				int oldValue = this.ColumnFilterPopupRowCount;
				this.columnFilterPopupRowCount = value;
				base.OnChanged(new BaseOptionChangedEventArgs("ColumnFilterPopupRowCount", oldValue, this.ColumnFilterPopupRowCount));
			}
		}
		[XtraSerializableProperty, DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,MRUFilterListCount"), DefaultValue(10)]
		public virtual int MRUFilterListCount
		{
			get
			{
				return this.mruFilterListCount;
			}
			set
			{
				// A negative size becomes 0, so -3 stores 0. There is no upper bound.
				if (value < 0)
				{
					value = 0;
				}
				if (this.MRUFilterListCount == value)
				{
					return;
				}
				int oldValue = this.MRUFilterListCount;
				this.mruFilterListCount = value;
				base.OnChanged(new BaseOptionChangedEventArgs("MRUFilterListCount", oldValue, this.MRUFilterListCount));
			}
		}
		[XtraSerializableProperty, DefaultValue(5), DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,MRUColumnFilterListCount")]
		public virtual int MRUColumnFilterListCount
		{
			get
			{
				return this.mruColumnFilterListCount;
			}
			set
			{
				// Same rule as MRUFilterListCount: negatives clamp to 0 before the comparison, so
				// an equal clamped value raises nothing.
				if (value < 0)
				{
					value = 0;
				}
				if (this.MRUColumnFilterListCount == value)
				{
					return;
				}
				int oldValue = this.MRUColumnFilterListCount;
				this.mruColumnFilterListCount = value;
				base.OnChanged(new BaseOptionChangedEventArgs("MRUColumnFilterListCount", oldValue, this.MRUColumnFilterListCount));
			}
		}
		[DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,MRUFilterListPopupCount"), XtraSerializableProperty, DefaultValue(7)]
		public virtual int MRUFilterListPopupCount
		{
			get
			{
				return this.mruFilterListPopupCount;
			}
			set
			{
				// Negatives clamp to 0, so this popup count is never below zero. There is no upper
				// bound.
				if (value < 0)
				{
					value = 0;
				}
				if (this.MRUFilterListPopupCount == value)
				{
					return;
				}
				int oldValue = this.MRUFilterListPopupCount;
				this.mruFilterListPopupCount = value;
				base.OnChanged(new BaseOptionChangedEventArgs("MRUFilterListPopupCount", oldValue, this.MRUFilterListPopupCount));
			}
		}
		[DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,AllowColumnMRUFilterList"), XtraSerializableProperty, DefaultValue(true)]
		public virtual bool AllowColumnMRUFilterList
		{
			get
			{
				return this.allowColumnMRUFilterList;
			}
			set
			{
				if (this.AllowColumnMRUFilterList == value)
				{
					return;
				}
				bool oldValue = this.AllowColumnMRUFilterList;
				this.allowColumnMRUFilterList = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowColumnMRUFilterList", oldValue, this.AllowColumnMRUFilterList));
			}
		}
		[XtraSerializableProperty, DefaultValue(true), DXDescription("DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFilter,AllowMRUFilterList")]
		public virtual bool AllowMRUFilterList
		{
			get
			{
				return this.allowMRUFilterList;
			}
			set
			{
				if (this.AllowMRUFilterList == value)
				{
					return;
				}
				bool oldValue = this.AllowMRUFilterList;
				this.allowMRUFilterList = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowMRUFilterList", oldValue, this.AllowMRUFilterList));
			}
		}
		/// <summary>
		/// base.Assign runs first. A source that is not a ColumnViewOptionsFilter ends the copy
		/// there, and the finally block still calls EndUpdate.
		/// </summary>
		public override void Assign(BaseOptions options)
		{
			base.BeginUpdate();
			try
			{
				base.Assign(options);
				ColumnViewOptionsFilter columnViewOptionsFilter = options as ColumnViewOptionsFilter;
				if (columnViewOptionsFilter == null)
				{
					return;
				}
				// Fields are written directly, which skips clamping and OnChanged. The source's
				// values came through its own setters or constructor, so they already lie within
				// the ranges those setters enforce.
				this.useNewCustomFilterDialog = columnViewOptionsFilter.UseNewCustomFilterDialog;
				this.showAllTableValuesInFilterPopup = columnViewOptionsFilter.ShowAllTableValuesInFilterPopup;
				this.allowColumnMRUFilterList = columnViewOptionsFilter.AllowColumnMRUFilterList;
				this.allowMRUFilterList = columnViewOptionsFilter.AllowMRUFilterList;
				this.mruColumnFilterListCount = columnViewOptionsFilter.MRUColumnFilterListCount;
				this.mruFilterListCount = columnViewOptionsFilter.MRUFilterListCount;
				this.mruFilterListPopupCount = columnViewOptionsFilter.MRUFilterListPopupCount;
				this.columnFilterPopupMaxRecordsCount = columnViewOptionsFilter.ColumnFilterPopupMaxRecordsCount;
				this.columnFilterPopupRowCount = columnViewOptionsFilter.ColumnFilterPopupRowCount;
			}
			finally
			{
				base.EndUpdate();
			}
		}
	}
}
