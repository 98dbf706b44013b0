// Stand-in for DevExpress.Utils.Controls: the option base class with change notices and batching, and the location helper.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.Utils.Serializing;

namespace DevExpress.Utils.Controls
{
	/// <summary>One option change: its name with the old and new value. A batch notice has an empty name and no values.</summary>
	public class BaseOptionChangedEventArgs : EventArgs
	{
		public BaseOptionChangedEventArgs() : this(string.Empty, null, null)
		{
		}

		public BaseOptionChangedEventArgs(string name, object oldValue, object newValue)
		{
			Name = name;
			OldValue = oldValue;
			NewValue = newValue;
		}

		public string Name { get; private set; }
		public object OldValue { get; private set; }
		public object NewValue { get; private set; }
	}

	public delegate void BaseOptionChangedEventHandler(object sender, BaseOptionChangedEventArgs e);

	/// <summary>
	/// Base of every option set. A change reaches the Changed listeners at once, unless a batch is
	/// open (BeginUpdate): then single changes are held back and the outermost EndUpdate sends one
	/// notice for the whole batch.
	/// </summary>
	public class BaseOptions
	{
		int lockUpdate;

		public event BaseOptionChangedEventHandler Changed;

		/// <summary>True while a batch is open.</summary>
		public bool IsLockUpdate
		{
			get { return lockUpdate > 0; }
		}

		/// <summary>BaseOptions holds no option of its own, so nothing is copied here; subclasses copy theirs.</summary>
		public virtual void Assign(BaseOptions options)
		{
		}

		public void BeginUpdate()
		{
			lockUpdate++;
		}

		public void EndUpdate()
		{
			if (lockUpdate == 0)
			{
				return;
			}
			if (--lockUpdate == 0)
			{
				RaiseChanged(new BaseOptionChangedEventArgs());
			}
		}

		protected virtual void OnChanged(BaseOptionChangedEventArgs e)
		{
			if (IsLockUpdate)
			{
				return;
			}
			RaiseChanged(e);
		}

		void RaiseChanged(BaseOptionChangedEventArgs e)
		{
			BaseOptionChangedEventHandler handler = Changed;
			if (handler != null)
			{
				handler(this, e);
			}
		}

		/// <summary>True when some serializable option differs from its DefaultValue attribute.</summary>
		public virtual bool ShouldSerializeCore(object owner)
		{
			foreach (PropertyInfo property in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
			{
				if (!property.IsDefined(typeof(XtraSerializablePropertyAttribute), true) || property.GetIndexParameters().Length > 0)
				{
					continue;
				}
				DefaultValueAttribute defaultValue = (DefaultValueAttribute)Attribute.GetCustomAttribute(property, typeof(DefaultValueAttribute), true);
				if (defaultValue != null && !Equals(property.GetValue(this, null), defaultValue.Value))
				{
					return true;
				}
			}
			return false;
		}
	}

	/// <summary>Helpers for placing windows.</summary>
	public static class ControlUtils
	{
		/// <summary>
		/// Moves a window of at least minSize so that it lies inside the working area of the screen
		/// holding location; defaultLocation is taken when location is on no screen at all.
		/// </summary>
		public static Point CalcLocation(Point location, Point defaultLocation, Size minSize)
		{
			Rectangle work;
			try
			{
				work = Screen.GetWorkingArea(location);
			}
			catch (Exception)
			{
				return location;
			}
			if (work.IsEmpty)
			{
				return location;
			}
			if (!work.Contains(location))
			{
				location = defaultLocation;
			}
			location.X = Math.Max(work.Left, Math.Min(location.X, work.Right - minSize.Width));
			location.Y = Math.Max(work.Top, Math.Min(location.Y, work.Bottom - minSize.Height));
			return location;
		}
	}
}
