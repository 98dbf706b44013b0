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
	/// Compares a property with a value. The text form is "[Field] = value" or "[Field] Like 'pattern'",
	/// where strings are quoted with doubled inner quotes, dates are written #yyyy-MM-dd HH:mm:ss#
	/// and numbers in the invariant culture; % in a Like pattern matches any tail.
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
			StringBuilder text = new StringBuilder();
			text.Append('[').Append(PropertyName).Append(']');
			text.Append(OperatorType == BinaryOperatorType.Like ? " Like " : " = ");
			text.Append(FormatValue(Value));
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
