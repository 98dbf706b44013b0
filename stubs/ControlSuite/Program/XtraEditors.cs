// Stand-in for the control suite's editor types that part 001 uses: XtraForm, CalcEdit, editor buttons, masks and repository items.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
	/// <summary>A plain form: the base of the main window.</summary>
	public class XtraForm : Form
	{
	}

	/// <summary>A text box that holds a decimal value and shows it formatted by Properties.Mask.EditMask.</summary>
	public class CalcEdit : TextBox
	{
		readonly RepositoryItemCalcEdit properties;
		decimal value;
		bool updating;

		public CalcEdit()
		{
			properties = new RepositoryItemCalcEdit();
			properties.PropertiesChanged += OnPropertiesChanged;
			ShowValue();
		}

		/// <summary>The editor settings (buttons, mask).</summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public RepositoryItemCalcEdit Properties
		{
			get { return properties; }
		}

		/// <summary>The value; setting it shows it in Text.</summary>
		public decimal Value
		{
			get { return value; }
			set
			{
				this.value = value;
				ShowValue();
			}
		}

		/// <summary>The value as an object; null or DBNull count as zero.</summary>
		public object EditValue
		{
			get { return value; }
			set
			{
				if (value == null || value is DBNull)
				{
					Value = 0m;
				}
				else
				{
					Value = Convert.ToDecimal(value, CultureInfo.CurrentCulture);
				}
			}
		}

		void OnPropertiesChanged(object sender, EventArgs e)
		{
			ShowValue();
		}

		/// <summary>The value as text, formatted by the mask when it has one.</summary>
		string FormatValue()
		{
			string mask = properties.Mask.EditMask;
			if (!string.IsNullOrEmpty(mask))
			{
				try
				{
					return value.ToString(mask, CultureInfo.CurrentCulture);
				}
				catch (FormatException)
				{
				}
			}
			return value.ToString(CultureInfo.CurrentCulture);
		}

		void ShowValue()
		{
			updating = true;
			try
			{
				Text = FormatValue();
			}
			finally
			{
				updating = false;
			}
		}

		/// <summary>True when the mask allows no fraction digits (f0, n0, d...).</summary>
		bool IntegerMask()
		{
			string mask = properties.Mask.EditMask ?? "";
			if (mask.Length == 0)
			{
				return false;
			}
			char kind = char.ToLowerInvariant(mask[0]);
			if (kind == 'd')
			{
				return true;
			}
			return (kind == 'f' || kind == 'n') && mask.Substring(1) == "0";
		}

		protected override void OnTextChanged(EventArgs e)
		{
			if (!updating)
			{
				decimal typed;
				if (decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, out typed))
				{
					value = typed;
				}
			}
			base.OnTextChanged(e);
		}

		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			char c = e.KeyChar;
			string separator = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;
			bool allowed = char.IsControl(c) || char.IsDigit(c) || c == '-' || c == '+'
				|| (!IntegerMask() && separator.IndexOf(c) >= 0);
			if (!allowed)
			{
				e.Handled = true;
			}
			base.OnKeyPress(e);
		}

		protected override void OnLeave(EventArgs e)
		{
			decimal typed;
			if (decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, out typed))
			{
				Value = typed;
			}
			base.OnLeave(e);
		}
	}
}

namespace DevExpress.XtraEditors.Controls
{
	/// <summary>The predefined looks of an editor button.</summary>
	public enum ButtonPredefines
	{
		Combo,
		Left,
		Right
	}

	/// <summary>Border styles of editor buttons.</summary>
	public enum BorderStyles
	{
		Default,
		Office2003
	}

	/// <summary>A button an editor shows beside its text.</summary>
	public class EditorButton
	{
		public EditorButton(ButtonPredefines kind)
		{
			Kind = kind;
		}

		public ButtonPredefines Kind { get; set; }
	}

	/// <summary>The buttons of an editor.</summary>
	public class EditorButtonCollection : Collection<EditorButton>
	{
		public void AddRange(EditorButton[] buttons)
		{
			foreach (EditorButton button in buttons)
			{
				Add(button);
			}
		}
	}
}

namespace DevExpress.XtraEditors.Mask
{
	/// <summary>The edit mask of a text editor: here a .NET numeric format string.</summary>
	public class MaskProperties
	{
		string editMask = "";

		public string EditMask
		{
			get { return editMask; }
			set
			{
				editMask = value ?? "";
				Changed?.Invoke(this, EventArgs.Empty);
			}
		}

		internal event EventHandler Changed;
	}
}

namespace DevExpress.XtraEditors.Repository
{
	/// <summary>Settings of a text editor.</summary>
	public class RepositoryItemTextEdit : RepositoryItem, ISupportInitialize
	{
		readonly MaskProperties mask = new MaskProperties();
		int initCount;

		public RepositoryItemTextEdit()
		{
			mask.Changed += (sender, e) => OnPropertiesChanged();
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public MaskProperties Mask
		{
			get { return mask; }
		}

		/// <summary>Raised when a setting that changes the shown text changes (outside BeginInit/EndInit).</summary>
		internal event EventHandler PropertiesChanged;

		internal void OnPropertiesChanged()
		{
			if (initCount == 0)
			{
				PropertiesChanged?.Invoke(this, EventArgs.Empty);
			}
		}

		void ISupportInitialize.BeginInit()
		{
			initCount++;
		}

		void ISupportInitialize.EndInit()
		{
			if (initCount > 0)
			{
				initCount--;
			}
			OnPropertiesChanged();
		}
	}

	/// <summary>Settings of a text editor with buttons.</summary>
	public class RepositoryItemButtonEdit : RepositoryItemTextEdit
	{
		readonly EditorButtonCollection buttons = new EditorButtonCollection();

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public EditorButtonCollection Buttons
		{
			get { return buttons; }
		}

		public BorderStyles ButtonsStyle { get; set; } = BorderStyles.Default;
	}

	/// <summary>Settings of a CalcEdit.</summary>
	public class RepositoryItemCalcEdit : RepositoryItemButtonEdit
	{
	}
}
