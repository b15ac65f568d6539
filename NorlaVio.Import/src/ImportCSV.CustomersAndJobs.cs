/*
 * Imports customer, client, equipment and job records from comma-separated text files into the
 * business tables, driven by toolbar buttons on this form. Each import method opens the file
 * chosen in openFileDialogSIMS into the shared reader field srSIMS and resets the progress bar. It
 * can delete every existing row of its table after a confirmation, skips an optional header line,
 * then reads lines up to a fixed cap, splitting each on commas and saving through the static Find,
 * FindBy and Save calls. The loop stops early once Peek reports the end of the file, and the
 * method then reports a count and closes the reader. After each import the button handler calls
 * RefreshData, which reloads the customer count, stock categories and employees.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.Import
{
    public partial class ImportCSV : DevExpress.XtraEditors.XtraForm
    {
        #region Form Functions

        /// <summary>
        /// Runs once when the form opens, so the counter and the stock-category and employee
        /// bindings are filled before any import starts.
        /// </summary>
        private void ImportCSV_Load(object sender, EventArgs e)
        {
            RefreshData();
        }

        /// <summary>
        /// Reloads the data shown outside the import grids; every button handler calls it after an
        /// import so these values take in the rows just saved.
        /// </summary>
        private void RefreshData()
        {
            var xL = Customers.Find();

            // nCounter holds the number of customers that Customers.Find returned, counted after
            // each import and not just at load time.
            nCounter = xL.Count;

            var sc = ProductCategorys.Find();
            bsStockCat.DataSource = sc;

            // The employee list is kept in the emps field as well as bound to bsEmployees, so
            // other code in the class can read the same list that is on screen.
            emps = Employees.Find();
            bsEmployees.DataSource = emps;
        }

        #endregion

        #region Button Events

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Imports customers from the file chosen in the MIS dialog, with no Yes/No confirmation
        /// before the import starts.
        /// </summary>
        private void btnMISImport_Click(object sender, EventArgs e)
        {
            if (openFileDialogMIS.ShowDialog() == DialogResult.OK)
            {
                // GetCustomerData always reads openFileDialogSIMS.FileName, so the chosen path is
                // copied into that dialog first; without this copy the import would open whatever
                // file the SIMS dialog last held.
                openFileDialogSIMS.FileName = openFileDialogMIS.FileName;
                GetCustomerData();
                RefreshData();
            }
        }

        /// <summary>
        /// Runs the client import right after a file is picked, with no confirmation, then binds
        /// the customers grid to the reader object that srSIMS now holds.
        /// </summary>
        private void btnImportClients_ItemClick(object sender,
                                                DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (openFileDialogSIMS.ShowDialog() == DialogResult.OK)
            {
                GetClientData();
                xdgCustomers.DataSource = srSIMS;
                RefreshData();
            }
        }

        private void btnImportCustomers_ItemClick(object sender,
                                                  DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The customers grid is brought forward before the file dialog opens, so it is already
            // the visible grid while the import runs.
            xdgCustomers.BringToFront();
            if (openFileDialogSIMS.ShowDialog() == DialogResult.OK)
            {
                // Button2 is the default, so pressing Enter on this prompt answers No and nothing
                // is imported.
                if (MessageBox.Show("Are you sure you want to import Customer data?",
                                    "Are you sure",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question,
                                    MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    GetCustomerData();
                    xdgCustomers.DataSource = srSIMS;
                    RefreshData();
                }
            }
        }

        /// <summary>
        /// Equipment import: same order as the customer handler, meaning show the grid, pick the
        /// file, confirm with No as the default, import, bind the grid, then refresh.
        /// </summary>
        private void btnImportEquipment_ItemClick(object sender,
                                                  DevExpress.XtraBars.ItemClickEventArgs e)
        {
            xdgEquip.BringToFront();
            if (openFileDialogSIMS.ShowDialog() == DialogResult.OK)
            {
                if (MessageBox.Show
                    ("Are you sure you want to import Equipment data?",
                     "Are you sure",
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question,
                     MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    GetEquipData();
                    xdgEquip.DataSource = srSIMS;
                    RefreshData();
                }
            }
        }

        /// <summary>
        /// Job import; the dialog result is kept in x and tested afterwards, which behaves the same
        /// as testing it inline.
        /// </summary>
        private void btnImportJobs_ItemClick(object sender,
                                             DevExpress.XtraBars.ItemClickEventArgs e)
        {
            xdgJobs.BringToFront();
            DialogResult x = openFileDialogSIMS.ShowDialog();

            if (x == DialogResult.OK)
            {
                if (MessageBox.Show
                    ("Are you sure you want to import Job data?",
                     "Are you sure",
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question,
                     MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    GetJobData();
                    xdgJobs.DataSource = srSIMS;
                    RefreshData();
                }
            }
        }

        /// <summary>
        /// Stock import; this prompt uses the chosen file name as its caption instead of "Are you
        /// sure".
        /// </summary>
        private void btnImportStock_ItemClick(object sender,
                                              DevExpress.XtraBars.ItemClickEventArgs e)
        {
            xdgStock.BringToFront();
            if (openFileDialogSIMS.ShowDialog() == DialogResult.OK)
            {
                if (MessageBox.Show
                    ("Are you sure you want to import stock data?",
                     openFileDialogSIMS.FileName,
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question,
                     MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    GetStockData();
                    xdgStock.DataSource = srSIMS;
                    RefreshData();
                }
            }
        }

        /// <summary>
        /// Project import; as with stock, the prompt caption shows the file name so the user can
        /// check it before answering.
        /// </summary>
        private void btnImportProjects_ItemClick(object sender,
                                                 DevExpress.XtraBars.ItemClickEventArgs e)
        {
            xdgProjects.BringToFront();
            if (openFileDialogSIMS.ShowDialog() == DialogResult.OK)
            {
                if (MessageBox.Show
                    ("Are you sure you want to import Project data?",
                     openFileDialogSIMS.FileName,
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question,
                     MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    GetProjectData();
                    xdgProjects.DataSource = srSIMS;
                    RefreshData();
                }
            }
        }
        #endregion

        #region Import Data

        /// <summary>
        /// Imports client rows as Customer records. Each row needs at least 28 fields and a
        /// non-blank company in column 2. Column 0 is the account code, and the customer code is
        /// built from the company name and that number. Every row that passes is saved as a new
        /// Customer; no lookup for an existing match is made. Up to 5000 lines are read.
        /// </summary>
        private void GetClientData()
        {
            string strTextLine;
            int lineCounter = 0;
            int id = 0;

            // The reader is opened here and closed only after the message at the end, so an
            // exception part-way through leaves srSIMS open.
            srSIMS = new StreamReader(openFileDialogSIMS.FileName);
            xdgCustomers.DataSource = srSIMS;

            pbImport.Position = 0;
            pbImport.Properties.Step = 1;
            pbImport.Properties.PercentView = true;
            pbImport.Properties.Minimum = 0;
            // The bar goes from 0 to 1000 with one step per line read, while the loop may read up
            // to 5000 lines.
            pbImport.Properties.Maximum = 1000;

            // The current customer list is loaded before the delete prompt, and the delete loop
            // below walks this list.
            customers = Customers.Find();
            bsCustomers.DataSource = customers;

            // Deletion needs both the Delete checkbox ticked and a Yes answer; answering No keeps
            // the existing rows, and the import still goes on.
            if (chkDelete.CheckState == CheckState.Checked)
            {
                if (MessageBox.Show
                    ("This operation will clear the Customer. Do you want to continue?",
                     "Warning",
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    foreach (Customer c in customers)
                    {
                        Customers.Delete(c);
                    }
                }
            }

            // When the Header box is ticked, the first line is read and discarded so it is never
            // parsed as data.
            if (chkHeader.Checked)
                strTextLine = srSIMS.ReadLine();

            // Each pass reads one line. Empty lines still count toward the 5000 cap, but rows
            // skipped by the continue below do not.
            while (lineCounter < 5000)
            {
                strTextLine = srSIMS.ReadLine();
                if (!string.IsNullOrEmpty(strTextLine))
                {
                    // The split is done on every comma, so each column index below counts the
                    // commas in the raw line.
                    string[] lines = strTextLine.Split(new[] { ',' });
                    // Rows with fewer than 28 fields or no company are skipped, as GetCustomerData
                    // skips its short rows and rows with no company.
                    if (lines.Length < 28 || lines[2].Trim() == string.Empty)
                        continue;

                    cDebtorID = lines[0];
                    cCompany = lines[2];

                    // Convert.ToInt32 throws on a non-numeric account code, and the exception
                    // leaves this method, ending the import at that row.
                    id = Convert.ToInt32(cDebtorID);
                    var cust = new Customer();
                    cust.AccountCode = cDebtorID;
                    // Spaces are removed before the first character is taken; the company column
                    // is not empty here.
                    string custCode = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveSpaces(lines[2].Trim());
                    // Built from the first character of the space-stripped company name and the
                    // numeric ID. For example, company "Acme Tools" with account "1042" gives
                    // "A1042", and account "0042" gives "A42", because the number is parsed first.
                    cust.CustCode = custCode.Substring(0, 1) + id.ToString();
                    cust.Active = true;
                    cust.MainName = lines[2].Trim();
                    cust.Company = lines[2].Trim();
                    cust.Addr1 = lines[6].Trim();
                    cust.Addr2 = lines[7].Trim();
                    cust.Suburb = lines[8].Trim();
                    cust.State = lines[9].Trim();
                    cust.PostCode = lines[10].Trim();
                    cust.Country = lines[27].Trim();
                    cust.WorkPhone = lines[4].Trim();
                    cust.Fax = lines[14].Trim();
                    cust.Surname = lines[3].Trim();
                    // The remaining fields get fixed defaults. Text fields are set to empty
                    // strings and numeric links to 0, with CustType 1, Active and Account true,
                    // and Credit and AccountOnHold false.
                    cust.CustType = 1;
                    cust.Updated = DateTime.Now;
                    cust.Account = true;
                    cust.AccountOnHold = false;
                    cust.ClientCode = string.Empty;
                    cust.ClientID = 0;
                    cust.Comments = string.Empty;
                    cust.Credit = false;
                    cust.CustCategory = 0;
                    cust.Email = string.Empty;
                    cust.Facebook = string.Empty;
                    cust.FirstNames = string.Empty;
                    cust.GLAccount = 0;
                    cust.HomePhone = string.Empty;
                    cust.Initial = string.Empty;
                    cust.International = string.Empty;
                    cust.Latitude = string.Empty;
                    cust.Longtitude = string.Empty;
                    cust.MarketType = 0;
                    cust.Mobile = string.Empty;
                    cust.Notes = string.Empty;
                    cust.Skype = string.Empty;
                    cust.Title = string.Empty;
                    cust.Twitter = string.Empty;
                    cust.UpdateUser = 0;

                    // Save takes the customer by ref, so the object passed in is the one the save
                    // leaves behind.
                    Customers.Save(ref cust);
                    xdgCustomers.RefreshDataSource();
                }

                // lineCounter counts every line that reaches this point, empty ones included, and
                // the final message reports it as the number imported.
                lineCounter++;
                // Peek returns -1 once the reader has no more characters. That int is turned into
                // a string and compared, so the loop ends right after the last line rather than at
                // the cap.
                if (srSIMS.Peek().ToString().Trim() == "-1")
                {
                    break;
                }

                pbImport.PerformStep();
                pbImport.Update();
            }

            // The count shown is lineCounter, which includes empty lines and leaves out rows
            // skipped by the field check.
            MessageBox.Show(lineCounter + " records from " + openFileDialogSIMS.FileName +
                                " have been successfully imported", "Import completed");
            srSIMS.Close();
        }

        /// <summary>
        /// Imports customers and their mailing contacts. A row is taken only when its trimmed text
        /// is at least 40 characters and it splits into at least 40 fields. Column 17 must not be
        /// "Supplier", and columns 0 and 2 must not both be blank. The debtor code in column 0
        /// picks the clientCode and clientID fields. The company in column 2 is matched by main
        /// name and then by address, and matches go to AddCustomer. A row with a non-blank address
        /// in column 6 also saves a contact.
        /// </summary>
        private void GetCustomerData()
        {
            string strTextLine;
            int lineCounter = 0;

            srSIMS = new StreamReader(openFileDialogSIMS.FileName);
            xdgCustomers.DataSource = srSIMS;

            pbImport.Position = 0;
            pbImport.Properties.Step = 1;
            pbImport.Properties.PercentView = true;
            pbImport.Properties.Minimum = 0;
            // The cap for this import is 10000 lines, and the bar maximum matches it.
            pbImport.Properties.Maximum = 10000;

            customers = Customers.Find();
            bsCustomers.DataSource = customers;

            if (chkDelete.CheckState == CheckState.Checked)
            {
                if (MessageBox.Show
                    ("This operation will clear the Customer file. Do you want to continue?",
                     "Warning",
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    foreach (var c in customers)
                    {
                        Customers.Delete(c);
                    }
                    // The clearing is written to the audit log with the current user's ID, and
                    // only when the user confirmed the delete.
                    Utils.UpdateAudit("Customers table cleared during Import", GlobalVars.gintUserID);
                }
            }

            if (chkHeader.Checked)
                strTextLine = srSIMS.ReadLine();

            // Only rows that pass both length checks increment lineCounter, so blank lines and
            // short rows do not count toward the 10000 cap.
            while (lineCounter < 10000)
            {
                Customer customer = null;
                // customer and custID are reset each row, so a contact never picks up the ID of
                // the previous row's duplicate match.
                custID = 0;


                strTextLine = srSIMS.ReadLine();
                if (!string.IsNullOrEmpty(strTextLine))
                {
                    strTextLine = strTextLine.Trim().Replace("\r\n", "; ");
                    if (strTextLine.Length >= 40)
                    {
                        thisLine = strTextLine.Split(new[] { ',' });
                        // The check on 40 or more fields protects every fixed index used below, up
                        // to column 27. For example, a row with 39 commas has 40 fields and
                        // passes.
                        if (thisLine.GetLength(0) >= 40 && thisLine[17] != "Supplier" && !(thisLine[0].Trim() == string.Empty && thisLine[2].Trim() == string.Empty))
                        {
                            debtorCode = thisLine[0];

                            Console.Write(lineCounter);

                            // A blank debtor code uses the fixed pair "C9" / 10435 as clientCode /
                            // clientID.
                            if (string.IsNullOrEmpty(debtorCode.Trim()))
                            {
                                clientCode = "C9";
                                clientID = 10435;
                            }
                            else
                            {
                                // This replaces the customers field with the lookup result;
                                // bsCustomers keeps the list it was bound to earlier.
                                customers = Customers.FindBy(Constants.CustomerFields.AccountCode, debtorCode);

                                if (customers.Count > 0)
                                {
                                    clientCode = customers[0].CustCode;
                                    clientID = customers[0].ID;
                                }
                                else
                                {
                                    // An unknown debtor code falls back to the same fixed pair as
                                    // a blank one, and debtorCode itself is overwritten with
                                    // "000009", which later audit text will show.
                                    debtorCode = "000009";
                                    clientCode = "C9";
                                    clientID = 10435;
                                }
                            }
                            company = thisLine[2];
                            // check to see if the company name has been completed
                            if (!string.IsNullOrEmpty(company.Trim()))
                            {
                                // The company must match MainName for FindBy to return anything,
                                // and only the first match is compared.
                                List<Customer> matches = Customers.FindBy(Constants.CustomerFields.MainName, company);
                                if (matches.Count > 0)
                                {
                                    customer = matches[0];
                                    // Duplicates are detected by joining Addr1 and Suburb, trimmed
                                    // and upper-cased, and comparing with columns 6 and 8 treated
                                    // the same way. For example, "12 Main St" and "Springfield"
                                    // become "12 MAIN STSPRINGFIELD" on both sides, so the row is
                                    // treated as a duplicate.
                                    address = customer.Addr1.Trim().ToUpper()
                                              + customer.Suburb.Trim().ToUpper();
                                    if (address == thisLine[6].Trim().ToUpper()
                                        + thisLine[8].Trim().ToUpper())
                                    {
                                        // duplicated row - same client & address
                                        custID = customer.ID;
                                        doesExist = true;
                                        Utils.UpdateAudit("Data row " + lineCounter + " client already exists: " + debtorCode + " " +
                                            thisLine[2] + " Customer ID: " + customer.ID, GlobalVars.gintUserID);
                                    }
                                    else
                                    {
                                        // client found, but different address
                                        doesExist = false;
                                        // Same company at another address: the matched object is
                                        // reused with its ID set to 0 and passed, together with
                                        // the row counter, to AddCustomer.
                                        customer.ID = 0;
                                        AddCustomer(customer, lineCounter);
                                    }
                                }
                                else
                                {
                                    // new client - add data
                                    doesExist = false;
                                    customer = new Customer();
                                    AddCustomer(customer, lineCounter);
                                }
                                // process contacts
                                if (thisLine[6].Trim() != string.Empty)
                                {
                                    var contact = new Contact();
                                    // custID holds the existing customer's ID after a duplicate
                                    // match. Otherwise it holds whatever value the shared field
                                    // has after AddCustomer, which starts from the 0 set at the
                                    // top of the loop.
                                    contact.CustomerID = custID;
                                    contact.ContactType = "MAIL";

                                    // Each address-type field is trimmed and cut to its first 50
                                    // characters. A 62-character position keeps characters 0 to
                                    // 49, while a 50-character one is kept whole.
                                    if (thisLine[5].Trim().Length > 50)
                                    {
                                        contact.Position =
                                            thisLine[5].Trim().Substring(0, 50);
                                    }
                                    else
                                    {
                                        contact.Position = thisLine[5].Trim();
                                    }
                                    if (thisLine[6].Trim().Length > 50)
                                    {
                                        contact.Addr1 =
                                            thisLine[6].Trim().Substring(0, 50);
                                    }
                                    else
                                    {
                                        contact.Addr1 = thisLine[6].Trim();
                                    }
                                    if (thisLine[7].Trim().Length > 50)
                                    {
                                        contact.Addr2 =
                                            thisLine[7].Trim().Substring(0, 50);
                                    }
                                    else
                                    {
                                        contact.Addr2 = thisLine[7].Trim();
                                    }
                                    if (thisLine[8].Trim().Length > 50)
                                    {
                                        contact.Suburb =
                                            thisLine[8].Trim().Substring(0, 50);
                                    }
                                    else
                                    {
                                        contact.Suburb = thisLine[8].Trim();
                                    }
                                    if (thisLine[9].Trim().Length > 50)
                                    {
                                        contact.State =
                                            thisLine[9].Trim().Substring(0, 50);
                                    }
                                    else
                                    {
                                        contact.State = thisLine[9].Trim();
                                    }
                                    if (thisLine[10].Trim().Length > 50)
                                    {
                                        contact.PostCode =
                                            thisLine[10].Trim().Substring(0, 50);
                                    }
                                    else
                                    {
                                        contact.PostCode = thisLine[10].Trim();
                                    }
                                    if (thisLine[27].Trim().Length > 50)
                                    {
                                        contact.Country =
                                            thisLine[27].Trim().Substring(0, 50);
                                    }
                                    else
                                    {
                                        contact.Country = thisLine[27].Trim();
                                    }

                                    // Column 16 is the surname and column 15 the first names, the
                                    // reverse of their order in the file. Unlike the address
                                    // fields, they are not cut to 50 characters.
                                    contact.Surname = thisLine[16].Trim();
                                    contact.FirstNames = thisLine[15].Trim();
                                    contact.Updated = DateTime.Now;
                                    contact.UpdateUser = GlobalVars.gintUserID;
                                    contact.WorkPhone = string.Empty;
                                    contact.Skype = string.Empty;
                                    contact.Mobile = string.Empty;
                                    contact.LinkedIn = string.Empty;
                                    contact.Twitter = string.Empty;
                                    contact.International = string.Empty;
                                    contact.HomePhone = string.Empty;
                                    contact.Fax = string.Empty;
                                    contact.Facebook = string.Empty;
                                    contact.Email = string.Empty;
                                    contact.Department = string.Empty;
                                    contact.Addr3 = string.Empty;
                                    // The contact is saved by ref, and each qualifying row adds a
                                    // new contact, so re-importing the same file adds contacts
                                    // again.
                                    Contacts.Save(ref contact);
                                }
                            }
                        }
                        else
                        {
                            continue;
                        }
                    }
                    else
                    {
                        continue;
                    }
                    // Reached only by rows that passed the length checks, including rows with a
                    // blank company in column 2, which save nothing.
                    lineCounter++;
                }

                // End-of-file check as in the client import. The continue branches above skip it,
                // but the next ReadLine returns null at the end, and this check then breaks the
                // loop.
                if (srSIMS.Peek().ToString().Trim() == "-1")
                {
                    break;
                }

                pbImport.PerformStep();
                pbImport.Update();
            }

            MessageBox.Show(lineCounter + " records from " + openFileDialogSIMS.FileName +
                                " have been successfully imported", "Import completed");
            srSIMS.Close();
        }

        /// <summary>
        /// Imports equipment keyed on the plant ID in column 0, updating the first existing record
        /// with that ID or creating a new one. Column 1 gives the description and column 2 an
        /// optional location name. Ownership, type and category are fixed values. Each saved row is
        /// audited.
        /// </summary>
        private void GetEquipData()
        {
            string strTextLine;
            int lineCounter = 0;

            srSIMS = new StreamReader(openFileDialogSIMS.FileName);
            xdgEquip.DataSource = srSIMS;

            pbImport.Position = 0;
            pbImport.Properties.Step = 1;
            pbImport.Properties.PercentView = true;
            pbImport.Properties.Minimum = 0;
            pbImport.Properties.Maximum = 10000;

            equipment = Equipments.Find();
            bsEquipment.DataSource = equipment;

            if (chkDelete.CheckState == CheckState.Checked)
            {
                if (MessageBox.Show
                    ("This operation will clear the Equipment file. Do you want to continue?",
                     "Warning",
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    foreach (var c in equipment)
                    {
                        Equipments.Delete(c);
                    }
                    Utils.UpdateAudit("Equipment table cleared during Import", GlobalVars.gintUserID);
                }
            }

            if (chkHeader.Checked)
                strTextLine = srSIMS.ReadLine();

            while (lineCounter < 5000)
            {
                strTextLine = srSIMS.ReadLine();
                if (!string.IsNullOrEmpty(strTextLine))
                {
                    strTextLine = strTextLine.Trim().Replace("\r\n", "; ");
                    // Lines under 10 characters after trimming are skipped and do not count toward
                    // the 5000 cap.
                    if (string.IsNullOrWhiteSpace(strTextLine)
                        || strTextLine.Length < 10)
                    {
                        continue;
                    }
                    
                    thisLine = strTextLine.Split(new[] { ',' });

                    // The key is upper-cased for the lookup, so a match depends on the plant IDs
                    // being stored in upper case.
                    string thisKey = thisLine[0].Trim().ToUpper();
                    if (string.IsNullOrWhiteSpace(thisKey))
                    {
                        continue;
                    }
                    
                    Console.WriteLine(thisKey);

                    if (thisKey != string.Empty)
                    {
                        // FindBy may return several rows; only the first is updated.
                        var selEquip = Equipments.FindBy(Constants.EquipmentFields.PlantID, thisKey);

                        Equipment equip;

                        if (selEquip.Count <= 0)
                        {
                            // A new record stores column 0 exactly as read, untrimmed and in its
                            // original case, not the upper-cased key used for the lookup.
                            equip = new Equipment { PlantID = thisLine[0] };
                            Console.WriteLine("NEW item: " + thisLine[0]);
                        }
                        else
                        {
                            // the record does exist, we must update, not insert
                            equip = selEquip[0];
                            Console.WriteLine("Existing item: " + equip.Descrip);
                        }

                        intEquipID = equip.ID;

                        // Column 1 is read without a field-count check, so a row of 10 or more
                        // characters with no comma throws here. Column 2 below needs at least two
                        // commas.
                        equip.Descrip = thisLine[1].Trim();
                        Console.WriteLine(thisLine[1]);
                        equip.ParentID = 0;
                        // Both client and customer are set to the fixed ID 3536 for every row, new
                        // or updated, and ParentID is reset to 0.
                        equip.ClientID = 3536;
                        equip.CustomerID = 3536;
                        equip.IsVehicle = false;

                        // Column 2 is tested before trimming, so a blank-but-spaced value still
                        // runs the lookup with an empty name. The location changes only when a
                        // name matches; otherwise an existing record keeps its old location.
                        if (!string.IsNullOrEmpty(thisLine[2]))
                        {
                            List<Location> loc =
                                Locations.FindBy(Constants.LocationFields.Name, thisLine[2].Trim());

                            if (loc.Count > 0)
                            {
                                int locID = loc[0].ID;
                                equip.Location = locID;
                            }
                        }

                        // EquipType 5 and EquipCategory 11 are written for every row, overwriting
                        // any values an existing record had.
                        equip.EquipType = 5;
                        equip.EquipCategory = 11;

                        Equipments.Save(ref equip);
                        // intEquipID is read again after Save, which takes the entity by ref, so
                        // it holds the ID as the save leaves it rather than the 0 of a new record.
                        intEquipID = equip.ID;

                        Utils.UpdateAudit("Imported EQUIP: " + lineCounter + " " + thisKey, GlobalVars.gintUserID);
                    }
                    lineCounter++;
                }

                if (srSIMS.Peek().ToString().Trim() == "-1")
                {
                    break;
                }

                pbImport.PerformStep();
                pbImport.Update();
                // The full equipment list is fetched again and rebound after every line, so the
                // grid shows each saved row during the import.
                equipment = Equipments.Find();
                bsEquipment.DataSource = equipment;
            }

            MessageBox.Show(lineCounter + " records from " + openFileDialogSIMS.FileName +
                                " have been successfully imported", "Import completed");
            srSIMS.Close();
        }

        /// <summary>
        /// Imports jobs, one per line of 20 or more characters. Each job starts from fixed
        /// defaults. Columns that name a status, type, employee, equipment, response or cause are
        /// looked up and replaced by the matching record's ID. The job number comes from the row
        /// counter, and every saved job is audited with the machine serial from column 13.
        /// </summary>
        private void GetJobData()
        {
            string strTextLine;
            // The counter starts at 1, so the loop runs at most 999 times, and the final message
            // reports one more than the number of lines processed.
            int lineCounter = 1;
            int jcount = 1;
            
            string machineSerial = string.Empty;
            string machineDescrip = string.Empty;

            srSIMS = new StreamReader(openFileDialogSIMS.FileName);
            xdgJobs.DataSource = srSIMS;

            pbImport.Position = 0;
            pbImport.Properties.Step = 1;
            pbImport.Properties.PercentView = true;
            pbImport.Properties.Minimum = 0;
            pbImport.Properties.Maximum = 10000;

            jobs = Jobs.Find();
            bsJobs.DataSource = jobs;

            if (chkDelete.CheckState == CheckState.Checked)
            {
                if (MessageBox.Show
                    ("This operation will clear the Job file. Do you want to continue?",
                     "Warning",
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    foreach (var j in jobs)
                    {
                        Jobs.Delete(j);
                    }
                    Utils.UpdateAudit("Jobs table cleared during Import", GlobalVars.gintUserID);
                }
            }

            if (chkHeader.Checked)
                strTextLine = srSIMS.ReadLine();

            // lineCounter increases on every pass that is not skipped by the short-line continue,
            // including passes for empty lines.
            while (lineCounter < 1000)
            {
                // Convert.ToDateTime with null gives DateTime.MinValue, so newDate starts each row
                // at that value.
                DateTime newDate = Convert.ToDateTime(null);

                machineSerial = string.Empty;
                machineDescrip = string.Empty;

                strTextLine = srSIMS.ReadLine();

                if (!string.IsNullOrEmpty(strTextLine))
                {
                    strTextLine = strTextLine.Trim().Replace("\r\n", "; ");
                    if (strTextLine.Length >= 20)
                    {
                        // The highest fixed column read below is 22, so a row of 20 or more
                        // characters with fewer than 23 fields throws an index exception.
                        thisLine = strTextLine.Split(new[] { ',' });
                        machineSerial = thisLine[13];
                        machineDescrip = thisLine[4].Trim().Replace("\r\n", "; ");

                        // The machine is found by matching column 13 against PlantID, and the
                        // first match is used.
                        var machine =
                            Equipments.FindBy(Constants.EquipmentFields.PlantID, machineSerial);
                        bool machineFound;
                        Equipment eq;
                        if (machine.Count > 0)
                        {
                            eq = machine[0];
                            machineFound = true;
                        }
                        else
                        {
                            // A message box appears for each row whose serial is not found, and eq
                            // becomes whatever FindByID(0) returns.
                            MessageBox.Show("No Equipment ID found for this job.", thisLine[13]);
                            eq = Equipments.FindByID(0);
                            machineFound = false;
                        }

                        Console.WriteLine(lineCounter + " " + machineSerial + " " + machineFound);

                        // Every job starts with ID 1 for the linked people, client and customer,
                        // and with MinValue for every date. Later steps overwrite some of these
                        // from the row.
                        var j = new Job();
                        j.AllocatedTo = 1;
                        j.Cause = 1;
                        j.Charge = 1;
                        j.ClientContactID = 1;
                        j.CustomerID = 1;
                        j.ClientID = 1;
                        j.ClientJobNum = string.Empty;
                        j.ClientNotified = Convert.ToDateTime(null);
                        j.CustApproved = Convert.ToDateTime(null);
                        j.CustContactID = 1;
                        j.CustJobNum = string.Empty;
                        j.CustNotified = Convert.ToDateTime(null);
                        j.CustomerSatisfaction = 0;
                        j.Department = 1;

                        if (machineFound)
                        {
                            // When the machine is found, the job takes the column-4 text.
                            // Otherwise it gets a generated text naming the serial.
                            j.Descrip = machineDescrip;
                        }
                        else
                        {
                            j.Descrip = "Job for machine Serial#: " + machineSerial + " imported from Excel.";
                        }

                        // DueDate, JobCompleted and Repaired take newDate as it stands here, which
                        // is DateTime.MinValue from the top of the loop.
                        j.DueDate = newDate;
                        j.EquipmentIn = Convert.ToDateTime(null);
                        j.InvoiceRaised = Convert.ToDateTime(null);
                        j.FTF = true;
                        j.JobBookmark = false;
                        j.JobComments = string.Empty;
                        j.JobCompleted = newDate;
                        j.JobIn = Convert.ToDateTime(null);
                        j.JobNotes = string.Empty;
                        // The job number is the literal "2012" joined to the counter. Row 7 gives
                        // "20127", and row 12 gives "201212".
                        j.JobNum = "2012" + lineCounter;
                        j.JobType = 1;
                        j.JobStatus = 1;
                        j.Latitude = "0";
                        j.Longtitude = "0";
                        j.Location = 1;
                        j.ParentJob = 0;
                        j.PickedUp = Convert.ToDateTime(null);
                        j.Quoted = Convert.ToDateTime(null);
                        j.QuoteNum = string.Empty;
                        j.Repaired = newDate;
                        j.Response = 1;
                        j.SafetyNotes = string.Empty;
                        j.SchedMaintJob = true;
                        j.SerialNum = eq.ID;
                        j.SiteAddress = string.Empty;
                        j.SiteContact = string.Empty;
                        j.SLAJob = false;
                        j.Supervisor = 1;
                        j.TakenBy = 1;
                        j.Tech2 = 1;
                        j.Updated = DateTime.Today;
                        j.UpdateUser = "Excel Import";                       

                        // Lookup pattern used for columns 3, 5, 8, 9, 10, 13, 14 and 22. A
                        // non-empty value that matches takes the first record's ID. A non-empty
                        // value with no match keeps the default set above, usually 1. An empty
                        // value sets 0.
                        if (!string.IsNullOrEmpty(thisLine[3]))
                        {
                            var step = NorlaVio.BusinessLogicLayer.JobStatuses.FindBy(Constants.JobStatusesFields.JobStatus, thisLine[3]);

                            if (step.Count > 0)
                            {
                                int iSteps = step[0].ID;
                                j.JobStatus = iSteps;
                            }
                        }
                        else
                        {
                            j.JobStatus = 0;
                        }

                        if (!string.IsNullOrEmpty(thisLine[5]))
                        {
                            var type = JobTypes.FindBy(Constants.JobTypeFields.Description, thisLine[5]);

                            if (type.Count > 0)
                            {
                                int iType = type[0].ID;
                                j.JobType = iType;
                            }
                        }
                        else
                        {
                            j.JobType = 0;
                        }

                        if (!string.IsNullOrEmpty(thisLine[8]))
                        {
                            // Columns 8, 9 and 10 are matched on the employee AKA field and fill
                            // TakenBy, AllocatedTo and Tech2 in that order.
                            var emp = Employees.FindBy(Constants.EmployeeFields.AKA, thisLine[8]);

                            if (emp.Count > 0)
                            {
                                int emp1 = emp[0].ID;
                                j.TakenBy = emp1;
                            }
                        }
                        else
                        {
                            j.TakenBy = 0;
                        }

                        if (!string.IsNullOrEmpty(thisLine[9]))
                        {
                            var emp = Employees.FindBy(Constants.EmployeeFields.AKA, thisLine[9]);

                            if (emp.Count > 0)
                            {
                                int emp1 = emp[0].ID;
                                j.AllocatedTo = emp1;
                            }
                        }
                        else
                        {
                            j.AllocatedTo = 0;
                        }

                        if (!string.IsNullOrEmpty(thisLine[10]))
                        {
                            var tech2 = Employees.FindBy(Constants.EmployeeFields.AKA, thisLine[10]);

                            if (tech2.Count > 0)
                            {
                                int iTech2ID = tech2[0].ID;
                                j.Tech2 = iTech2ID;
                            }
                        }
                        else
                        {
                            j.Tech2 = 0;
                        }

                        // Site address and contact are copied as read, untrimmed, replacing the
                        // empty defaults.
                        j.SiteAddress = thisLine[11];
                        j.SiteContact = thisLine[12];

                        // The serial is looked up again here. A match sets SerialNum, a blank
                        // column 13 sets 0, and an unmatched serial keeps the ID taken from eq
                        // above.
                        if (!string.IsNullOrEmpty(thisLine[13]))
                        {
                            var eqp = Equipments.FindBy(Constants.EquipmentFields.PlantID, thisLine[13]);

                            if (eqp.Count > 0)
                            {
                                int iEquipId = eqp[0].ID;
                                j.SerialNum = iEquipId;
                            }
                        }
                        else
                        {
                            j.SerialNum = 0;
                        }

                        if (!string.IsNullOrEmpty(thisLine[14]))
                        {
                            var resp = JobResponses.FindBy(Constants.JobResponseFields.ResponseName, thisLine[14]);

                            if (resp.Count > 0)
                            {
                                int iResponseID = resp[0].ID;
                                j.Response = iResponseID;
                            }
                        }
                        else
                        {
                            j.Response = 0;
                        }

                        if (DateTime.TryParse(thisLine[15], out newDate))
                        {
                            newDate = Convert.ToDateTime(thisLine[15]);
                        }
                        else
                        {
                            newDate = Convert.ToDateTime(null);
                        }

                        if (!string.IsNullOrEmpty(thisLine[22]))
                        {
                            var cause = NorlaVio.BusinessLogicLayer.JobCauses.FindBy(Constants.JobCauseFields.Description, thisLine[22]);

                            if (cause.Count > 0)
                            {
                                int iCauseID = cause[0].ID;
                                j.Cause = iCauseID;
                            }
                        }
                        else
                        {
                            j.Cause = 0;
                        }

                        // Convert.ToBoolean accepts only "True" or "False", ignoring case and
                        // surrounding spaces. Any other non-empty text throws FormatException. An
                        // empty value leaves FTF at its default of true.
                        if (!string.IsNullOrEmpty(thisLine[FTF]))
                        {
                            j.FTF = Convert.ToBoolean(thisLine[FTF]);
                        }

                        // Department, Location and CustContactID are set to 1 again after the
                        // lookups, so these three are always 1.
                        j.Department = 1;
                        j.Location = 1;
                        j.CustContactID = 1;
                        j.JobComments = thisLine[JCOMMENTS];

                        // Save takes the job by ref. Jobs are always created, never matched
                        // against existing ones, so re-running an import adds the jobs again.
                        Jobs.Save(ref j);

                        Utils.UpdateAudit("Imported Data row: " + lineCounter + " " + machineSerial + "(Machine Found: " + machineFound + ") JobNum: A" + jcount, GlobalVars.gintUserID);
                    }
                    else
                    {
                        continue;
                    }
                }

                // This check also runs for empty lines, so an empty line at the very end still
                // ends the loop.
                if (srSIMS.Peek().ToString().Trim() == "-1")
                {
                    break;
                }

                pbImport.PerformStep();
                pbImport.Update();
                // The full job list is reloaded and rebound on every pass, including passes where
                // nothing was saved.
                jobs = Jobs.Find();
                bsJobs.DataSource = jobs;
                lineCounter++;
            }

            MessageBox.Show(lineCounter + " records from " + openFileDialogSIMS.FileName +
                            " have been successfully imported", "Import completed");
            srSIMS.Close();
        }

        #endregion
    }
}
