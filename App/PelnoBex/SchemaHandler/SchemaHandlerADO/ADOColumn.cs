using PelnoBex.BaseServices.Generator;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// A column of a table or view. Its data type is the lower-case SQL type name (bit, image and
	/// datetime for the database's flag, binary and date-time types); the default control and
	/// display length of its field on a generated page follow from the type.
	/// </summary>
	public class ADOColumn : ADOCustomParams
	{
		public string ColumnName;
		public string DataType;
		public bool AllowDBNull;
		public bool IsNumeric;
		public bool IsDecimal;
		public bool IsAutoIncrement;
		public bool IsPrimaryKeyColumn;
		public bool Updatable;

		/// <summary>
		/// The most characters the column holds; 0 when its type sets no such limit.
		/// </summary>
		public int MaxLength;

		public string PascalCaseName
		{
			get { return BaseGenerator.PascalCaseName(ColumnName); }
		}

		/// <summary>
		/// The name inside a Visual Basic string literal.
		/// </summary>
		public string ColumnNameEscapedVB
		{
			get { return ColumnName.Replace("\"", "\"\""); }
		}

		/// <summary>
		/// The name inside a C# string literal.
		/// </summary>
		public string ColumnNameEscapedCS
		{
			get { return ColumnName.Replace("\\", "\\\\").Replace("\"", "\\\""); }
		}

		/// <summary>
		/// label for a number the database assigns, checkbox for a flag, DatePicker for a date,
		/// none for an image, textarea for text longer than a line (over 255 characters or no
		/// limit), text otherwise.
		/// </summary>
		public string DefaultControlType
		{
			get
			{
				if (IsAutoIncrement)
				{
					return "label";
				}
				switch (DataType)
				{
					case "bit":
						return "checkbox";
					case "datetime":
					case "smalldatetime":
						return "DatePicker";
					case "image":
						return "none";
					case "text":
						return "textarea";
				}
				return MaxLength > 255 ? "textarea" : "text";
			}
		}

		/// <summary>
		/// The width of the column's field: its length when it has one, else 10 characters.
		/// </summary>
		public int DefaultDisplayLength
		{
			get { return MaxLength > 0 ? MaxLength : 10; }
		}
	}
}
