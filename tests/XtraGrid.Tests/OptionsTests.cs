/*
 * Checks the option groups of a GridView and its columns: change notices, batching with
 * BeginUpdate and EndUpdate, Assign, serialization defaults, the legacy flag properties, and
 * conversion to and from ColumnOptions. Held maps a name to a getter for each of nine groups, and
 * HeldNames feeds those names to the theories so each theory runs once per group. Reflection picks
 * the properties that carry both a serializable marker and a default value; ChangeAll moves each
 * of them off its default, so the Assign and serialization tests need no per-group knowledge.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Reflection;
using DevExpress.Utils;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using Xunit;

namespace XtraGrid.Tests
{
	/// <summary>The option objects as a GridView (and its columns) holds them.</summary>
	public class OptionsTests
	{
		/// <summary>
		/// The Column and Filter getters add a fresh column to the view on each call, so every
		/// lookup returns the options of a new column.
		/// </summary>
		static readonly Dictionary<string, Func<GridView, BaseOptions>> Held = new Dictionary<string, Func<GridView, BaseOptions>>
		{
			{ "Behavior", v => v.OptionsBehavior }, { "Selection", v => v.OptionsSelection }, { "View", v => v.OptionsView },
			{ "Detail", v => v.OptionsDetail }, { "Customization", v => v.OptionsCustomization }, { "Menu", v => v.OptionsMenu },
			{ "Print", v => v.OptionsPrint }, { "Column", v => NewColumn(v).OptionsColumn }, { "Filter", v => NewColumn(v).OptionsFilter },
		};

		public static IEnumerable<object[]> HeldNames => Held.Keys.Select(k => new object[] { k });

		static GridColumn NewColumn(GridView view)
		{
			GridColumn column = new GridColumn();
			view.Columns.Add(column);
			return column;
		}

		/// <summary>
		/// Collects every Changed notice from the options, in order; the list is live, so asserts
		/// see notices raised after this call.
		/// </summary>
		static List<BaseOptionChangedEventArgs> Listen(BaseOptions options)
		{
			List<BaseOptionChangedEventArgs> notices = new List<BaseOptionChangedEventArgs>();
			options.Changed += (s, e) => notices.Add(e);
			return notices;
		}

		/// <summary>
		/// Only properties with both attributes count, since ChangeAll needs a declared default to
		/// move away from.
		/// </summary>
		static IEnumerable<PropertyInfo> Serializable(BaseOptions options) =>
			options.GetType().GetProperties().Where(p => p.IsDefined(typeof(XtraSerializablePropertyAttribute), true) && p.IsDefined(typeof(DefaultValueAttribute), true));

		/// <summary>Sets every serializable option away from its default.</summary>
		static void ChangeAll(BaseOptions options)
		{
			foreach (PropertyInfo p in Serializable(options))
			{
				object d = p.GetCustomAttribute<DefaultValueAttribute>(true).Value;
				// A bool default is negated, a DefaultBoolean becomes True, and any other property
				// is treated as an enum and takes its first declared value that differs from the
				// default.
				object value = d is bool ? !(bool)d : d is DefaultBoolean ? DefaultBoolean.True : Enum.GetValues(p.PropertyType).Cast<object>().First(x => !x.Equals(d));
				p.SetValue(options, value, null);
			}
		}

		[Fact]
		public void Setter_ChangedValue_NotifiesNameOldAndNew()
		{
			GridView view = new GridView();
			var notices = Listen(view.OptionsView);
			// ShowGroupPanel starts true, so setting it false produces one notice carrying the
			// name, the old value and the new value.
			view.OptionsView.ShowGroupPanel = false;
			var e = Assert.Single(notices);
			Assert.Equal(("ShowGroupPanel", (object)true, (object)false), (e.Name, e.OldValue, e.NewValue));
		}

		[Fact]
		public void Setter_UnchangedValue_NotifiesNothing()
		{
			GridView view = new GridView();
			var notices = Listen(view.OptionsBehavior);
			// Both values already equal what is held; the second setter belongs to another group,
			// which this listener does not hear.
			view.OptionsBehavior.Editable = true;
			view.OptionsView.ShowFilterPanel = true;
			Assert.Empty(notices);
		}

		[Fact]
		public void Update_Nested_DeliversOneNoticeAtOutermostEnd()
		{
			GridView view = new GridView();
			var notices = Listen(view.OptionsMenu);
			// Updates nest: notices are held until each BeginUpdate has a matching EndUpdate, and
			// then one notice covers both changes.
			view.OptionsMenu.BeginUpdate();
			view.OptionsMenu.BeginUpdate();
			view.OptionsMenu.EnableColumnMenu = false;
			view.OptionsMenu.EnableFooterMenu = false;
			view.OptionsMenu.EndUpdate();
			Assert.Empty(notices);
			view.OptionsMenu.EndUpdate();
			Assert.Single(notices);
		}

		[Fact]
		public void Assign_WholeCopy_NotifiesOnce()
		{
			GridView target = new GridView(), source = new GridView();
			ChangeAll(source.OptionsSelection);
			var notices = Listen(target.OptionsSelection);
			// Assign copies many changed values yet raises a single notice.
			target.OptionsSelection.Assign(source.OptionsSelection);
			Assert.Single(notices);
		}

		[Theory, MemberData(nameof(HeldNames))]
		public void Assign_CopiesEveryOption(string name)
		{
			// Target and source come from separate views, so the copy crosses owners.
			BaseOptions target = Held[name](new GridView()), source = Held[name](new GridView());
			ChangeAll(source);
			target.Assign(source);
			// Equals here is the static object.Equals, so boxed values compare by value.
			foreach (PropertyInfo p in Serializable(source))
				Assert.True(Equals(p.GetValue(source, null), p.GetValue(target, null)), p.Name);
		}

		[Theory, MemberData(nameof(HeldNames))]
		public void ShouldSerialize_FalseAtDefaults_TrueAfterChange(string name)
		{
			GridView view = new GridView();
			BaseOptions options = Held[name](view);
			// A fresh group has nothing off its default and reports nothing to serialize; flipping
			// its first serializable bool makes it report true.
			Assert.False(options.ShouldSerializeCore(view));
			PropertyInfo first = Serializable(options).First(p => p.PropertyType == typeof(bool));
			first.SetValue(options, !(bool)first.GetValue(options, null), null);
			Assert.True(options.ShouldSerializeCore(view));
		}

		[Fact]
		public void LegacyBehaviorFlags_WhileLoading_SetTheOptionGroups()
		{
			GridView view = new GridView();
			// The legacy flag properties take effect between BeginInit and EndInit. Each group a
			// flag maps to is then set from the flags, and the asserts expect options whose flag
			// is absent to end false.
			view.BeginInit();
			view.BehaviorOptions = BehaviorOptionsFlags.Editable | BehaviorOptionsFlags.MultiSelect | BehaviorOptionsFlags.RowAutoHeight
				| BehaviorOptionsFlags.AllowSort | BehaviorOptionsFlags.EnableMasterViewMode;
			view.EndInit();
			Assert.True(view.OptionsBehavior.Editable && view.OptionsSelection.MultiSelect && view.OptionsView.RowAutoHeight
				&& view.OptionsCustomization.AllowSort && view.OptionsDetail.EnableMasterViewMode);
			Assert.False(view.OptionsBehavior.AutoSelectAllInEditor || view.OptionsBehavior.SmartVertScrollBar
				|| view.OptionsCustomization.AllowFilter || view.OptionsDetail.AllowZoomDetail);
		}

		[Fact]
		public void LegacyViewPrintMenuFlags_WhileLoading_SetTheirOptions()
		{
			GridView view = new GridView();
			view.BeginInit();
			// ShowNewItemRow maps to the Bottom position of an enum, not to a bool.
			view.ViewOptions = ViewOptionsFlags.ShowColumns | ViewOptionsFlags.ShowNewItemRow;
			view.PrintOptions = PrintOptionsFlags.PrintHeader;
			view.MenuOptions = MenuOptionsFlags.EnableFooterMenu;
			view.EndInit();
			Assert.True(view.OptionsView.ShowColumnHeaders && view.OptionsPrint.PrintHeader && view.OptionsMenu.EnableFooterMenu);
			Assert.Equal(NewItemRowPosition.Bottom, view.OptionsView.NewItemRowPosition);
			Assert.False(view.OptionsView.ShowFilterPanel || view.OptionsView.ShowGroupPanel || view.OptionsView.ColumnAutoWidth
				|| view.OptionsPrint.PrintFooter || view.OptionsMenu.EnableColumnMenu);
		}

		[Fact]
		public void LegacyFlags_OutsideLoading_ChangeNothing()
		{
			GridView view = new GridView();
			// Outside loading, even None flags leave every group at its defaults, as the
			// ShouldSerializeCore checks confirm.
			view.BehaviorOptions = BehaviorOptionsFlags.None;
			view.ViewOptions = ViewOptionsFlags.None;
			view.PrintOptions = PrintOptionsFlags.None;
			view.MenuOptions = MenuOptionsFlags.None;
			// Held.Values includes the column getters, which add fresh columns to this view while
			// checking.
			Assert.All(Held.Values, get => Assert.False(get(view).ShouldSerializeCore(view)));
		}

		[Fact]
		public void ColumnOptions_ToFlags()
		{
			OptionsColumn options = new GridColumn().OptionsColumn;
			// Defaults map to these flags; NonEditable appears only once editing is turned off.
			Assert.Equal(ColumnOptions.CanMoved | ColumnOptions.CanGrouped | ColumnOptions.CanSorted | ColumnOptions.CanResized
				| ColumnOptions.CanFocused | ColumnOptions.ShowInCustomizationForm, options.ConvertToOptions());
			options.AllowEdit = false;
			options.AllowGroup = DefaultBoolean.False;
			options.AllowSort = DefaultBoolean.True;
			options.ReadOnly = true;
			options.AllowFocus = false;
			// AllowSort True yields the same CanSorted as its default, AllowGroup False drops
			// CanGrouped, and AllowFocus off drops CanFocused.
			Assert.Equal(ColumnOptions.NonEditable | ColumnOptions.CanMoved | ColumnOptions.CanSorted | ColumnOptions.CanResized
				| ColumnOptions.ReadOnly | ColumnOptions.ShowInCustomizationForm, options.ConvertToOptions());
		}

		[Fact]
		public void ColumnOptions_FromFlags_RoundTripsInOneNotice_TrueComesBackDefault()
		{
			OptionsColumn source = new GridColumn().OptionsColumn, target = new GridColumn().OptionsColumn;
			source.AllowSort = DefaultBoolean.True;
			source.AllowGroup = DefaultBoolean.False;
			source.FixedWidth = source.ReadOnly = true;
			source.AllowMove = false;
			var notices = Listen(target);
			// FromOptions applies all flags under a single notice.
			target.FromOptions(source.ConvertToOptions());
			Assert.Single(notices);
			Assert.Equal(source.ConvertToOptions(), target.ConvertToOptions());
			// The flags cannot tell DefaultBoolean True from Default, so AllowSort comes back as
			// Default, while False survives.
			Assert.Equal((DefaultBoolean.Default, DefaultBoolean.False), (target.AllowSort, target.AllowGroup));
		}

		[Fact]
		public void FilterOptions_Flags_CarryAllowFilterOnly()
		{
			OptionsColumnFilter options = new GridColumn().OptionsFilter;
			// The filter group's flags carry only CanFiltered.
			Assert.Equal(ColumnOptions.CanFiltered, options.ConvertToOptions());
			var notices = Listen(options);
			// Flags other than CanFiltered are ignored, so CanMoved alone turns AllowFilter off
			// with one notice.
			options.FromOptions(ColumnOptions.CanMoved);
			Assert.Equal("AllowFilter", Assert.Single(notices).Name);
			Assert.Equal(ColumnOptions.None, options.ConvertToOptions());
		}
	}
}
