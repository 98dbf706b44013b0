// Stand-in for DevExpress.Data, Data.Filtering and Accessibility as the grid library uses them: sort order, data controller markers, filter criteria.
using System;
using System.Globalization;
using System.Text;

namespace DevExpress.Data
{
	/// <summary>Sort direction of a column.</summary>
	public enum ColumnSortOrder { None, Ascending, Descending }

	/// <summary>Marks a view that serves master-detail relations of its data.</summary>
	public interface IDataControllerRelationSupport
	{
	}

	/// <summary>Marks a view that validates the rows of its data.</summary>
	public interface IDataControllerValidationSupport
	{
	}
}

namespace DevExpress.Accessibility
{
	/// <summary>Marks a grid view that accessibility clients can read.</summary>
	public interface IAccessibleGrid
	{
	}
}

namespace DevExpress.Data.Filtering
{
	/// <summary>A filter criterion; ToString gives its text.</summary>
	public abstract class CriteriaOperator
	{
	}

	public enum BinaryOperatorType { Equal, Like }

	/// <summary>
	/// Compares a property with a value. The text form is a DataView RowFilter expression:
	/// "[Field] = value" or "Convert([Field], 'System.String') LIKE 'pattern'" (so a number or date
	/// field matches by its text too), where strings are quoted with doubled inner quotes, dates are
	/// written #yyyy-MM-dd HH:mm:ss# and numbers in the invariant culture. A % at either end of a Like
	/// pattern matches any text; any other %, *, [ or ] is matched as itself.
	/// </summary>
	public class BinaryOperator : CriteriaOperator
	{
		public BinaryOperator(string propertyName, object value, BinaryOperatorType type)
		{
			PropertyName = propertyName;
			Value = value;
			OperatorType = type;
		}

		public string PropertyName { get; private set; }
		public object Value { get; private set; }
		public BinaryOperatorType OperatorType { get; private set; }

		public override string ToString()
		{
			if (OperatorType == BinaryOperatorType.Like)
			{
				return "Convert([" + PropertyName + "], 'System.String') LIKE " + FormatValue(EscapeLike(Convert.ToString(Value, CultureInfo.InvariantCulture)));
			}
			return "[" + PropertyName + "] = " + FormatValue(Value);
		}

		static string EscapeLike(string pattern)
		{
			StringBuilder text = new StringBuilder();
			for (int i = 0; i < pattern.Length; i++)
			{
				char c = pattern[i];
				bool wildcard = c == '%' && (i == 0 || i == pattern.Length - 1);
				text.Append(!wildcard && "%*[]".IndexOf(c) >= 0 ? "[" + c + "]" : c.ToString());
			}
			return text.ToString();
		}

		static string FormatValue(object value)
		{
			if (value == null || value is DBNull)
			{
				return "null";
			}
			if (value is DateTime)
			{
				return "#" + ((DateTime)value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) + "#";
			}
			if (value is bool)
			{
				return (bool)value ? "True" : "False";
			}
			if (value is string || value is char || value is Guid)
			{
				return "'" + value.ToString().Replace("'", "''") + "'";
			}
			IFormattable formattable = value as IFormattable;
			return formattable != null ? formattable.ToString(null, CultureInfo.InvariantCulture) : "'" + value.ToString().Replace("'", "''") + "'";
		}
	}
}
