/*
 * Holds a grid column's filter switches and its auto-filter condition, calling OnChanged of the
 * ViewBaseOptions base when a value actually changes. Assign copies another instance's settings
 * inside a BeginUpdate/EndUpdate bracket. ConvertToOptions and FromOptions map only the
 * AllowFilter switch to and from the CanFiltered flag of ColumnOptions.
 */
using System.ComponentModel;
using DevExpress.Utils;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Columns
{
	public class OptionsColumnFilter : ViewBaseOptions
	{
		private bool allowFilter;
		private bool allowAutoFilter;
		private bool immediateUpdateAutoFilter;
		private AutoFilterCondition autoFilterCondition;
		/// <summary>
		/// The starting values match the DefaultValue attributes: filtering, auto filter and
		/// immediate auto-filter updates are on, and the condition is Default.
		/// </summary>
		public OptionsColumnFilter()
		{
			this.autoFilterCondition = AutoFilterCondition.Default;
			this.allowFilter = true;
			this.allowAutoFilter = true;
			this.immediateUpdateAutoFilter = true;
		}
		/// <summary>
		/// base.Assign runs first. A source of another type stops the copy after that step, and the
		/// finally block still calls EndUpdate. The source is read through its virtual properties,
		/// so a subclass override decides what is copied. This instance's fields are written
		/// directly, without OnChanged calls.
		/// </summary>
		public override void Assign(BaseOptions options)
		{
			base.BeginUpdate();
			try
			{
				base.Assign(options);
				OptionsColumnFilter optionsColumnFilter = options as OptionsColumnFilter;
				if (optionsColumnFilter == null)
				{
					return;
				}
				this.autoFilterCondition = optionsColumnFilter.AutoFilterCondition;
				this.allowFilter = optionsColumnFilter.AllowFilter;
				this.allowAutoFilter = optionsColumnFilter.AllowAutoFilter;
				this.immediateUpdateAutoFilter = optionsColumnFilter.ImmediateUpdateAutoFilter;
			}
			finally
			{
				base.EndUpdate();
			}
		}
		[DXDescription("DevExpress.XtraGrid.Columns.OptionsColumnFilter,AllowFilter"), XtraSerializableProperty, DefaultValue(true)]
		public virtual bool AllowFilter
		{
			get
			{
				return this.allowFilter;
			}
			set
			{
				// Setting the current value returns early, so no change notification is raised.
				if (this.AllowFilter == value)
				{
					return;
				}
				bool oldValue = this.AllowFilter;
				this.allowFilter = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowFilter", oldValue, this.AllowFilter));
			}
		}
		[DefaultValue(AutoFilterCondition.Default), XtraSerializableProperty, DXDescription("DevExpress.XtraGrid.Columns.OptionsColumnFilter,AutoFilterCondition")]
		public virtual AutoFilterCondition AutoFilterCondition
		{
			get
			{
				return this.autoFilterCondition;
			}
			set
			{
				if (this.AutoFilterCondition == value)
				{
					return;
				}
				AutoFilterCondition oldValue = this.AutoFilterCondition;
				this.autoFilterCondition = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AutoFilterCondition", oldValue, this.AutoFilterCondition));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, DXDescription("DevExpress.XtraGrid.Columns.OptionsColumnFilter,AllowAutoFilter")]
		public virtual bool AllowAutoFilter
		{
			get
			{
				return this.allowAutoFilter;
			}
			set
			{
				if (this.AllowAutoFilter == value)
				{
					return;
				}
				bool oldValue = this.AllowAutoFilter;
				this.allowAutoFilter = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowAutoFilter", oldValue, this.AllowAutoFilter));
			}
		}
		[XtraSerializableProperty, DefaultValue(true), DXDescription("DevExpress.XtraGrid.Columns.OptionsColumnFilter,ImmediateUpdateAutoFilter")]
		public virtual bool ImmediateUpdateAutoFilter
		{
			get
			{
				return this.immediateUpdateAutoFilter;
			}
			set
			{
				if (this.ImmediateUpdateAutoFilter == value)
				{
					return;
				}
				bool oldValue = this.ImmediateUpdateAutoFilter;
				this.immediateUpdateAutoFilter = value;
				base.OnChanged(new BaseOptionChangedEventArgs("ImmediateUpdateAutoFilter", oldValue, this.ImmediateUpdateAutoFilter));
			}
		}
		/// <summary>
		/// Returns CanFiltered when filtering is allowed, otherwise None. The auto-filter settings
		/// have no flag.
		/// </summary>
		internal ColumnOptions ConvertToOptions()
		{
			if (!this.AllowFilter)
			{
				return ColumnOptions.None;
			}
			return ColumnOptions.CanFiltered;
		}
		/// <summary>
		/// Only AllowFilter is taken from the mask, and it goes through its setter, so a real
		/// change calls OnChanged. There is no BeginUpdate bracket here, and every other bit of the
		/// mask is ignored.
		/// </summary>
		internal void FromOptions(ColumnOptions options)
		{
			this.AllowFilter = ((options & ColumnOptions.CanFiltered) != ColumnOptions.None);
		}
	}
}
