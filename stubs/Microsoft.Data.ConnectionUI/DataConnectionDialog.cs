// Stand-in for Microsoft.Data.ConnectionUI (the Visual Studio "Connection properties" dialog; not served):
// the data sources and providers the project names, and a plain dialog where the connection string is typed.
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.Data.ConnectionUI
{
    public class DataProvider
    {
        public DataProvider(string name, string displayName) { Name = name; DisplayName = displayName; }
        public string Name { get; private set; }
        public string DisplayName { get; private set; }
        public static readonly DataProvider SqlDataProvider = new DataProvider("System.Data.SqlClient", ".NET Framework Data Provider for SQL Server");
        public static readonly DataProvider OleDBDataProvider = new DataProvider("System.Data.OleDb", ".NET Framework Data Provider for OLE DB");
        public static readonly DataProvider OdbcDataProvider = new DataProvider("System.Data.Odbc", ".NET Framework Data Provider for ODBC");
        public override string ToString() { return DisplayName; }
    }

    public class DataSource
    {
        public DataSource(string name, string displayName, params DataProvider[] providers) { Name = name; DisplayName = displayName; Providers = new List<DataProvider>(providers); }
        public string Name { get; private set; }
        public string DisplayName { get; private set; }
        public List<DataProvider> Providers { get; private set; }
        public DataProvider DefaultProvider { get { return Providers.Count > 0 ? Providers[0] : null; } }
        public static readonly DataSource SqlDataSource = new DataSource("MicrosoftSqlServer", "Microsoft SQL Server", DataProvider.SqlDataProvider, DataProvider.OleDBDataProvider, DataProvider.OdbcDataProvider);
        public static readonly DataSource OdbcDataSource = new DataSource("OdbcDsn", "Microsoft ODBC Data Source", DataProvider.OdbcDataProvider);
        public override string ToString() { return DisplayName; }
    }

    /// <summary>A dialog that shows the chosen source and provider and takes the connection string as text.</summary>
    public class DataConnectionDialog : Form
    {
        private readonly Label lblSource = new Label { Dock = DockStyle.Top, Height = 40 };
        private readonly TextBox txtConnection = new TextBox { Dock = DockStyle.Fill, Multiline = true };

        public DataConnectionDialog()
        {
            Text = "Connection properties";
            Size = new Size(480, 220);
            StartPosition = FormStartPosition.CenterParent;
            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, FlowDirection = FlowDirection.RightToLeft, Height = 36 };
            var ok = new Button { Text = "OK", DialogResult = DialogResult.OK };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel };
            buttons.Controls.Add(cancel);
            buttons.Controls.Add(ok);
            AcceptButton = ok;
            CancelButton = cancel;
            Controls.Add(txtConnection);
            Controls.Add(lblSource);
            Controls.Add(buttons);
            DataSources = new List<DataSource>();
        }

        /// <summary>
        /// Nothing in this stub reads DataSources, and the dialog gives no way to change
        /// SelectedDataSource or SelectedDataProvider, which the library's dialog lets the user
        /// pick.
        /// </summary>
        public List<DataSource> DataSources { get; private set; }
        public DataSource SelectedDataSource { get; set; }
        public DataProvider SelectedDataProvider { get; set; }
        /// <summary>
        /// The text is taken as typed, with no parsing or check, where the library's dialog builds
        /// the string from the provider's connection properties.
        /// </summary>
        public string ConnectionString { get { return txtConnection.Text; } set { txtConnection.Text = value; } }

        public static DialogResult Show(DataConnectionDialog dialog) { return Show(dialog, null); }

        public static DialogResult Show(DataConnectionDialog dialog, IWin32Window owner)
        {
            dialog.lblSource.Text = (dialog.SelectedDataSource != null ? dialog.SelectedDataSource.DisplayName : string.Empty)
                + System.Environment.NewLine + (dialog.SelectedDataProvider != null ? dialog.SelectedDataProvider.DisplayName : string.Empty);
            return dialog.ShowDialog(owner);
        }
    }
}
