using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace PelnoBex.BaseServices.ConnectionItem
{
	/// <summary>
	/// The dialog that adds a connection, or edits the one of the given name, showing a field for
	/// each column of the connection table (a check box for a flag) under the column's name. OK
	/// saves it through ConnectionItemHelper.SaveToDataSet into the stored connections.
	/// </summary>
	public class ConnectionItemEdit : Form
	{
		private readonly DataSet ds;
		private readonly Panel fields = new Panel();

		public ConnectionItemEdit() : this(null)
		{
		}

		public ConnectionItemEdit(string connectionName)
		{
			ds = ConnectionItemHelper.GetConnectionsDataSet();
			DataTable table = ds.Tables.Count == 0 ? ConnectionItemHelper.NewConnectionTable() : ds.Tables[0];
			DataRow row = connectionName == null ? null : ConnectionItemHelper.FindRow(table, connectionName);

			Text = "Connection";
			ClientSize = new Size(520, 420);
			StartPosition = FormStartPosition.CenterParent;
			fields.Dock = DockStyle.Fill;
			fields.AutoScroll = true;
			int top = 8;
			foreach (DataColumn column in table.Columns)
			{
				if (column.DataType == typeof(int))
				{
					// The number of connection strings is counted when the row is saved.
					continue;
				}
				Control field = column.DataType == typeof(bool) ? (Control)new CheckBox() : new TextBox();
				field.Name = column.ColumnName;
				field.SetBounds(190, top, 300, 20);
				if (row != null && !row.IsNull(column))
				{
					if (field is CheckBox)
					{
						((CheckBox)field).Checked = (bool)row[column];
					}
					else
					{
						field.Text = row[column].ToString();
					}
				}
				Label label = new Label();
				label.Text = column.ColumnName;
				label.SetBounds(8, top + 3, 180, 20);
				fields.Controls.Add(label);
				fields.Controls.Add(field);
				top += 26;
			}
			// The name identifies the row, so an edit keeps it.
			((TextBox)fields.Controls[table.Columns[0].ColumnName]).ReadOnly = row != null;

			Button ok = new Button();
			ok.Text = "OK";
			ok.Click += new EventHandler(OK_Click);
			Button cancel = new Button();
			cancel.Text = "Cancel";
			cancel.DialogResult = DialogResult.Cancel;
			FlowLayoutPanel buttons = new FlowLayoutPanel();
			buttons.Dock = DockStyle.Bottom;
			buttons.FlowDirection = FlowDirection.RightToLeft;
			buttons.Height = 34;
			buttons.Controls.AddRange(new Control[] { cancel, ok });
			Controls.Add(fields);
			Controls.Add(buttons);
			AcceptButton = ok;
			CancelButton = cancel;
		}

		private void OK_Click(object sender, EventArgs e)
		{
			ConnectionItemHelper.SaveToDataSet(Field("ConnectionName"), Field("ConnectionNameDefault"), Field("ConnectionType"), Flag("IsFirstConnection"),
				Flag("InferSchema"), Flag("SupportsStoredProcedures"), Flag("SupportsSequences"), Flag("SupportsAutonumber"), Flag("SupportsBooleanFields"),
				Flag("SupportsMultipleConnections"), Flag("SupportsAutoCommandBuilder"), ds, Field("DelimiterStartChar"), Field("DelimiterEndChar"),
				Field("DatabaseName"), Field("ConnectionString1"), Field("ConnectionString2"), Field("ConnectionString3"), Field("ConnectionString4"),
				Field("ConnectionString5"), Field("StoredProcedureStartChar"), Field("BooleanTrueValue"), Field("DatabaseType"), Field("BooleanFalseValue"));
			DialogResult = DialogResult.OK;
		}

		private string Field(string name)
		{
			return fields.Controls[name].Text;
		}

		private bool Flag(string name)
		{
			return ((CheckBox)fields.Controls[name]).Checked;
		}
	}
}
