/*
 * Imports the rows of a comma-separated file into one of seven tables through a six-page wizard,
 * and its Next handler does each page's work. Leaving page 0 reads the file's first line into
 * fieldDictionary, which maps each column position to a name. Leaving page 1 picks the table and
 * shows its column schema, and the mapping page then fills wiMappings and its display list.
 * Leaving page 4 runs ParseCSV, which fills each mapping's CSVData from a line. populateBEObject
 * then converts those values onto a business entity, which is saved through the business layer.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.Data.OleDb;
using System.Data.SqlClient;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;
using System.Diagnostics;

namespace NorlaVio.Import
{
    /// <summary>
    /// Page indexes used by the Next handler follow the order given to Pages.AddRange in
    /// InitializeComponent: 0 welcome and file choice, 1 destination table, 2 mapping, 3 options, 4
    /// ready to import, 5 finished. Most state passes between pages through the fields below rather
    /// than through parameters, so the pages must be left in that order.
    /// </summary>
    public class ImportWiz : DevExpress.XtraEditors.XtraForm
    {
        private DevExpress.XtraWizard.WizardControl wizardControl;
        private DevExpress.XtraWizard.WelcomeWizardPage welcomeWizardPage1;
        private DevExpress.XtraWizard.CompletionWizardPage completionWizardPage1;
        private DevExpress.XtraWizard.WizardPage wizardPageSQL;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.TextEdit txtPassword;
        private DevExpress.XtraEditors.TextEdit txtUsername;
        private DevExpress.XtraEditors.TextEdit txtDatabaseName;
        private DevExpress.XtraEditors.TextEdit txtSQLServer;
        private DevExpress.XtraWizard.WizardPage wizardPageMapping;
        private DevExpress.XtraEditors.CheckEdit chkAutoMap;
        private DevExpress.XtraEditors.ComboBoxEdit cbCSV;
        private DevExpress.XtraWizard.WizardPage wizardPageOptions;
        private DevExpress.XtraEditors.ButtonEdit btnLogFile;
        private DevExpress.XtraEditors.CheckEdit chkLog;
        private DevExpress.XtraEditors.CheckEdit chkAppendNew;
        private DevExpress.XtraEditors.CheckEdit chkOverWrite;
        private DevExpress.XtraEditors.CheckEdit chkDeleteExisting;
        private DevExpress.XtraWizard.WizardPage wizardPage7;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        /// <summary>
        /// The chosen file is read from this dialog's FileName, both on page 0 and again in
        /// ParseCSV, not from the text shown in btnImportFile.
        /// </summary>
        private OpenFileDialog ofdCSV;
        private SaveFileDialog sfdLogFile;
        /// <summary>
        /// This starts at 1, is raised by doMapping, and is reset to 0 at the start of ParseCSV.
        /// </summary>
        private int nCount = 1;
        /// <summary>
        /// Holds whichever reader was opened last: first the one that reads the first line on page
        /// 0, then the one ParseCSV opens for the full read.
        /// </summary>
        private System.IO.StreamReader sr;
        private string srLine;
        /// <summary>
        /// Display strings of the form "CSV -&gt; SQL", bound to the mapping grid. doMapping
        /// appends here and to wiMappings in the same step, so an entry's index is the same in both
        /// lists, and the delete handler relies on that.
        /// </summary>
        private List<string> mappings = new List<string>();        
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn1;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn2;
        private System.Windows.Forms.BindingSource bsTables;
        private DevExpress.XtraGrid.GridControl xdgMap;
        private System.Windows.Forms.BindingSource bsMappings;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwMap;
        private SimpleButton btnMap;
        private GridColumn gridColumn3;
        private LabelControl labelControl8;
        private CheckEdit chkHeader;
        private LabelControl labelControl1;
        private ButtonEdit btnImportFile;
        private LabelControl labelControl9;
        private RadioGroup rgImportTables;
        /// <summary>
        /// A single condition instance that SetColours adds to gvw's conditions each time page 1 is
        /// left. The designer adds a separate, identical condition of its own.
        /// </summary>
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition1 = new DevExpress.XtraGrid.StyleFormatCondition();
        private ProgressBarControl pbImport;
        private LabelControl labelControl13;
        private LabelControl labelControl12;
        private LabelControl labelControl11;
        private LabelControl labelControl10;
        private LabelControl labelControl5;
        private LabelControl labelControl15;
        private LabelControl lblSQLtable;
        private LabelControl labelControl14;
        private TextEdit txtImportedNum;
        private LabelControl labelControl16;
        /// <summary>
        /// strSQLField and strSQLFieldDataType come from the last clicked schema row and
        /// strCSVField from the last chosen combo entry. btnMap_Click pairs whatever these hold at
        /// that moment.
        /// </summary>
        private string strSQLField;
        private string strSQLFieldDataType;
        private string strCSVField;
        /// <summary>
        /// Set on page 1 from the radio letter and used only for the label and the schema read.
        /// ParseCSV switches on the radio letter itself.
        /// </summary>
        private string SQLTableName;
        private string sDatabase;
        /// <summary>
        /// nPos, nPos2 and nPos3 are character positions in the default connection string, set on
        /// page 0 to cut out the server and database names.
        /// </summary>
        private int nPos;
        private int nPos2;
        private int nPos3;
        /// <summary>
        /// Reset at the start of each populateBEObject call. Once set, the remaining mappings for
        /// that row are skipped.
        /// </summary>
        private bool stopProcessing;
        /// <summary>
        /// Controls ParseCSV's read loop. It is cleared at end of file, and also by
        /// populateBEObject when the user cancels after a conversion error.
        /// </summary>
        private bool linesLeft;
        /// <summary>
        /// Built on page 0 from the default connection string, then opened and closed again by
        /// GetFieldInfo.
        /// </summary>
        private SqlConnection con;
        private SqlConnectionStringBuilder builder;
        /// <summary>
        /// Loaded on page 4 before ParseCSV runs. customers supplies the default customer IDs for
        /// assets and jobs; equipments and jobs are loaded at the same point.
        /// </summary>
        private List<Customer> customers;
        private List<Equipment> equipments;
        private List<Job> jobs;
        /// <summary>
        /// These hold the entity for the current row of the chosen table. Each is replaced for
        /// every row and passed by ref to its Save call.
        /// </summary>
        private Customer Customer;
        private Employee Employee;
        private Equipment Equipment;
        private Project Project;
        private Job Job;
        private StockItem StockItem;
        private Supplier Supplier;
        /// <summary>
        /// Maps each CSV column's zero-based position to its name, either the header text or
        /// FIELDn. Built on page 0 and read by auto-mapping and by ParseCSV.
        /// </summary>
        private Dictionary<int, string> fieldDictionary;

        /// <summary>
        /// InitializeComponent never assigns this container, so it stays null and Dispose skips it.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private PictureEdit picExclamation;
        private CheckEdit chkSingleCustomer;
        private CheckEdit chkTimeCardMigration;
        private LabelControl labelControl17;
        private string sSQLServer;

        public ImportWiz()
        {
            InitializeComponent();
        }

        private void ImportWiz_Load(object sender, EventArgs e)
        {
            
        }

        /// <summary>
        /// Does the work for the page being left, chosen by SelectedPageIndex before the wizard
        /// moves on. Setting e.Handled keeps the wizard on the current page, as page 1 does when no
        /// table is chosen.
        /// </summary>
        private void wizardControl_NextClick(object sender, DevExpress.XtraWizard.WizardCommandButtonClickEventArgs e)
        {
            switch (wizardControl.SelectedPageIndex)
            {
                #region Initial checks and page 0
                case 0:
                    // With no file name, no file is read and fieldDictionary is not built on this
                    // pass; only the time card option is considered.
                    if (!string.IsNullOrEmpty(btnImportFile.Text))
                    {
                        // x is the zero-based column position used as the dictionary key.
                        int x = 0;
                        // The reader opens at the start of the file, and only its first line is
                        // read here.
                        sr = new System.IO.StreamReader(ofdCSV.FileName);
						srLine = sr.ReadLine();
						// The first line sets the column count. With a header its values become
						// the field names. Without one, names FIELD0, FIELD1, ... are used, in the
						// same order as the column positions.
						string[] headers = srLine.Split(',');
						// A fresh dictionary replaces any earlier one each time page 0 is left.
						fieldDictionary = new Dictionary<int, string>();
						if (chkHeader.Checked)
						{
							foreach (string s in headers)
							{
								// Header text is taken as it stands after the split. For the line
								// Name,Phone,Active the combo lists Name, Phone and Active, at
								// positions 0, 1 and 2.
								cbCSV.Properties.Items.Add(s);
								// The key x is the column's zero-based position, which ParseCSV
								// uses to index each split line.
								fieldDictionary.Add(x, s);
								x++;
							}
						}
						else
						{
							// y runs alongside x, so a three-column line gives keys 0, 1 and 2
							// named FIELD0, FIELD1 and FIELD2.
							int y = 0;
							foreach (string s in headers)
							{
								cbCSV.Properties.Items.Add("FIELD" + y);
								fieldDictionary.Add(x, "FIELD" + y);
								x++;
								y++;
							}
						}
                    }
                    else
                    {
                        // Time card migration is only offered when no import file was chosen.
                        if (chkTimeCardMigration.Checked)
                        {
                            // The default button is No, so pressing Enter leaves the time cards as
                            // they are.
                            if (XtraMessageBox.Show("Are you sure you want to migrate all Time Cards to the Timesheet table?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                            {
                                // The business layer does all of the migration; the wizard then
                                // shows a message and closes the form.
                                NorlaVio.BusinessLogicLayer.TimeSheets.MigrateFromTimeCards();
                                XtraMessageBox.Show("Migration completed");
                                this.Close();
                            }
                        }
                    }
                    // The connection is built here, on leaving page 0, and is reused by
                    // GetFieldInfo for the schema read.
                    builder = new SqlConnectionStringBuilder(DataConnection.DefaultConnectionString);
                    con = new SqlConnection(builder.ConnectionString);

                    // The first semicolon ends the server part, and it is also the end point for
                    // the server Substring below.
                    nPos = DataConnection.DefaultConnectionString.IndexOf(";");
                    // Adding 8 skips past "Catalog=" so nPos2 points at the first character of the
                    // database name. The name then runs to the next semicolon, found from nPos2 +
                    // 1 below. For "...Initial Catalog=WM;..." the result is "WM".
                    nPos2 = DataConnection.DefaultConnectionString.IndexOf("Catalog=") + 8;
                    // The server name is taken as everything after the first 12 characters up to
                    // the first semicolon, which assumes the string begins with "Data Source=" (12
                    // characters). For "Data Source=SRV1;Initial Catalog=WM;..." this gives
                    // "SRV1".
                    sSQLServer = DataConnection.DefaultConnectionString.Substring(12, nPos - 12);
                    // Searching from one past nPos2 finds the semicolon that ends the database
                    // name.
                    nPos3 = DataConnection.DefaultConnectionString.IndexOf(";", nPos2 + 1);
                    sDatabase = DataConnection.DefaultConnectionString.Substring(nPos2, nPos3 - nPos2);
                    // The parsed names are shown on page 1 for reference only. GetSQLInfo builds
                    // its own connection from GlobalVars instead of reading these boxes.
                    txtSQLServer.Text = sSQLServer;
                    txtDatabaseName.Text = sDatabase;
                break;
                #endregion
				#region page 1
				case 1:
					//get sql info again
					GetSQLInfo();
					//set colours
					SetColours();
					//get the chosen table for importing as per option set
					if (rgImportTables.EditValue != null)
					{
						// The radio value letters map to table names. "A" (Assets) maps to
						// Equipment and "E" (People) to Employees.
						switch (rgImportTables.EditValue.ToString())
						{
							case "A":
								SQLTableName = "Equipment";
								break;
							case "C":
								SQLTableName = "Customer";
								break;
							case "E":
								SQLTableName = "Employees";
								break;
							case "J":
								SQLTableName = "Jobs";
								break;
							case "P":
								SQLTableName = "Projects";
								break;
							case "I":
								SQLTableName = "StockItems";
								break;
							case "S":
								SQLTableName = "Suppliers";
								break;
							default: break;
						}
					}
					else
					{
						// Returning without a table leaves SQLTableName unset, so the schema read
						// below is not reached.
						XtraMessageBox.Show("Please select a data table prior to continuing.", "Small problem");
						e.Handled = true;
						return;
					}
					
					// Tells the mapping page which table the schema grid describes.
					lblSQLtable.Text = SQLTableName;
					GetFieldInfo(SQLTableName);
					break;
				#endregion
				// Leaving the mapping and options pages needs no work here; their controls are
				// read later, during the import.
				case (2):  // mapping
				case (3):  // options
					break;
				case (4): // import
					// These lists are loaded before parsing because the asset and job cases fall
					// back to customers[0] when no customer ID was supplied.
					this.customers = Customers.Find();
					this.equipments = Equipments.Find();
					this.jobs = Jobs.Find();
					
					// ParseCSV runs synchronously inside this handler. The progress bar is
					// repainted only by its explicit Update calls.
					this.ParseCSV();
					// The count shown is the value left by ParseCSV.
					txtImportedNum.Text = nCount.ToString() + " rows processed";
					break;
            }
        }

        private void wizardControl_FinishClick(object sender, CancelEventArgs e)
        {
            
        }

        /// <summary>
        /// Shows the chosen path in the edit box. Page 0 only checks that this text is not empty.
        /// </summary>
        private void btnImportFile_Click(object sender, EventArgs e)
        {
            if (ofdCSV.ShowDialog() == DialogResult.OK)
            {
                btnImportFile.Text = ofdCSV.FileName;
            }
        }

        private void chkHeader_CheckedChanged(object sender, EventArgs e)
        {
            
        }

        private void btnConnect_Click(object sender, EventArgs e)
        {
            // Runs the same connection check that page 1 performs.
            GetSQLInfo();
        }

        /// <summary>
        /// Opens a connection built from the server part of the default string plus the global
        /// database name and credentials. This confirms the server can be reached before the table
        /// schema is read.
        /// </summary>
        private void GetSQLInfo()
        {
            // Cuts the server name the same way page 0 does: the text after the 12-character "Data
            // Source=" up to the first semicolon.
            int nPos = DataConnection.DefaultConnectionString.IndexOf(";");
            string SQL_Server= DataConnection.DefaultConnectionString.Substring(12, nPos - 12);
            // The connection takes its server from the default string, but its database name, user
            // and password from GlobalVars rather than from the page 1 text boxes.
            SqlConnectionStringBuilder builder = new SqlConnectionStringBuilder("Data Source=" + SQL_Server + ";initial catalog=" + GlobalVars.gstrDatabaseName + ";Persist Security Info=True;User ID=" + GlobalVars.gstrDatabaseUserID +
            ";Password=" + GlobalVars.gstrDatabasePassword);

            SqlConnection con = new SqlConnection(builder.ConnectionString);
            // An exception from Open is not caught here, so it leaves this method and the Next
            // handler before the table choice is read.
            con.Open();
            con.GetSchema(SqlClientMetaDataCollectionNames.Databases);
            builder.InitialCatalog = this.sDatabase;
            bsTables.DataSource = con.Database;
            con.Close();
        }

        private void lbSQLTables_SelectedIndexChanged(object sender, EventArgs e)
        {
            
        }        

        /// <summary>
        /// Needs con to have been created on page 0. tableName comes from the radio choice made on
        /// page 1.
        /// </summary>
        private void GetFieldInfo(string tableName)
        {
            // Load the Schema for the Database 
            con.Open();
            // SELECT * is run only to get the column schema. QuoteIdentifier wraps the table name
            // in brackets.
            SqlCommand selectCommand = new SqlCommand("SELECT * FROM " + new SqlCommandBuilder().QuoteIdentifier(tableName), con);
            // The reader is used only for its column schema; no rows are read from it.
            SqlDataReader rdr1 = selectCommand.ExecuteReader();
            // Each schema row gives one table column; the grid binds its ColumnName, DataType and
            // AllowDBNull columns.
            DataTable schemaTable = rdr1.GetSchemaTable();
            xdg.DataSource = schemaTable;
            con.Close();
            // The grid is bound to the list itself, so later changes show only after
            // RefreshDataSource, which doMapping and clearMappings call.
            xdgMap.DataSource = mappings;
        }

        private void cbCSV_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The trimmed text becomes the CSV side of the next manual mapping.
            strCSVField = cbCSV.Text.Trim();
        }

        /// <summary>
        /// Clicking a schema row records its column for the next manual mapping.
        /// </summary>
        private void gvw_Click(object sender, EventArgs e)
        {
            // The focused row's ColumnName and DataType are kept until the map button is pressed.
            strSQLField = gvw.GetFocusedRowCellValue("ColumnName").ToString();     
            strSQLFieldDataType = gvw.GetFocusedRowCellValue("DataType").ToString();
        }

        private void btnMap_Click(object sender, EventArgs e)
        {
            // Pairs the last clicked column with the last chosen CSV field. Pressing the button
            // twice adds the same pair twice.
            doMapping(strSQLField, strCSVField, strSQLFieldDataType);
        }

        /// <summary>
        /// Highlights schema rows whose AllowDBNull is true. Each pass through page 1 adds another
        /// copy of the same condition.
        /// </summary>
        private void SetColours()
        {
            this.styleFormatCondition1.Appearance.BackColor = System.Drawing.Color.Yellow;
            this.styleFormatCondition1.Appearance.Font =
            new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.styleFormatCondition1.Appearance.ForeColor =
            System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(0)))),
            ((int)(((byte)(0)))));
            this.styleFormatCondition1.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition1.Appearance.Options.UseFont = true;
            this.styleFormatCondition1.Appearance.Options.UseForeColor = true;
            this.styleFormatCondition1.ApplyToRow = true;
            this.styleFormatCondition1.Column = this.gridColumn3;
            this.styleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal;
            this.styleFormatCondition1.Value1 = true;
            // The condition matches on gridColumn3, which is bound to AllowDBNull.
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
			    this.styleFormatCondition1});
        }

        /// <summary>
        /// Handles the mapping grid's navigator. Only its Remove button is acted on, and only after
        /// confirmation.
        /// </summary>
        private void xdgMap_EmbeddedNavigator_ButtonClick(object sender, DevExpress.XtraEditors.NavigatorButtonClickEventArgs e)
        {
            if ((e.Button.ButtonType == DevExpress.XtraEditors.NavigatorButtonType.Remove))
            {
                if ((MessageBox.Show("Are you sure you wish to Delete the selected mapping?", "Delete mapping", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes))
                {
                    // The focused row of the mapping grid is the display string "CSV -> SQL" added
                    // by doMapping.
                    string sRow = gvwMap.GetFocusedRow().ToString();
                    // The display string's index is also the index of its wiMapping, because both
                    // lists grow together. A result of -1 means the string is not in the list, and
                    // nothing is removed from wiMappings.
                    int nIndex = mappings.IndexOf(sRow);
                    if (nIndex >= 0) wiMappings.RemoveAt(nIndex);
                    // Remove takes out the first equal string, the same one IndexOf found, so a
                    // duplicated pair loses only one copy from each list.
                    mappings.Remove(sRow);
                    // Marking the click handled stops the navigator's own removal, since the list
                    // has already been changed here.
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Only ticking acts here; unticking leaves the path box visible and keeps its text.
        /// </summary>
        private void chkLog_CheckedChanged(object sender, EventArgs e)
        {                                            
            // A log file path is asked for as soon as logging is ticked. A cancelled dialog leaves
            // the path empty.
            if (chkLog.CheckState == CheckState.Checked)
            {
                btnLogFile.Visible = true;

                if (sfdLogFile.ShowDialog() == DialogResult.OK)
                {
                    btnLogFile.Text = sfdLogFile.FileName;
                }   
            }
        }

        /// <summary>
        /// The mappings the import uses: CSV field, table column and the column's .NET type name,
        /// with CSVData refilled from each line.
        /// </summary>
        private List<wiMapping> wiMappings = new List<wiMapping>();

        /// <summary>
        /// Appends one mapping and its display string, widens the grid column when needed, then
        /// refreshes the grid.
        /// </summary>
        private void doMapping(string sSQLField, string sCSVField, string sType)
        {
            // The constructor takes the CSV field first, then the column, then the type, while
            // this method's parameters come in a different order.
            wiMappings.Add(new wiMapping(sCSVField, sSQLField, sType));

            // For CSV field Name and column MainName, the display text is "Name -> MainName".
            string sMappedField = sCSVField + " -> " + sSQLField;
            this.mappings.Add(sMappedField);

            // Width is estimated at 6 pixels per character; a 20-character mapping text widens the
            // column to 120. The column only ever grows.
            if (sMappedField.Length * 6 > gvwMap.Columns[0].Width)
                this.gvwMap.Columns[0].Width = sMappedField.Length * 6;       

            xdgMap.RefreshDataSource();
            // nCount counts mappings added while on the mapping page; ParseCSV later resets it to
            // count rows.
            nCount++;
        }

        /// <summary>
        /// Both the mapping objects and their display strings are cleared together, so the grid and
        /// the import use the same empty set.
        /// </summary>
        private void clearMappings()
        {
            this.wiMappings.Clear();
            this.mappings.Clear();
            // After clearing, nCount restarts at 0 rather than at its initial 1.
            this.nCount = 0;
            
            xdgMap.RefreshDataSource();
        }

        /// <summary>
        /// Reads every line of the chosen file and saves one entity per non-empty line into the
        /// table picked by the radio letter. It reads these options: delete existing first,
        /// overwrite matches by the first mapping's value, skip a header row, and Single Customer
        /// for jobs.
        /// </summary>
        private void ParseCSV()
        {
            // Resets the counter that doMapping had been incrementing, so the finish page shows
            // processed lines only.
            nCount = 0;
            string line;
            // Deleting runs before any row is read, so every record of the chosen table is removed
            // even if the file later fails to import.
            if (chkDeleteExisting.CheckState == CheckState.Checked)
            {
                // These radio letters are the same ones used on page 1, and each picks the
                // business-layer class whose DeleteAll is called.
                switch (rgImportTables.EditValue.ToString())
                {
                    case "C":
                        Customers.DeleteAll();
                        break;
                    case "E":
                        Employees.DeleteAll();
                        break;
                    case "A":
                        Equipments.DeleteAll();
                        break;
                    case "J":
                        Jobs.DeleteAll();
                        break;
                    case "P":
                        Projects.DeleteAll();
                        break;
                    case "I":
                        StockItems.DeleteAll();
                        break;
                    case "S":
                        Suppliers.DeleteAll();
                        break;
                }
            }
            // The bar is reset at the start of every import.
            pbImport.Position = 0;
            pbImport.Properties.Step = 1;
            pbImport.Properties.PercentView = true;
            pbImport.Properties.Minimum = 0;
            // The bar runs 0 to 1000 in steps of 1, one step per line, so files over 1000 lines
            // keep it at full.
            pbImport.Properties.Maximum = 1000;
            // Pre-creates the entity for the chosen table. Each row then replaces it with a found
            // or fresh object.
            switch (rgImportTables.EditValue.ToString())
            {
                case "A":
                    Equipment = new Equipment();
                    break;
                case "C":
                    Customer = new Customer();
                    break;
                case "E":
                    Employee = new Employee();
                    break;
                case "J":
                    Job = new Job();
                    break;
                case "P":
                    Project = new Project();
                    break;
                case "I":
                    StockItem = new StockItem();
                    break;
                case "S":
                    Supplier = new Supplier();
                    break;
            }
            // Set before the loop. It is cleared at end of file, or by a cancel in
            // populateBEObject.
            linesLeft = true;
            // The file is reopened from the start. The reader opened on page 0 stays as it was.
            sr = new System.IO.StreamReader(ofdCSV.FileName);
            // With a header row, the first line holds names, not data, and is skipped.
            if (chkHeader.Checked)
            {
                // The header line is read and discarded.
                sr.ReadLine();
            }
            // Each pass reads one line, and the loop ends only when linesLeft is false.
            while (linesLeft)
            //read the CSV file line by line
            {
                line = sr.ReadLine();
                // A null or empty line is skipped with no import and no count, and the loop
                // carries on only while the reader still has characters. A blank line in the
                // middle of the file, for example, is simply passed over.
                if (string.IsNullOrEmpty(line)) { linesLeft = sr.Peek() >= 0; continue; }
                // Always true at this point, since empty lines were skipped above.
                if (line.Length > 0)
                {
                    // Asterisks are removed before splitting. The split is a plain comma split, so
                    // a comma inside a quoted value starts a new column.
                    line = line.Replace("*", "");
                    //split the string into pieces using comman as the deliminator
                    string[] strs = line.Split(',');
                    // Each mapping's CSVData is filled from the file column whose dictionary name
                    // matches the mapping's CSV field. The dictionary key is that column's
                    // zero-based position in the split line. One CSV column can feed several
                    // mappings.
                    foreach (KeyValuePair<int, string> entry in fieldDictionary)
                    {
                        // Columns are visited in dictionary order. A mapping whose CSVField
                        // matches no dictionary entry keeps the CSVData it held before.
                        foreach (wiMapping wiMapping in wiMappings)
                        {
                            if (entry.Value == wiMapping.CSVField)
                            {
                                // A missing trailing column or an empty cell gets a type-specific
                                // placeholder, so Convert.ChangeType in populateBEObject has
                                // something it can convert. Types not listed here keep whatever
                                // CSVData held from the previous row.
                                if (entry.Key >= strs.Length || string.IsNullOrEmpty(strs[entry.Key]))
                                {
                                    if (wiMapping.SQLFieldDataType == "System.Boolean") { wiMapping.CSVData = "False"; }
                                    if (wiMapping.SQLFieldDataType == "System.Byte") { wiMapping.CSVData = "0"; }
                                    if (wiMapping.SQLFieldDataType == "System.Int16") { wiMapping.CSVData = "0"; }
                                    if (wiMapping.SQLFieldDataType == "System.Int32") { wiMapping.CSVData = "0"; }
                                    if (wiMapping.SQLFieldDataType == "System.Int64") { wiMapping.CSVData = "0"; }
                                    if (wiMapping.SQLFieldDataType == "System.Decimal") { wiMapping.CSVData = "0.0"; }
                                    if (wiMapping.SQLFieldDataType == "System.String") { wiMapping.CSVData = " "; }
                                    // An empty date becomes DateTime.MinValue as a short date
                                    // string. For jobs, that value is replaced with the current
                                    // time further down.
                                    if (wiMapping.SQLFieldDataType == "System.DateTime") { wiMapping.CSVData = DateTime.MinValue.ToShortDateString(); }
                                }
                                else
                                {
                                    // The cell text is used untrimmed. With dictionary {0: Name,
                                    // 1: Phone} and the line Acme,555, the Name mapping gets
                                    // "Acme".
                                    wiMapping.CSVData = strs[entry.Key];
                                }
                            }
                        }
                    }
                }
                #region Import Objects Switch
                // Runs for every non-empty line once the mappings are filled. The letter picks the
                // entity type, the lookup field and the defaults applied.
                switch (rgImportTables.EditValue.ToString())
                {
                    #region Equipment
                    case "A":
                        if (chkOverWrite.Checked)
                        {
                            // The first mapping's value is used as the lookup key for overwriting.
                            // For assets it is matched against PlantID, so PlantID is mapped
                            // first (auto-mapping puts it first).
                            var foundEquips = Equipments.FindBy(Constants.EquipmentFields.PlantID, wiMappings[0].CSVData);
                            if (foundEquips.Count > 0)
                            {
                                Equipment = foundEquips[0];
                            }
                            else
                            {
                                Equipment = new Equipment();
                            }
                        }
                        else
                        {
                            Equipment = new Equipment();
                        }
                        // populateBEObject returns the object it was given, or null when the user
                        // chose to skip the row.
                        Equipment = (Equipment)populateBEObject(Equipment);
                        // A null result means the user chose to skip this row after a conversion
                        // error.
                        if (Equipment == null) break;
                        if (string.IsNullOrWhiteSpace(Equipment.PlantID))
                        {
                            // An empty PlantID is filled with the next number from the equipment
                            // preferences.
                            Equipment.PlantID = NorlaVio.BusinessLogicLayer.Equipment_Prefs.GetNextPlantID();
                        }
                        // Zero or negative IDs count as unset and are tied to the first customer
                        // in the list loaded before the import, when there is one.
                        if (Equipment.CustomerID <= 0 && customers.Count > 0)
                        {
                            Equipment.CustomerID = customers[0].ID;
                        }
                        if (Equipment.ClientID <= 0 && customers.Count > 0)
                        {
                            Equipment.ClientID = customers[0].ID;
                        }
                        // Imported assets are always saved as active.
                        if (Equipment.Active == false)
                        {
                            Equipment.Active = true;
                        }
                        // Appends a new line, the importing user and the current time to the
                        // notes, even when Notes was empty.
                        Equipment.Notes = Equipment.Notes + Environment.NewLine + "Imported by " + NorlaVio.BusinessLogicLayer.GlobalVars.gstrUser + " on " + DateTime.Now;
                        if (Equipment != null)
                        {
                            Equipments.Save(ref Equipment);
                        }
                        break;
                    #endregion
                    #region Customers
                    case "C":
                        if (chkOverWrite.Checked)
                        {
                            // In overwrite mode the first mapping's value is matched against
                            // MainName, and the first match found is updated.
                            var foundClients = Customers.FindBy(Constants.CustomerFields.MainName, wiMappings[0].CSVData);
                            if (foundClients.Count > 0)
                            {
                                Customer = foundClients[0];
                            }
                            else
                            {
                                Customer = new Customer();
                            }
                        }
                        else
                        {
                            Customer = new Customer();
                        }
                        Customer = (Customer)populateBEObject(Customer);
                        if (Customer == null) break;
                        // A missing MainName falls back to Company, otherwise to "FirstNames
                        // Surname". CustCode is generated from that name, so the order of these
                        // two steps matters.
                        if (string.IsNullOrWhiteSpace(Customer.MainName))
                        {
                            // With Company empty, FirstNames "Jo" and Surname "Lee", MainName
                            // becomes "Jo Lee".
                            if (string.IsNullOrWhiteSpace(Customer.Company))
                            {
                                Customer.MainName = Customer.FirstNames + " " + Customer.Surname;
                            }
                            else
                            {
                                Customer.MainName = Customer.Company;
                            }
                        }
                        if (string.IsNullOrWhiteSpace(Customer.CustCode))
                        {
                            Customer.CustCode = Customers.CreateCustCode(Customer.MainName);
                        }
                        // Comments get the same import note as assets: a new line, the user and
                        // the time.
                        Customer.Comments = Customer.Comments + Environment.NewLine + "Imported by " + NorlaVio.BusinessLogicLayer.GlobalVars.gstrUser + " on " + DateTime.Now;
                        if (Customer != null)
                        {
                            Customers.Save(ref Customer);
                        }
                        break;
                    #endregion
                    #region Employee
                    case "E":
                        if (chkOverWrite.Checked)
                        {
                            // Overwrite matches the first mapping's value against AKA.
                            var foundEmps = Employees.FindBy(Constants.EmployeeFields.AKA, wiMappings[0].CSVData);
                            if (foundEmps.Count > 0)
                            {
                                Employee = foundEmps[0];
                            }
                            else
                            {
                                Employee = new Employee();
                            }
                        }
                        else
                        {
                            Employee = new Employee();
                        }
                        Employee = (Employee)populateBEObject(Employee);
                        if (Employee == null) break;
                        if (string.IsNullOrWhiteSpace(Employee.EmpCode))
                        {
                            // CreateEmpCode receives the whole populated employee.
                            Employee.EmpCode = Employees.CreateEmpCode(Employee);
                        }
                        if (string.IsNullOrWhiteSpace(Employee.AKA))
                        {
                            // An empty AKA falls back to FirstNames.
                            Employee.AKA = Employee.FirstNames;
                        }
                        if (Employee != null)
                        {
                            Employees.Save(ref Employee);
                        }
                        break;
                    #endregion
                    #region Job
                    case "J":
                        if (chkOverWrite.Checked)
                        {
                            // Overwrite matches the first mapping's value against JobNum.
                            var foundJobs = Jobs.FindBy(Constants.JobFields.JobNum, wiMappings[0].CSVData);
                            if (foundJobs.Count > 0)
                            {
                                Job = foundJobs[0];
                            }
                            else
                            {
                                Job = new Job();
                            }
                        }
                        else
                        {
                            Job = new Job();
                        }
                        Job = (Job)populateBEObject(Job);
                        if (Job == null) break;
                        // The import note is added to the job comments before the job number is
                        // checked.
                        Job.JobComments = Job.JobComments + Environment.NewLine + "Added via Import routine on " + DateTime.Now;
                        if (string.IsNullOrWhiteSpace(Job.JobNum))
                        {
                            // An empty JobNum takes the next number from the job preferences.
                            Job.JobNum = Job_Prefs.GetNextJobNum();
                        }
                        // MinValue marks an empty date, which is what the empty-cell placeholder
                        // produces.
                        if (Job.JobIn == DateTime.MinValue)
                        {
                            Job.JobIn = DateTime.Now;
                        }
                        if (Job.TakenBy <= 0)
                        {
                            // A job with no taker is credited to the user running the import.
                            Job.TakenBy = GlobalVars.gintUserID;
                        }
                        if (Job.JobStatus <= 0)
                        {
                            // A job without a status gets the status whose code is "PND".
                            NorlaVio.BusinessEntities.JobStatuses js = NorlaVio.BusinessLogicLayer.JobStatuses.FindByCode("PND");
                            Job.JobStatus = js.ID;
                        }
                        // With Single Customer ticked, every job goes to the first customer.
                        // Otherwise that only happens when exactly one customer exists.
                        if (this.chkSingleCustomer.CheckState == CheckState.Checked)
                        {
                            // This needs at least one customer in the list loaded on page 4.
                            Job.CustomerID = customers[0].ID;
                            Job.ClientID = customers[0].ID;
                        }
                        else
                        {
                            // With several customers and Single Customer unticked, the customer
                            // IDs from the file are kept.
                            if (customers.Count == 1)
                            {
                                Job.CustomerID = customers[0].ID;
                                Job.ClientID = customers[0].ID;
                            }
                        }
                        if (Job != null)
                        {
                            Jobs.Save(ref Job);
                        }
                        break;
                    #endregion
                    #region Project
                    case "P":
                        if (chkOverWrite.Checked)
                        {
                            // Overwrite matches the first mapping's value against ProjectNum.
                            // Projects get no defaults after population.
                            var foundProjects = Projects.FindBy(Constants.ProjectFields.ProjectNum, wiMappings[0].CSVData);
                            if (foundProjects.Count > 0)
                            {
                                Project = foundProjects[0];
                            }
                            else
                            {
                                Project = new Project();
                            }
                        }
                        else
                        {
                            Project = new Project();
                        }
                        Project = (Project)populateBEObject(Project);
                        if (Project != null)
                        {
                            Projects.Save(ref Project);
                        }
                        break;
                    #endregion
                    #region Stock
                    case "I":
                        if (chkOverWrite.Checked)
                        {
                            // Overwrite matches on StockCode, and stock items get no defaults.
                            var foundStockitems = StockItems.FindBy(Constants.StockItemFields.StockCode, wiMappings[0].CSVData);
                            if (foundStockitems.Count > 0)
                            {
                                StockItem = foundStockitems[0];
                            }
                            else
                            {
                                StockItem = new StockItem();
                            }
                        }
                        else
                        {
                            StockItem = new StockItem();
                        }
                        StockItem = (StockItem)populateBEObject(StockItem);
                        if (StockItem != null)
                        {
                            StockItems.Save(ref StockItem);
                        }
                        break;
                    #endregion
                    #region Supplier
                    case "S":
                        if (chkOverWrite.Checked)
                        {
                            // Overwrite matches on SupplierName, and suppliers get no defaults.
                            var foundSuppliers = Suppliers.FindBy(Constants.SupplierFields.SupplierName, wiMappings[0].CSVData);
                            if (foundSuppliers.Count > 0)
                            {
                                Supplier = foundSuppliers[0];
                            }
                            else
                            {
                                Supplier = new Supplier();
                            }
                        }
                        else
                        {
                            Supplier = new Supplier();
                        }
                        Supplier = (Supplier)populateBEObject(Supplier);
                        if (Supplier != null)
                        {
                            Suppliers.Save(ref Supplier);
                        }
                        break;
                    #endregion
                }
                #endregion
                // Counts every non-empty line, including rows skipped after an error. The finish
                // page therefore shows lines processed, not rows saved.
                nCount++;
                //check for end of file
                if (sr.Peek().ToString().Trim() == "-1")
                {
                    linesLeft = false;
                }
                else
                {
                    // The bar steps once for each line that still has lines after it.
                    this.pbImport.PerformStep();
                    pbImport.Update();
                }
            }
        }

        /// <summary>
        /// Copies every mapping's CSVData onto the matching property, converted to the type named
        /// in SQLFieldDataType. The entity kind is picked from the last segment of its type name,
        /// lowercased, e.g. "customer". If a conversion fails, OK returns null so the caller skips
        /// saving that row. Cancel stops the remaining mappings and ends the import loop after the
        /// current row.
        /// </summary>
        object populateBEObject(object BE_Object)
        {
            // Reset here so a cancel on an earlier row does not block this row.
            stopProcessing = false;
            // Split the object.type into an array...
            string sType = BE_Object.GetType().ToString();
            // For an entity whose full type name ends in ".Customer", the last segment lowercased
            // is "customer", which picks the matching case below.
            string[] sTypeSplit = sType.Split('.');

            // iterate through the mappings for the relavent fields and capture the data        
            foreach (wiMapping wiMapping in wiMappings)
            {
                // Create an object from the BE_Object, using the string type passed.
                if (!stopProcessing)
                {
                    try
                    {
                        // A type name not listed here sets nothing, and the object comes back
                        // unchanged.
                        switch (sTypeSplit[sTypeSplit.GetUpperBound(0)].ToLower())
                        {
                            case "customer":
                                // Type.GetType resolves names such as "System.Int32" taken from
                                // the schema's DataType column. Convert.ChangeType then parses the
                                // text using the current culture.
                                NorlaVio.BusinessLogicLayer.Utils.PropertySet(((NorlaVio.BusinessEntities.Customer)BE_Object), wiMapping.SQLField, Convert.ChangeType(wiMapping.CSVData, System.Type.GetType(wiMapping.SQLFieldDataType)));
                                break;
                            case "employee":
                                NorlaVio.BusinessLogicLayer.Utils.PropertySet(((NorlaVio.BusinessEntities.Employee)BE_Object), wiMapping.SQLField, Convert.ChangeType(wiMapping.CSVData, System.Type.GetType(wiMapping.SQLFieldDataType)));
                                break;
                            case "equipment":
                                NorlaVio.BusinessLogicLayer.Utils.PropertySet(((NorlaVio.BusinessEntities.Equipment)BE_Object), wiMapping.SQLField, Convert.ChangeType(wiMapping.CSVData, System.Type.GetType(wiMapping.SQLFieldDataType)));
                                break;
                            case "job":
                                NorlaVio.BusinessLogicLayer.Utils.PropertySet(((NorlaVio.BusinessEntities.Job)BE_Object), wiMapping.SQLField, Convert.ChangeType(wiMapping.CSVData, System.Type.GetType(wiMapping.SQLFieldDataType)));
                                break;
                            case "project":
                                NorlaVio.BusinessLogicLayer.Utils.PropertySet(((NorlaVio.BusinessEntities.Project)BE_Object), wiMapping.SQLField, Convert.ChangeType(wiMapping.CSVData, System.Type.GetType(wiMapping.SQLFieldDataType)));
                                break;
                            case "stockitem":
                                NorlaVio.BusinessLogicLayer.Utils.PropertySet(((NorlaVio.BusinessEntities.StockItem)BE_Object), wiMapping.SQLField, Convert.ChangeType(wiMapping.CSVData, System.Type.GetType(wiMapping.SQLFieldDataType)));
                                break;
                            case "supplier":
                                NorlaVio.BusinessLogicLayer.Utils.PropertySet(((NorlaVio.BusinessEntities.Supplier)BE_Object), wiMapping.SQLField, Convert.ChangeType(wiMapping.CSVData, System.Type.GetType(wiMapping.SQLFieldDataType)));
                                break;
                        }
                    }
                    catch (Exception ex)
                    {
                        // The message names the table column and the conversion error, and OK is
                        // the default button.
                        if (MessageBox.Show("Column: '" + wiMapping.SQLField + "'\r\n\r\n" + ex.Message.ToString(), "Import Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) == DialogResult.OK)
                        {
                            // A null result makes each import case break out without saving this
                            // row.
                            return null;
                        }
                        else
                        {
                            // Clearing linesLeft ends the outer read loop, but the partly
                            // populated object is still returned and saved by the caller.
                            stopProcessing = true;
                            linesLeft = false;
                        }
                    }
                }
            }

            // Returns the same object that was passed in, with whichever properties were set.
            return BE_Object;
        }

        /// <summary>
        /// Ticking pairs every schema column whose name equals a CSV field name; unticking offers
        /// to clear the mappings.
        /// </summary>
        private void chkAutoMap_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAutoMap.Checked)
            {
                // Get the definitions of the field names from the DataSource (GridView) 
                DevExpress.XtraGrid.Views.Grid.GridView gridView = ((DevExpress.XtraGrid.Views.Grid.GridView)this.xdg.DefaultView);
                // blDone records whether at least one pair was made.
                bool blDone = false;

                // Rows are read through the grid view, so they come in the grid's current row
                // order.
                for (int i = 0; i <= gridView.RowCount - 1; i++)
                {
                    // Get the Row into a DataRow object structure, so that I can access the cell values details. 
                    System.Data.DataRow rowFields = gridView.GetDataRow(i);

                    // Check the ColumnName value against the csv Field name (not ID, mind you)
                    foreach (KeyValuePair<int, string> entry in fieldDictionary)
                    {
                        // Auto-mapping pairs a table column with a CSV header only on an exact,
                        // case-sensitive name match. Since both names are equal, the argument
                        // order passed to doMapping does not matter here.
                        if (rowFields["ColumnName"].ToString() == entry.Value)
                        {
                            // Create the mapping for the fields            
                            doMapping(rowFields["ColumnName"].ToString(), entry.Value, rowFields["DataType"].ToString());
                            blDone = true;
                        }
                    }
                }
                // blDone stays false only when no CSV header matched any column name.
                if (!blDone)
                {
                    MessageBox.Show("No fields were able to be auto-mapped!", "Fail");
                    return;
                }                
            }
            else
            {
                // Unticking auto-map offers to clear all mappings, including those added by hand.
                if (MessageBox.Show("Clear mappings?", "Clear?", MessageBoxButtons.YesNo) == DialogResult.Yes)
                {
                    // Answering No keeps the mappings, while the box stays unticked.
                    clearMappings();
                }
            }
        }

        /// <summary>
        /// Delete-first and overwrite are kept mutually exclusive. Ticking either one unticks the
        /// other.
        /// </summary>
        private void chkDeleteExisting_CheckedChanged(object sender, EventArgs e)
        {
            if (chkDeleteExisting.CheckState == CheckState.Checked)
            {
                // Unticking overwrite raises its EditValueChanged, whose handler acts only when
                // that box is ticked.
                chkOverWrite.CheckState = CheckState.Unchecked;
            }
 
            if (chkDeleteExisting.CheckState == CheckState.Checked)
            {
                // The warning appears each time the box is ticked.
                MessageBox.Show("This action is NOT recommended if you have already raised Projects or Jobs. This will cause all links to be broken.", "WARNING !");
            }                
        }

        /// <summary>
        /// This is the counterpart to the delete-first handler, so only one of the two modes can be
        /// active.
        /// </summary>
        private void chkOverWrite_EditValueChanged(object sender, EventArgs e)
        {
            if (chkOverWrite.CheckState == CheckState.Checked)
            {
                // Unticking the other box raises its CheckedChanged, whose handler acts only when
                // that box is ticked, so the two handlers do not loop.
                chkDeleteExisting.CheckState = CheckState.Unchecked;
            }            
        }

        /// <summary>
        /// Disposes the designer container when there is one, then the form itself.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code
        /// <summary>
        /// Builds the layout and wires the events. chkHeader starts ticked, while chkLog,
        /// chkAppendNew, the credential boxes and the time card box start hidden.
        /// </summary>
        private void InitializeComponent()
        {
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ImportWiz));
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition2 = new DevExpress.XtraGrid.StyleFormatCondition();
            DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem2 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
            this.gridColumn3 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumn2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.wizardControl = new DevExpress.XtraWizard.WizardControl();
            this.welcomeWizardPage1 = new DevExpress.XtraWizard.WelcomeWizardPage();
            this.chkTimeCardMigration = new DevExpress.XtraEditors.CheckEdit();
            this.picExclamation = new DevExpress.XtraEditors.PictureEdit();
            this.labelControl17 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl13 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl12 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl11 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl10 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.chkHeader = new DevExpress.XtraEditors.CheckEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.btnImportFile = new DevExpress.XtraEditors.ButtonEdit();
            this.completionWizardPage1 = new DevExpress.XtraWizard.CompletionWizardPage();
            this.txtImportedNum = new DevExpress.XtraEditors.TextEdit();
            this.wizardPageSQL = new DevExpress.XtraWizard.WizardPage();
            this.chkSingleCustomer = new DevExpress.XtraEditors.CheckEdit();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            this.rgImportTables = new DevExpress.XtraEditors.RadioGroup();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.txtPassword = new DevExpress.XtraEditors.TextEdit();
            this.txtUsername = new DevExpress.XtraEditors.TextEdit();
            this.txtDatabaseName = new DevExpress.XtraEditors.TextEdit();
            this.txtSQLServer = new DevExpress.XtraEditors.TextEdit();
            this.wizardPageMapping = new DevExpress.XtraWizard.WizardPage();
            this.labelControl16 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl15 = new DevExpress.XtraEditors.LabelControl();
            this.lblSQLtable = new DevExpress.XtraEditors.LabelControl();
            this.labelControl14 = new DevExpress.XtraEditors.LabelControl();
            this.btnMap = new DevExpress.XtraEditors.SimpleButton();
            this.xdgMap = new DevExpress.XtraGrid.GridControl();
            this.gvwMap = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.gridColumn1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.chkAutoMap = new DevExpress.XtraEditors.CheckEdit();
            this.cbCSV = new DevExpress.XtraEditors.ComboBoxEdit();
            this.wizardPageOptions = new DevExpress.XtraWizard.WizardPage();
            this.btnLogFile = new DevExpress.XtraEditors.ButtonEdit();
            this.chkLog = new DevExpress.XtraEditors.CheckEdit();
            this.chkAppendNew = new DevExpress.XtraEditors.CheckEdit();
            this.chkOverWrite = new DevExpress.XtraEditors.CheckEdit();
            this.chkDeleteExisting = new DevExpress.XtraEditors.CheckEdit();
            this.wizardPage7 = new DevExpress.XtraWizard.WizardPage();
            this.pbImport = new DevExpress.XtraEditors.ProgressBarControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.bsTables = new System.Windows.Forms.BindingSource();
            this.bsMappings = new System.Windows.Forms.BindingSource();
            this.ofdCSV = new System.Windows.Forms.OpenFileDialog();
            this.sfdLogFile = new System.Windows.Forms.SaveFileDialog();
            ((System.ComponentModel.ISupportInitialize)(this.wizardControl)).BeginInit();
            this.wizardControl.SuspendLayout();
            this.welcomeWizardPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimeCardMigration.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picExclamation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkHeader.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnImportFile.Properties)).BeginInit();
            this.completionWizardPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtImportedNum.Properties)).BeginInit();
            this.wizardPageSQL.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkSingleCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.rgImportTables.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPassword.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUsername.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDatabaseName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSQLServer.Properties)).BeginInit();
            this.wizardPageMapping.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgMap)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwMap)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoMap.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbCSV.Properties)).BeginInit();
            this.wizardPageOptions.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnLogFile.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLog.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAppendNew.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOverWrite.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDeleteExisting.Properties)).BeginInit();
            this.wizardPage7.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pbImport.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTables)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsMappings)).BeginInit();
            this.SuspendLayout();
            // 
            // gridColumn3
            // 
            this.gridColumn3.Caption = "Mandatory";
            this.gridColumn3.FieldName = "AllowDBNull";
            this.gridColumn3.Name = "gridColumn3";
            this.gridColumn3.Visible = true;
            this.gridColumn3.VisibleIndex = 2;
            // 
            // gridColumn2
            // 
            this.gridColumn2.Caption = "Field Name";
            this.gridColumn2.FieldName = "ColumnName";
            this.gridColumn2.Name = "gridColumn2";
            this.gridColumn2.Visible = true;
            this.gridColumn2.VisibleIndex = 0;
            this.gridColumn2.Width = 156;
            // 
            // wizardControl
            // 
            this.wizardControl.Controls.Add(this.welcomeWizardPage1);
            this.wizardControl.Controls.Add(this.completionWizardPage1);
            this.wizardControl.Controls.Add(this.wizardPageSQL);
            this.wizardControl.Controls.Add(this.wizardPageMapping);
            this.wizardControl.Controls.Add(this.wizardPageOptions);
            this.wizardControl.Controls.Add(this.wizardPage7);
            this.wizardControl.Dock = System.Windows.Forms.DockStyle.Fill;
            this.wizardControl.Location = new System.Drawing.Point(0, 0);
            this.wizardControl.Name = "wizardControl";
            this.wizardControl.Pages.AddRange(new DevExpress.XtraWizard.BaseWizardPage[] {
            this.welcomeWizardPage1,
            this.wizardPageSQL,
            this.wizardPageMapping,
            this.wizardPageOptions,
            this.wizardPage7,
            this.completionWizardPage1});
            this.wizardControl.Size = new System.Drawing.Size(960, 571);
            this.wizardControl.Text = "";
            this.wizardControl.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero;
            this.wizardControl.FinishClick += new System.ComponentModel.CancelEventHandler(this.wizardControl_FinishClick);
            this.wizardControl.NextClick += new DevExpress.XtraWizard.WizardCommandButtonClickEventHandler(this.wizardControl_NextClick);
            // 
            // welcomeWizardPage1
            // 
            this.welcomeWizardPage1.Controls.Add(this.chkTimeCardMigration);
            this.welcomeWizardPage1.Controls.Add(this.picExclamation);
            this.welcomeWizardPage1.Controls.Add(this.labelControl17);
            this.welcomeWizardPage1.Controls.Add(this.labelControl13);
            this.welcomeWizardPage1.Controls.Add(this.labelControl12);
            this.welcomeWizardPage1.Controls.Add(this.labelControl11);
            this.welcomeWizardPage1.Controls.Add(this.labelControl10);
            this.welcomeWizardPage1.Controls.Add(this.labelControl5);
            this.welcomeWizardPage1.Controls.Add(this.labelControl8);
            this.welcomeWizardPage1.Controls.Add(this.chkHeader);
            this.welcomeWizardPage1.Controls.Add(this.labelControl1);
            this.welcomeWizardPage1.Controls.Add(this.btnImportFile);
            this.welcomeWizardPage1.Name = "welcomeWizardPage1";
            this.welcomeWizardPage1.Size = new System.Drawing.Size(900, 409);
            this.welcomeWizardPage1.Text = "Welcome to the import wizard";
            // 
            // chkTimeCardMigration
            // 
            this.chkTimeCardMigration.Location = new System.Drawing.Point(463, 314);
            this.chkTimeCardMigration.Name = "chkTimeCardMigration";
            this.chkTimeCardMigration.Properties.Caption = "Migrate Time Card records to TimeSheet table.";
            this.chkTimeCardMigration.Size = new System.Drawing.Size(247, 19);
            this.chkTimeCardMigration.TabIndex = 9;
            this.chkTimeCardMigration.Visible = false;
            // 
            // picExclamation
            // 
            this.picExclamation.EditValue = global::NorlaVio.Import.Properties.Resources.Exclamation24;
            this.picExclamation.Location = new System.Drawing.Point(753, 46);
            this.picExclamation.Name = "picExclamation";
            this.picExclamation.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch;
            this.picExclamation.Size = new System.Drawing.Size(33, 32);
            toolTipTitleItem1.Text = "CSV Files";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = resources.GetString("toolTipItem1.Text");
            toolTipTitleItem2.LeftIndent = 6;
            toolTipTitleItem2.Text = resources.GetString("toolTipTitleItem2.Text");
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            superToolTip1.Items.Add(toolTipSeparatorItem1);
            superToolTip1.Items.Add(toolTipTitleItem2);
            this.picExclamation.SuperTip = superToolTip1;
            this.picExclamation.TabIndex = 8;
            // 
            // labelControl17
            // 
            this.labelControl17.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl17.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl17.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.labelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl17.Location = new System.Drawing.Point(119, 204);
            this.labelControl17.Name = "labelControl17";
            this.labelControl17.Size = new System.Drawing.Size(591, 36);
            this.labelControl17.TabIndex = 7;
            this.labelControl17.Text = "5. No information is created during the import process. eg: Codes, numbers, etc." +
    "";
            // 
            // labelControl13
            // 
            this.labelControl13.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl13.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.labelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl13.Location = new System.Drawing.Point(119, 174);
            this.labelControl13.Name = "labelControl13";
            this.labelControl13.Size = new System.Drawing.Size(591, 36);
            this.labelControl13.TabIndex = 7;
            this.labelControl13.Text = "4. Code fields are all upper case (CAPITALS), with no spaces.";
            // 
            // labelControl12
            // 
            this.labelControl12.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl12.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.labelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl12.Location = new System.Drawing.Point(119, 143);
            this.labelControl12.Name = "labelControl12";
            this.labelControl12.Size = new System.Drawing.Size(591, 36);
            this.labelControl12.TabIndex = 7;
            this.labelControl12.Text = "3. Fields contain appropriate values for the data type. ie: True and false fields" +
    " contain the word \"true\" or \"false\".";
            // 
            // labelControl11
            // 
            this.labelControl11.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl11.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl11.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.labelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl11.Location = new System.Drawing.Point(119, 105);
            this.labelControl11.Name = "labelControl11";
            this.labelControl11.Size = new System.Drawing.Size(591, 36);
            this.labelControl11.TabIndex = 7;
            this.labelControl11.Text = "2. Fields contain discrete information. eg: Suburb, State and Post Codes are in " +
    "separate fields, not in the one field.";
            // 
            // labelControl10
            // 
            this.labelControl10.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl10.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl10.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.labelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl10.Location = new System.Drawing.Point(119, 46);
            this.labelControl10.Name = "labelControl10";
            this.labelControl10.Size = new System.Drawing.Size(591, 57);
            this.labelControl10.TabIndex = 7;
            this.labelControl10.Text = resources.GetString("labelControl10.Text");
            // 
            // labelControl5
            // 
            this.labelControl5.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl5.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl5.Location = new System.Drawing.Point(119, 27);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(507, 16);
            this.labelControl5.TabIndex = 7;
            this.labelControl5.Text = "NorlaVio\'s Import wizard makes the following assumptions about data being imported" +
    ":";
            // 
            // labelControl8
            // 
            this.labelControl8.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.labelControl8.Location = new System.Drawing.Point(119, 255);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(275, 13);
            this.labelControl8.TabIndex = 6;
            this.labelControl8.Text = "Select the file you wish to import into NorlaVio.";
            // 
            // chkHeader
            // 
            this.chkHeader.EditValue = true;
            this.chkHeader.Location = new System.Drawing.Point(117, 314);
            this.chkHeader.Name = "chkHeader";
            this.chkHeader.Properties.Caption = "Import file has a header row";
            this.chkHeader.Size = new System.Drawing.Size(187, 19);
            this.chkHeader.TabIndex = 5;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(55, 279);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(58, 13);
            this.labelControl1.TabIndex = 4;
            this.labelControl1.Text = "Import File: ";
            // 
            // btnImportFile
            // 
            this.btnImportFile.Location = new System.Drawing.Point(119, 276);
            this.btnImportFile.Name = "btnImportFile";
            this.btnImportFile.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.btnImportFile.Size = new System.Drawing.Size(591, 20);
            this.btnImportFile.TabIndex = 3;
            this.btnImportFile.Click += new System.EventHandler(this.btnImportFile_Click);
            // 
            // completionWizardPage1
            // 
            this.completionWizardPage1.Controls.Add(this.txtImportedNum);
            this.completionWizardPage1.Name = "completionWizardPage1";
            this.completionWizardPage1.Size = new System.Drawing.Size(900, 409);
            this.completionWizardPage1.Text = "Import Finished!";
            // 
            // txtImportedNum
            // 
            this.txtImportedNum.Location = new System.Drawing.Point(341, 164);
            this.txtImportedNum.Name = "txtImportedNum";
            this.txtImportedNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold);
            this.txtImportedNum.Properties.Appearance.Options.UseFont = true;
            this.txtImportedNum.Size = new System.Drawing.Size(182, 26);
            this.txtImportedNum.TabIndex = 0;
            // 
            // wizardPageSQL
            // 
            this.wizardPageSQL.Controls.Add(this.chkSingleCustomer);
            this.wizardPageSQL.Controls.Add(this.labelControl9);
            this.wizardPageSQL.Controls.Add(this.rgImportTables);
            this.wizardPageSQL.Controls.Add(this.labelControl6);
            this.wizardPageSQL.Controls.Add(this.labelControl4);
            this.wizardPageSQL.Controls.Add(this.labelControl3);
            this.wizardPageSQL.Controls.Add(this.labelControl2);
            this.wizardPageSQL.Controls.Add(this.txtPassword);
            this.wizardPageSQL.Controls.Add(this.txtUsername);
            this.wizardPageSQL.Controls.Add(this.txtDatabaseName);
            this.wizardPageSQL.Controls.Add(this.txtSQLServer);
            this.wizardPageSQL.Name = "wizardPageSQL";
            this.wizardPageSQL.Size = new System.Drawing.Size(900, 409);
            this.wizardPageSQL.Text = "Select destination";
            // 
            // chkSingleCustomer
            // 
            this.chkSingleCustomer.Location = new System.Drawing.Point(577, 163);
            this.chkSingleCustomer.Name = "chkSingleCustomer";
            this.chkSingleCustomer.Properties.Caption = "Single Customer";
            this.chkSingleCustomer.Size = new System.Drawing.Size(118, 19);
            this.chkSingleCustomer.TabIndex = 7;
            // 
            // labelControl9
            // 
            this.labelControl9.Location = new System.Drawing.Point(421, 13);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(146, 13);
            this.labelControl9.TabIndex = 6;
            this.labelControl9.Text = "Select the table to import into.";
            // 
            // rgImportTables
            // 
            this.rgImportTables.Location = new System.Drawing.Point(421, 33);
            this.rgImportTables.Name = "rgImportTables";
            this.rgImportTables.Properties.Items.AddRange(new DevExpress.XtraEditors.Controls.RadioGroupItem[] {
            new DevExpress.XtraEditors.Controls.RadioGroupItem("A", "Assets"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem("C", "Customers"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem("J", "Jobs"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem("E", "People"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem("P", "Projects"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem("I", "Stock Items"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem("S", "Suppliers")});
            this.rgImportTables.Size = new System.Drawing.Size(121, 282);
            this.rgImportTables.TabIndex = 5;
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(17, 119);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(53, 13);
            this.labelControl6.TabIndex = 1;
            this.labelControl6.Text = "Password: ";
            this.labelControl6.Visible = false;
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(17, 93);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(55, 13);
            this.labelControl4.TabIndex = 1;
            this.labelControl4.Text = "Username: ";
            this.labelControl4.Visible = false;
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(17, 59);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(53, 13);
            this.labelControl3.TabIndex = 1;
            this.labelControl3.Text = "Database: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(17, 33);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(61, 13);
            this.labelControl2.TabIndex = 1;
            this.labelControl2.Text = "SQL Server: ";
            // 
            // txtPassword
            // 
            this.txtPassword.EditValue = "";
            this.txtPassword.Location = new System.Drawing.Point(106, 116);
            this.txtPassword.Name = "txtPassword";
            this.txtPassword.Size = new System.Drawing.Size(100, 20);
            this.txtPassword.TabIndex = 3;
            this.txtPassword.Visible = false;
            // 
            // txtUsername
            // 
            this.txtUsername.EditValue = "";
            this.txtUsername.Location = new System.Drawing.Point(106, 90);
            this.txtUsername.Name = "txtUsername";
            this.txtUsername.Size = new System.Drawing.Size(100, 20);
            this.txtUsername.TabIndex = 2;
            this.txtUsername.Visible = false;
            // 
            // txtDatabaseName
            // 
            this.txtDatabaseName.EditValue = "";
            this.txtDatabaseName.Location = new System.Drawing.Point(106, 56);
            this.txtDatabaseName.Name = "txtDatabaseName";
            this.txtDatabaseName.Size = new System.Drawing.Size(169, 20);
            this.txtDatabaseName.TabIndex = 1;
            // 
            // txtSQLServer
            // 
            this.txtSQLServer.EditValue = "";
            this.txtSQLServer.Location = new System.Drawing.Point(106, 30);
            this.txtSQLServer.Name = "txtSQLServer";
            this.txtSQLServer.Size = new System.Drawing.Size(226, 20);
            this.txtSQLServer.TabIndex = 0;
            // 
            // wizardPageMapping
            // 
            this.wizardPageMapping.Controls.Add(this.labelControl16);
            this.wizardPageMapping.Controls.Add(this.labelControl15);
            this.wizardPageMapping.Controls.Add(this.lblSQLtable);
            this.wizardPageMapping.Controls.Add(this.labelControl14);
            this.wizardPageMapping.Controls.Add(this.btnMap);
            this.wizardPageMapping.Controls.Add(this.xdgMap);
            this.wizardPageMapping.Controls.Add(this.xdg);
            this.wizardPageMapping.Controls.Add(this.chkAutoMap);
            this.wizardPageMapping.Controls.Add(this.cbCSV);
            this.wizardPageMapping.Name = "wizardPageMapping";
            this.wizardPageMapping.Size = new System.Drawing.Size(900, 409);
            this.wizardPageMapping.Text = "Map fields";
            // 
            // labelControl16
            // 
            this.labelControl16.Location = new System.Drawing.Point(421, 12);
            this.labelControl16.Name = "labelControl16";
            this.labelControl16.Size = new System.Drawing.Size(49, 13);
            this.labelControl16.TabIndex = 9;
            this.labelControl16.Text = "CSV Fields";
            // 
            // labelControl15
            // 
            this.labelControl15.Location = new System.Drawing.Point(690, 12);
            this.labelControl15.Name = "labelControl15";
            this.labelControl15.Size = new System.Drawing.Size(68, 13);
            this.labelControl15.TabIndex = 8;
            this.labelControl15.Text = "Mapped Fields";
            // 
            // lblSQLtable
            // 
            this.lblSQLtable.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lblSQLtable.Location = new System.Drawing.Point(34, 5);
            this.lblSQLtable.Name = "lblSQLtable";
            this.lblSQLtable.Size = new System.Drawing.Size(152, 13);
            this.lblSQLtable.TabIndex = 8;
            // 
            // labelControl14
            // 
            this.labelControl14.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.labelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl14.Location = new System.Drawing.Point(365, 184);
            this.labelControl14.Name = "labelControl14";
            this.labelControl14.Size = new System.Drawing.Size(173, 39);
            this.labelControl14.TabIndex = 7;
            this.labelControl14.Text = "You may map a CSV field to multiple table fields if required.";
            // 
            // btnMap
            // 
            this.btnMap.Image = global::NorlaVio.Import.Properties.Resources.nextover;
            this.btnMap.Location = new System.Drawing.Point(409, 95);
            this.btnMap.Name = "btnMap";
            this.btnMap.Size = new System.Drawing.Size(34, 30);
            this.btnMap.TabIndex = 6;
            this.btnMap.Click += new System.EventHandler(this.btnMap_Click);
            // 
            // xdgMap
            // 
            this.xdgMap.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left)));
            this.xdgMap.EmbeddedNavigator.Buttons.Append.Visible = false;
            this.xdgMap.EmbeddedNavigator.Buttons.CancelEdit.Visible = false;
            this.xdgMap.EmbeddedNavigator.Buttons.Edit.Visible = false;
            this.xdgMap.EmbeddedNavigator.Buttons.EndEdit.Visible = false;
            this.xdgMap.EmbeddedNavigator.Buttons.First.Visible = false;
            this.xdgMap.EmbeddedNavigator.Buttons.Last.Visible = false;
            this.xdgMap.EmbeddedNavigator.Buttons.NextPage.Visible = false;
            this.xdgMap.EmbeddedNavigator.Buttons.PrevPage.Visible = false;
            this.xdgMap.EmbeddedNavigator.ButtonClick += new DevExpress.XtraEditors.NavigatorButtonClickEventHandler(this.xdgMap_EmbeddedNavigator_ButtonClick);
            this.xdgMap.Location = new System.Drawing.Point(594, 31);
            this.xdgMap.MainView = this.gvwMap;
            this.xdgMap.Name = "xdgMap";
            this.xdgMap.Size = new System.Drawing.Size(281, 371);
            this.xdgMap.TabIndex = 5;
            this.xdgMap.UseEmbeddedNavigator = true;
            this.xdgMap.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwMap});
            // 
            // gvwMap
            // 
            this.gvwMap.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.gvwMap.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvwMap.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwMap.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwMap.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwMap.ColumnPanelRowHeight = 20;
            this.gvwMap.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwMap.GridControl = this.xdgMap;
            this.gvwMap.Name = "gvwMap";
            this.gvwMap.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.True;
            this.gvwMap.OptionsView.ColumnAutoWidth = false;
            this.gvwMap.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwMap.OptionsView.EnableAppearanceOddRow = true;
            this.gvwMap.OptionsView.ShowDetailButtons = false;
            this.gvwMap.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never;
            this.gvwMap.OptionsView.ShowGroupExpandCollapseButtons = false;
            this.gvwMap.OptionsView.ShowGroupPanel = false;
            // 
            // xdg
            // 
            this.xdg.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left)));
            this.xdg.Location = new System.Drawing.Point(15, 31);
            this.xdg.MainView = this.gvw;
            this.xdg.Name = "xdg";
            this.xdg.Size = new System.Drawing.Size(279, 371);
            this.xdg.TabIndex = 3;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.gvw.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 20;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.gridColumn1,
            this.gridColumn2,
            this.gridColumn3});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            styleFormatCondition2.Appearance.BackColor = System.Drawing.Color.Yellow;
            styleFormatCondition2.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            styleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
            styleFormatCondition2.Appearance.Options.UseBackColor = true;
            styleFormatCondition2.Appearance.Options.UseFont = true;
            styleFormatCondition2.Appearance.Options.UseForeColor = true;
            styleFormatCondition2.ApplyToRow = true;
            styleFormatCondition2.Column = this.gridColumn3;
            styleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal;
            styleFormatCondition2.Value1 = true;
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
            styleFormatCondition2});
            this.gvw.GridControl = this.xdg;
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsBehavior.ReadOnly = true;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.ShowDetailButtons = false;
            this.gvw.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never;
            this.gvw.OptionsView.ShowGroupExpandCollapseButtons = false;
            this.gvw.OptionsView.ShowGroupPanel = false;
            this.gvw.Click += new System.EventHandler(this.gvw_Click);
            // 
            // gridColumn1
            // 
            this.gridColumn1.Caption = "Data Type";
            this.gridColumn1.FieldName = "DataType";
            this.gridColumn1.Name = "gridColumn1";
            this.gridColumn1.Visible = true;
            this.gridColumn1.VisibleIndex = 1;
            this.gridColumn1.Width = 106;
            // 
            // chkAutoMap
            // 
            this.chkAutoMap.Location = new System.Drawing.Point(416, 64);
            this.chkAutoMap.Name = "chkAutoMap";
            this.chkAutoMap.Properties.Caption = "Auto-map all fields";
            this.chkAutoMap.Size = new System.Drawing.Size(131, 19);
            this.chkAutoMap.TabIndex = 1;
            this.chkAutoMap.CheckedChanged += new System.EventHandler(this.chkAutoMap_CheckedChanged);
            // 
            // cbCSV
            // 
            this.cbCSV.Location = new System.Drawing.Point(305, 31);
            this.cbCSV.Name = "cbCSV";
            this.cbCSV.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cbCSV.Properties.DropDownRows = 20;
            this.cbCSV.Properties.PopupSizeable = true;
            this.cbCSV.Size = new System.Drawing.Size(283, 20);
            this.cbCSV.TabIndex = 0;
            this.cbCSV.SelectedIndexChanged += new System.EventHandler(this.cbCSV_SelectedIndexChanged);
            // 
            // wizardPageOptions
            // 
            this.wizardPageOptions.Controls.Add(this.btnLogFile);
            this.wizardPageOptions.Controls.Add(this.chkLog);
            this.wizardPageOptions.Controls.Add(this.chkAppendNew);
            this.wizardPageOptions.Controls.Add(this.chkOverWrite);
            this.wizardPageOptions.Controls.Add(this.chkDeleteExisting);
            this.wizardPageOptions.Name = "wizardPageOptions";
            this.wizardPageOptions.Size = new System.Drawing.Size(900, 409);
            this.wizardPageOptions.Text = "Import Options";
            // 
            // btnLogFile
            // 
            this.btnLogFile.Location = new System.Drawing.Point(95, 176);
            this.btnLogFile.Name = "btnLogFile";
            this.btnLogFile.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.btnLogFile.Size = new System.Drawing.Size(541, 20);
            this.btnLogFile.TabIndex = 1;
            this.btnLogFile.Visible = false;
            // 
            // chkLog
            // 
            this.chkLog.Location = new System.Drawing.Point(95, 150);
            this.chkLog.Name = "chkLog";
            this.chkLog.Properties.Caption = "Write to log file";
            this.chkLog.Size = new System.Drawing.Size(230, 19);
            this.chkLog.TabIndex = 0;
            this.chkLog.Visible = false;
            this.chkLog.CheckedChanged += new System.EventHandler(this.chkLog_CheckedChanged);
            // 
            // chkAppendNew
            // 
            this.chkAppendNew.Location = new System.Drawing.Point(95, 110);
            this.chkAppendNew.Name = "chkAppendNew";
            this.chkAppendNew.Properties.Caption = "Append new records.";
            this.chkAppendNew.Size = new System.Drawing.Size(230, 19);
            this.chkAppendNew.TabIndex = 0;
            this.chkAppendNew.Visible = false;
            // 
            // chkOverWrite
            // 
            this.chkOverWrite.Location = new System.Drawing.Point(95, 73);
            this.chkOverWrite.Name = "chkOverWrite";
            this.chkOverWrite.Properties.Caption = "Over-write any matching records";
            this.chkOverWrite.Size = new System.Drawing.Size(230, 19);
            toolTipTitleItem3.Text = "Over-writing existing records";
            toolTipItem2.LeftIndent = 6;
            toolTipItem2.Text = resources.GetString("toolTipItem2.Text");
            toolTipTitleItem4.LeftIndent = 6;
            toolTipTitleItem4.Text = resources.GetString("toolTipTitleItem4.Text");
            superToolTip2.Items.Add(toolTipTitleItem3);
            superToolTip2.Items.Add(toolTipItem2);
            superToolTip2.Items.Add(toolTipSeparatorItem2);
            superToolTip2.Items.Add(toolTipTitleItem4);
            this.chkOverWrite.SuperTip = superToolTip2;
            this.chkOverWrite.TabIndex = 0;
            this.chkOverWrite.EditValueChanged += new System.EventHandler(this.chkOverWrite_EditValueChanged);
            // 
            // chkDeleteExisting
            // 
            this.chkDeleteExisting.Location = new System.Drawing.Point(95, 39);
            this.chkDeleteExisting.Name = "chkDeleteExisting";
            this.chkDeleteExisting.Properties.Caption = "Delete all existing records first, otherwise ADD to existing records (may create " +
    "duplicates)";
            this.chkDeleteExisting.Size = new System.Drawing.Size(488, 19);
            this.chkDeleteExisting.TabIndex = 0;
            this.chkDeleteExisting.CheckedChanged += new System.EventHandler(this.chkDeleteExisting_CheckedChanged);
            // 
            // wizardPage7
            // 
            this.wizardPage7.Controls.Add(this.pbImport);
            this.wizardPage7.Controls.Add(this.labelControl7);
            this.wizardPage7.Name = "wizardPage7";
            this.wizardPage7.Size = new System.Drawing.Size(900, 409);
            this.wizardPage7.Text = "Ready to Import!";
            // 
            // pbImport
            // 
            this.pbImport.Location = new System.Drawing.Point(116, 181);
            this.pbImport.Name = "pbImport";
            this.pbImport.Size = new System.Drawing.Size(651, 18);
            this.pbImport.TabIndex = 2;
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(223, 114);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(247, 13);
            this.labelControl7.TabIndex = 0;
            this.labelControl7.Text = "Click the \'Next\' button to commence importing data.";
            // 
            // ofdCSV
            // 
            this.ofdCSV.DefaultExt = "csv";
            this.ofdCSV.SupportMultiDottedExtensions = true;
            this.ofdCSV.Title = "CSV Import file";
            // 
            // sfdLogFile
            // 
            this.sfdLogFile.DefaultExt = "log";
            // 
            // ImportWiz
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(960, 571);
            this.ControlBox = false;
            this.Controls.Add(this.wizardControl);
            this.Name = "ImportWiz";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ImportWiz";
            this.Load += new System.EventHandler(this.ImportWiz_Load);
            ((System.ComponentModel.ISupportInitialize)(this.wizardControl)).EndInit();
            this.wizardControl.ResumeLayout(false);
            this.welcomeWizardPage1.ResumeLayout(false);
            this.welcomeWizardPage1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimeCardMigration.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picExclamation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkHeader.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnImportFile.Properties)).EndInit();
            this.completionWizardPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.txtImportedNum.Properties)).EndInit();
            this.wizardPageSQL.ResumeLayout(false);
            this.wizardPageSQL.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkSingleCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.rgImportTables.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPassword.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUsername.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDatabaseName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSQLServer.Properties)).EndInit();
            this.wizardPageMapping.ResumeLayout(false);
            this.wizardPageMapping.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgMap)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwMap)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoMap.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbCSV.Properties)).EndInit();
            this.wizardPageOptions.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.btnLogFile.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLog.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAppendNew.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOverWrite.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDeleteExisting.Properties)).EndInit();
            this.wizardPage7.ResumeLayout(false);
            this.wizardPage7.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pbImport.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTables)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsMappings)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion
    }
}
