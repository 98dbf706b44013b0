/*
 * Holds the per-column behaviour switches of a grid column: editing, moving, sizing, focus,
 * grouping, sorting, merging, caption and customization-form visibility. A setter calls OnChanged
 * of the ViewBaseOptions base only when a value actually changes. Every setter follows the same
 * steps: return on an equal value, remember the old value, store the new one, then pass the
 * property name and both values to OnChanged. Assign copies a whole option set field by field
 * inside a BeginUpdate/EndUpdate bracket. ConvertToOptions and FromOptions translate to and from
 * the ColumnOptions flag set, which covers only part of these settings.
 */
using System;
using System.ComponentModel;
using DevExpress.Utils;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
using DevExpress.XtraGrid.Views.Base;
namespace DevExpress.XtraGrid.Columns
{
	public class OptionsColumn : ViewBaseOptions
	{
		/// <summary>
		/// Each starting value set in the constructor matches the DefaultValue attribute on the
		/// corresponding property.
		/// </summary>
		private bool allowMove;
		private bool allowSize;
		private bool readOnly;
		private bool allowFocus;
		private bool fixedWidth;
		private bool showInCustomizationForm;
		private bool allowEdit;
		private bool showCaption;
		private bool allowIncrementalSearch;
		/// <summary>
		/// These three settings have three states. In ConvertToOptions only an explicit False
		/// clears a flag, so Default and True behave the same there.
		/// </summary>
		private DefaultBoolean allowMerge;
		private DefaultBoolean allowSort;
		private DefaultBoolean allowGroup;
		public OptionsColumn()
		{
			this.showCaption = true;
			this.allowIncrementalSearch = true;
			this.allowEdit = true;
			this.allowMove = true;
			this.allowSize = true;
			this.allowFocus = true;
			this.readOnly = false;
			this.fixedWidth = false;
			this.showInCustomizationForm = true;
			this.allowMerge = DefaultBoolean.Default;
			this.allowGroup = DefaultBoolean.Default;
			this.allowSort = DefaultBoolean.Default;
		}
		/// <summary>
		/// DefaultValue(true) agrees with the constructor, so component-model tooling treats a
		/// visible caption as the unchanged default.
		/// </summary>
		[DefaultValue(true), DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,ShowCaption")]
		[XtraSerializableProperty]
		public bool ShowCaption
		{
			get
			{
				return this.showCaption;
			}
			set
			{
				// An equal value returns early, so assigning the current value never calls
				// OnChanged.
				if (this.ShowCaption == value)
				{
					return;
				}
				// The old value is captured before the field is written, so the event arguments
				// carry both states, for example false then true.
				bool oldValue = this.ShowCaption;
				this.showCaption = value;
				base.OnChanged(new BaseOptionChangedEventArgs("ShowCaption", oldValue, this.ShowCaption));
			}
		}
		[DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,AllowEdit")]
		[DefaultValue(true), XtraSerializableProperty]
		public bool AllowEdit
		{
			get
			{
				return this.allowEdit;
			}
			set
			{
				if (this.AllowEdit == value)
				{
					return;
				}
				bool oldValue = this.AllowEdit;
				this.allowEdit = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowEdit", oldValue, this.AllowEdit));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,AllowIncrementalSearch")]
		public bool AllowIncrementalSearch
		{
			get
			{
				return this.allowIncrementalSearch;
			}
			set
			{
				if (this.AllowIncrementalSearch == value)
				{
					return;
				}
				bool oldValue = this.AllowIncrementalSearch;
				this.allowIncrementalSearch = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowIncrementalSearch", oldValue, this.AllowIncrementalSearch));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,AllowMove")]
		public bool AllowMove
		{
			get
			{
				return this.allowMove;
			}
			set
			{
				if (this.AllowMove == value)
				{
					return;
				}
				bool oldValue = this.AllowMove;
				this.allowMove = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowMove", oldValue, this.AllowMove));
			}
		}
		[XtraSerializableProperty, DefaultValue(DefaultBoolean.Default), DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,AllowGroup")]
		public DefaultBoolean AllowGroup
		{
			get
			{
				return this.allowGroup;
			}
			set
			{
				// An undefined value, such as (DefaultBoolean)42 cast from an integer, throws
				// InvalidEnumArgumentException before anything is stored. Because of this the
				// field only ever holds a defined member.
				if (!Enum.IsDefined(typeof(DefaultBoolean), value))
				{
					throw new InvalidEnumArgumentException("value", (int)value, typeof(DefaultBoolean));
				}
				if (this.AllowGroup == value)
				{
					return;
				}
				DefaultBoolean oldValue = this.AllowGroup;
				this.allowGroup = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowGroup", oldValue, this.AllowGroup));
			}
		}
		[DefaultValue(DefaultBoolean.Default), XtraSerializableProperty, DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,AllowSort")]
		public DefaultBoolean AllowSort
		{
			get
			{
				return this.allowSort;
			}
			set
			{
				if (!Enum.IsDefined(typeof(DefaultBoolean), value))
				{
					throw new InvalidEnumArgumentException("value", (int)value, typeof(DefaultBoolean));
				}
				if (this.AllowSort == value)
				{
					return;
				}
				DefaultBoolean oldValue = this.AllowSort;
				this.allowSort = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowSort", oldValue, this.AllowSort));
			}
		}
		[XtraSerializableProperty, DefaultValue(DefaultBoolean.Default), DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,AllowMerge")]
		public DefaultBoolean AllowMerge
		{
			get
			{
				return this.allowMerge;
			}
			set
			{
				if (!Enum.IsDefined(typeof(DefaultBoolean), value))
				{
					throw new InvalidEnumArgumentException("value", (int)value, typeof(DefaultBoolean));
				}
				if (this.AllowMerge == value)
				{
					return;
				}
				DefaultBoolean oldValue = this.AllowMerge;
				this.allowMerge = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowMerge", oldValue, this.AllowMerge));
			}
		}
		[XtraSerializableProperty, DefaultValue(true), DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,AllowSize")]
		public bool AllowSize
		{
			get
			{
				return this.allowSize;
			}
			set
			{
				if (this.AllowSize == value)
				{
					return;
				}
				bool oldValue = this.AllowSize;
				this.allowSize = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowSize", oldValue, this.AllowSize));
			}
		}
		[DefaultValue(true), XtraSerializableProperty, DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,AllowFocus")]
		public bool AllowFocus
		{
			get
			{
				return this.allowFocus;
			}
			set
			{
				if (this.AllowFocus == value)
				{
					return;
				}
				bool oldValue = this.AllowFocus;
				this.allowFocus = value;
				base.OnChanged(new BaseOptionChangedEventArgs("AllowFocus", oldValue, this.AllowFocus));
			}
		}
		[DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,ReadOnly"), DefaultValue(false), XtraSerializableProperty]
		public bool ReadOnly
		{
			get
			{
				return this.readOnly;
			}
			set
			{
				if (this.ReadOnly == value)
				{
					return;
				}
				bool oldValue = this.ReadOnly;
				this.readOnly = value;
				base.OnChanged(new BaseOptionChangedEventArgs("ReadOnly", oldValue, this.ReadOnly));
			}
		}
		[DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,FixedWidth"), XtraSerializableProperty, DefaultValue(false)]
		public bool FixedWidth
		{
			get
			{
				return this.fixedWidth;
			}
			set
			{
				if (this.FixedWidth == value)
				{
					return;
				}
				bool oldValue = this.FixedWidth;
				this.fixedWidth = value;
				base.OnChanged(new BaseOptionChangedEventArgs("FixedWidth", oldValue, this.FixedWidth));
			}
		}
		[DefaultValue(true), DXDescription("DevExpress.XtraGrid.Columns.OptionsColumn,ShowInCustomizationForm"), XtraSerializableProperty]
		public bool ShowInCustomizationForm
		{
			get
			{
				return this.showInCustomizationForm;
			}
			set
			{
				if (this.ShowInCustomizationForm == value)
				{
					return;
				}
				bool oldValue = this.ShowInCustomizationForm;
				this.showInCustomizationForm = value;
				base.OnChanged(new BaseOptionChangedEventArgs("ShowInCustomizationForm", oldValue, this.ShowInCustomizationForm));
			}
		}
		/// <summary>
		/// Copies every setting from another option set. base.Assign runs first for the shared
		/// options. When the source is not an OptionsColumn the method stops after that step, and
		/// the finally block still calls EndUpdate, so BeginUpdate and EndUpdate stay paired on
		/// every path, including an exception.
		/// </summary>
		public override void Assign(BaseOptions options)
		{
			base.BeginUpdate();
			try
			{
				base.Assign(options);
				OptionsColumn optionsColumn = options as OptionsColumn;
				if (optionsColumn == null)
				{
					return;
				}
				// Fields are written directly, which bypasses the per-property equality checks,
				// enum validation and OnChanged calls. The source values already went through
				// those checks in the source's own setters.
				this.showCaption = optionsColumn.ShowCaption;
				this.allowMerge = optionsColumn.allowMerge;
				this.allowEdit = optionsColumn.AllowEdit;
				this.allowIncrementalSearch = optionsColumn.AllowIncrementalSearch;
				this.allowMove = optionsColumn.AllowMove;
				this.allowGroup = optionsColumn.AllowGroup;
				this.allowSize = optionsColumn.AllowSize;
				this.allowSort = optionsColumn.AllowSort;
				this.readOnly = optionsColumn.ReadOnly;
				this.allowFocus = optionsColumn.AllowFocus;
				this.fixedWidth = optionsColumn.FixedWidth;
				this.showInCustomizationForm = optionsColumn.ShowInCustomizationForm;
			}
			finally
			{
				base.EndUpdate();
			}
		}
		/// <summary>
		/// Builds the ColumnOptions flag set from the current settings. AllowEdit is inverted into
		/// NonEditable. AllowGroup and AllowSort add their flags unless they are explicitly False.
		/// ShowCaption, AllowIncrementalSearch and AllowMerge have no flag and are not represented.
		/// Example: the defaults give CanMoved, CanGrouped, CanSorted, CanResized, CanFocused and
		/// ShowInCustomizationForm, but not NonEditable, ReadOnly or FixedWidth.
		/// </summary>
		internal ColumnOptions ConvertToOptions()
		{
			ColumnOptions columnOptions = ColumnOptions.None;
			if (!this.AllowEdit)
			{
				columnOptions |= ColumnOptions.NonEditable;
			}
			if (this.AllowMove)
			{
				columnOptions |= ColumnOptions.CanMoved;
			}
			if (this.AllowGroup != DefaultBoolean.False)
			{
				columnOptions |= ColumnOptions.CanGrouped;
			}
			if (this.AllowSort != DefaultBoolean.False)
			{
				columnOptions |= ColumnOptions.CanSorted;
			}
			if (this.AllowSize)
			{
				columnOptions |= ColumnOptions.CanResized;
			}
			if (this.ReadOnly)
			{
				columnOptions |= ColumnOptions.ReadOnly;
			}
			if (this.AllowFocus)
			{
				columnOptions |= ColumnOptions.CanFocused;
			}
			if (this.FixedWidth)
			{
				columnOptions |= ColumnOptions.FixedWidth;
			}
			if (this.ShowInCustomizationForm)
			{
				columnOptions |= ColumnOptions.ShowInCustomizationForm;
			}
			return columnOptions;
		}
		/// <summary>
		/// Reverses ConvertToOptions. Values are applied through the property setters, so each real
		/// change still goes through OnChanged, and all of them run inside one
		/// BeginUpdate/EndUpdate bracket. ShowCaption, AllowIncrementalSearch and AllowMerge keep
		/// their current values.
		/// </summary>
		internal void FromOptions(ColumnOptions options)
		{
			base.BeginUpdate();
			try
			{
				this.AllowEdit = ((options & ColumnOptions.NonEditable) == ColumnOptions.None);
				this.AllowMove = ((options & ColumnOptions.CanMoved) != ColumnOptions.None);
				// A set flag maps back to Default, not True, so a round trip turns an explicit
				// True into Default. A cleared flag gives False: a mask without CanGrouped yields
				// AllowGroup = False.
				this.AllowGroup = (((options & ColumnOptions.CanGrouped) != ColumnOptions.None) ? DefaultBoolean.Default : DefaultBoolean.False);
				this.AllowSize = ((options & ColumnOptions.CanResized) != ColumnOptions.None);
				this.AllowSort = (((options & ColumnOptions.CanSorted) != ColumnOptions.None) ? DefaultBoolean.Default : DefaultBoolean.False);
				this.AllowFocus = ((options & ColumnOptions.CanFocused) != ColumnOptions.None);
				this.ReadOnly = ((options & ColumnOptions.ReadOnly) != ColumnOptions.None);
				this.FixedWidth = ((options & ColumnOptions.FixedWidth) != ColumnOptions.None);
				this.ShowInCustomizationForm = ((options & ColumnOptions.ShowInCustomizationForm) != ColumnOptions.None);
			}
			finally
			{
				base.EndUpdate();
			}
		}
	}
}
