/*
 * Imports comma-separated rows from the file chosen in openFileDialogSIMS into projects (with
 * their contacts), employees and stock items, and fills a customer record from an already split
 * row. Each import method follows the same path. It opens srSIMS on the chosen file and resets
 * pbImport. It loads and binds the current records, and deletes them first if chkDelete is checked
 * and the user answers Yes. It drops one header line when chkHeader is checked, then reads line by
 * line until Peek reports end of file or a row cap is reached. Rows are split on every comma with
 * no quote handling, so fields are found by position. Form fields such as srSIMS, thisLine,
 * custID, nCounter and catID carry state between these methods and the event handlers.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.Import
{
    public partial class ImportCSV : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Creates a contact and a project from each row. The contact comes from column 6 (name)
        /// and column 7 (mobile); the project is keyed by column 0 and built from the other
        /// columns. A project number that already exists is left as it is.
        /// </summary>
        private void GetProjectData()
        {
            string line;

            int n = 0;
            srSIMS = new System.IO.StreamReader(openFileDialogSIMS.FileName);
            xdgProjects.DataSource = srSIMS;
            pbImport.Position = 0;
            pbImport.Properties.Step = 1;
            pbImport.Properties.PercentView = true;
            pbImport.Properties.Minimum = 0;
            // The bar's Maximum is 1000 while the loop allows 5000 rows, so after 1000 rows the
            // step count is past Maximum.
            pbImport.Properties.Maximum = 1000;

            // The same list is bound to the grid and walked for deletion below, so it holds the
            // records as they were before the import.
            var projects = NorlaVio.BusinessLogicLayer.Projects.Find();
            bsProjects.DataSource = projects;

            // Answering No only skips the deletion; the import still runs and adds to the existing
            // projects.
            if (chkDelete.CheckState == System.Windows.Forms.CheckState.Checked)
            {
                if (System.Windows.Forms.MessageBox.Show("This operation will clear the Projects. Do you want to continue?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    foreach (var proj in projects)
                    {
                        NorlaVio.BusinessLogicLayer.Projects.Delete(proj);
                    }
                }
            }

            // The header line is read and thrown away so it is not parsed as data.
            if (chkHeader.Checked)
            {
                line = srSIMS.ReadLine();
            }

            // n counts every line read after the header, blank ones included, and reading stops
            // after 5000 lines even if the file holds more.
            while (n < 5000)
            {
                // custID is a form field; AddCustomer sets it, and it is reset to 0 here for each
                // row.
                custID = 0;
                line = srSIMS.ReadLine();
                if (!String.IsNullOrEmpty(line))
                {
                    // Columns 0 to 16 are read, so a non-blank line with fewer than 17 fields
                    // throws IndexOutOfRangeException and ends the import. A comma inside a value
                    // shifts every later column.
                    string[] parts = line.Split(',');

                    // Check Contact is recorded
                    var newContact = new NorlaVio.BusinessEntities.Contact();

                    string FirstName = String.Empty;
                    string LastName = String.Empty;
                    // The space is searched in the trimmed name, and the Substring calls below
                    // work on the same trimmed text. LastName is trimmed, e.g. "Jo Smith" gives
                    // "Jo" and "Smith".
                    int nSpace = parts[6].Trim().IndexOf(" ");
                    // nSpace must be above 1, so a one-letter first name such as "J Smith" (space
                    // at 1) is not split: FirstName gets the whole untrimmed field and LastName
                    // stays empty, so a new contact is always created for it.
                    if (nSpace > 1)
                    {
                        FirstName = parts[6].Trim().Substring(0, nSpace);
                        LastName = parts[6].Trim().Substring(nSpace).Trim();
                    }
                    else
                    {
                        FirstName = parts[6];
                    }

                    // When there is a surname, the first match by surname is reused. A contact is
                    // created when there is no surname or nothing matches.
                    if (!String.IsNullOrEmpty(LastName))
                    {
                        // LastName is trimmed here, so the lookup value is "Smith".
                        var conts = NorlaVio.BusinessLogicLayer.Contacts.FindBy(NorlaVio.BusinessEntities.Constants.ContactFields.Surname, LastName);
                        if (conts.Count > 0)
                        {
                            newContact = conts[0];
                        }
                    }
                    // ID 0 marks the freshly built contact, meaning no surname match was found; a
                    // matched contact is reused unchanged.
                    if (newContact.ID == 0)
                    {
                        newContact.Addr1 = String.Empty;
                        newContact.Addr2 = String.Empty;
                        newContact.Addr3 = String.Empty;
                        newContact.ContactType = String.Empty;
                        newContact.Country = "Australia";
                        // Column 5 feeds both this CustomerID and the project's ClientID below; a
                        // non-numeric value gives 0.
                        newContact.CustomerID = int.TryParse(parts[5], out int customerID) ? customerID : 0;
                        newContact.Department = String.Empty;
                        newContact.Email = String.Empty;
                        newContact.Facebook = String.Empty;
                        newContact.Fax = String.Empty;
                        newContact.FirstNames = FirstName;
                        newContact.HomePhone = String.Empty;
                        newContact.International = String.Empty;
                        newContact.LinkedIn = String.Empty;
                        newContact.Mobile = parts[7];
                        newContact.Position = String.Empty;
                        newContact.PostCode = String.Empty;
                        newContact.Skype = String.Empty;
                        newContact.State = "QLD";
                        newContact.Suburb = String.Empty;
                        newContact.Surname = LastName;
                        newContact.Twitter = String.Empty;
                        newContact.Updated = DateTime.Today;
                        newContact.UpdateUser = 0;
                        newContact.WorkPhone = String.Empty;

                        // The contact is saved before the project so its ID can be stored on the
                        // project. It is passed by ref, so Save can hand back a changed object.
                        NorlaVio.BusinessLogicLayer.Contacts.Save(ref newContact);
                    }

                    var newProj = new NorlaVio.BusinessEntities.Project();
                    newProj.ProjectNum = parts[0];

                    // If the project number already exists the row adds nothing more. The contact
                    // step above has still run for that row.
                    var projs = NorlaVio.BusinessLogicLayer.Projects.FindBy(NorlaVio.BusinessEntities.Constants.ProjectFields.ProjectNum, parts[0]);
                    if (projs.Count <= 0)
                    {
                        DateTime dateVal;
                        // An empty or unparsable date takes the else branch, where
                        // Convert.ToDateTime(null) gives DateTime.MinValue. The same fallback
                        // applies to the other dates below.
                        if (DateTime.TryParse(parts[1], out dateVal))
                        {
                            newProj.DateRaised = dateVal;
                        }
                        else
                        {
                            newProj.DateRaised = Convert.ToDateTime(null);
                        }
                        newProj.Description = parts[3].Trim();
                        // An empty or non-numeric status, client or supervisor field gives 0, as
                        // an empty PO value does, and the import goes on.
                        newProj.Status = int.TryParse(parts[4], out int status) ? status : 0;
                        newProj.ClientID = int.TryParse(parts[5], out int clientID) ? clientID : 0;
                        // ContactName holds the contact's numeric ID, not a name.
                        newProj.ContactName = newContact.ID;

                        newProj.PurchaseOrder = parts[8].Trim();
                        // Unlike the TryParse fields, a non-empty PO value is converted directly:
                        // "12.50" gives 12.50m, but a value such as "n/a" throws FormatException
                        // and stops the import.
                        if (!String.IsNullOrEmpty(parts[9]))
                        {
                            newProj.POValue = Convert.ToDecimal(parts[9]);
                        }
                        else
                        {
                            newProj.POValue = 0.00m;
                        }
                        if (DateTime.TryParse(parts[10], out dateVal))
                        {
                            newProj.PODate = dateVal;
                        }
                        else
                        {
                            newProj.PODate = Convert.ToDateTime(null);
                        }
                        newProj.Supervisor = int.TryParse(parts[11], out int supervisor) ? supervisor : 0;

                        if (DateTime.TryParse(parts[12], out dateVal))
                        {
                            newProj.TargetCompletion = dateVal;
                        }
                        else
                        {
                            newProj.TargetCompletion = Convert.ToDateTime(null);
                        }

                        if (DateTime.TryParse(parts[13], out dateVal))
                        {
                            newProj.FinishDate = dateVal;
                        }
                        else
                        {
                            newProj.FinishDate = Convert.ToDateTime(null);
                        }

                        // Column 16 holds the comments; columns 14 and 15 are not read.
                        newProj.Comments = parts[16].Trim();
                        newProj.LabourChargeRate = 0;

                        NorlaVio.BusinessLogicLayer.Projects.Save(ref newProj);
                    }

                    // The grid is refreshed after every non-blank row, so the screen updates as
                    // the import runs.
                    xdgProjects.RefreshDataSource();
                }

                n = n + 1;
                // Peek returns -1 at end of file, compared here as text. With a header and three
                // data rows, n is 3 when Peek gives -1, so the loop ends before a fourth step and
                // the message reports 3. An extra blank line at the end is read as one more row
                // and counted.
                if (srSIMS.Peek().ToString().Trim() == "-1")
                {
                    break;
                }

                pbImport.PerformStep();
                pbImport.Update();
            }
            // The count shown is lines read, including blank lines and rows skipped because their
            // project already existed.
            System.Windows.Forms.MessageBox.Show(n.ToString() + " records from " + openFileDialogSIMS.FileName + " have been successfully imported", "Import completed");
            srSIMS.Close();
        }

        /// <summary>
        /// Creates one new employee from each non-blank row, using columns 0 to 8. The deletion
        /// option keeps the employee whose EmpCode is "ABC".
        /// </summary>
        private void GetEmployeeData()
        {
            string line;

            int n = 0;
            srSIMS = new System.IO.StreamReader(openFileDialogSIMS.FileName);
            xdgEmployees.DataSource = srSIMS;
            pbImport.Position = 0;
            pbImport.Properties.Step = 1;
            pbImport.Properties.PercentView = true;
            pbImport.Properties.Minimum = 0;
            pbImport.Properties.Maximum = 1000;

            var emps = NorlaVio.BusinessLogicLayer.Employees.Find();
            bsEmployees.DataSource = emps;

            if (chkDelete.CheckState == System.Windows.Forms.CheckState.Checked)
            {
                if (System.Windows.Forms.MessageBox.Show("This operation will clear the Employees. Do you want to continue?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    foreach (var emp in emps)
                    {
                        // Only this code is spared when clearing, so that employee survives every
                        // clearing import.
                        if (emp.EmpCode != "ABC")
                        {
                            NorlaVio.BusinessLogicLayer.Employees.Delete(emp);
                        }
                    }
                }
            }

            if (chkHeader.Checked)
            {
                line = srSIMS.ReadLine();
            }

            while (n < 5000)
            {
                custID = 0;
                line = srSIMS.ReadLine();
                if (!String.IsNullOrEmpty(line))
                {
                    // Columns 0 to 8 are read, so a line with fewer than 9 fields throws
                    // IndexOutOfRangeException.
                    string[] parts = line.Split(',');

                    // There is no lookup by name or code, so importing the same file twice creates
                    // each employee twice.
                    var newEmp = new NorlaVio.BusinessEntities.Employee();

                    newEmp.EmpCode = String.Empty;
                    newEmp.Active = true;
                    newEmp.FirstNames = parts[0].Trim();
                    newEmp.Surname = parts[1].Trim();
                    newEmp.Address = parts[2].Trim();
                    // Columns 3 and 4 are joined with one space, e.g. "Alpha" and "Beta" give
                    // "Alpha Beta".
                    newEmp.Suburb = parts[3].Trim() + " " + parts[4].Trim();
                    newEmp.PostCode = parts[5].Trim();
                    // AKA takes the same trimmed first names as FirstNames.
                    newEmp.AKA = parts[0].Trim();
                    newEmp.Allergies = String.Empty;
                    newEmp.ChargeRate1 = 0.00m;
                    newEmp.ChargeRate2 = 0.00m;
                    newEmp.ChargeRate3 = 0.00m;
                    newEmp.ChargeRate4 = 0.00m;
                    newEmp.ChargeRate5 = 0.00m;
                    newEmp.ChargeRate6 = 0.00m;
                    newEmp.ChargeRate7 = 0.00m;
                    newEmp.ChargeRate8 = 0.00m;
                    newEmp.CostRate = 0.00m;
                    newEmp.Crew = 0;
                    newEmp.Dentist = String.Empty;
                    newEmp.Department = 0;
                    // Convert.ToDateTime(null) gives DateTime.MinValue, as it does for EndDate and
                    // StartDate.
                    newEmp.DoB = Convert.ToDateTime(null);
                    newEmp.Doctor = String.Empty;
                    newEmp.Email = parts[8].Trim();
                    newEmp.EndDate = Convert.ToDateTime(null);
                    newEmp.Facebook = String.Empty;
                    newEmp.HealthInsurance = String.Empty;
                    newEmp.KinAddress = String.Empty;
                    newEmp.KinHome = String.Empty;
                    newEmp.KinMobile = String.Empty;
                    newEmp.KinRelationship = String.Empty;
                    newEmp.KinWork = String.Empty;
                    newEmp.LinkedIn = String.Empty;
                    newEmp.Medications = String.Empty;
                    newEmp.Mobile = parts[6].Trim();
                    newEmp.Home = parts[7].Trim();
                    newEmp.NextOfKin = String.Empty;
                    newEmp.OldEIN = 0;
                    newEmp.Password = String.Empty;
                    newEmp.Photo = null;
                    newEmp.PostalAddress = String.Empty;
                    newEmp.PostalPostCode = String.Empty;
                    newEmp.PostalSuburb = String.Empty;
                    newEmp.PostCode = String.Empty;
                    newEmp.RoleID = 0;
                    newEmp.SecurityLevel = 0;
                    newEmp.Sex = String.Empty;
                    newEmp.Skype = String.Empty;
                    newEmp.StartDate = Convert.ToDateTime(null);
                    newEmp.Supervisor = 0;
                    newEmp.TerminationReason = String.Empty;
                    newEmp.Twitter = String.Empty;

                    NorlaVio.BusinessLogicLayer.Employees.Save(ref newEmp);
                }

                n = n + 1;
                // Same end-of-file test as the project import; the count again includes blank
                // lines.
                if (srSIMS.Peek().ToString().Trim() == "-1")
                {
                    break;
                }

                pbImport.PerformStep();
                pbImport.Update();
            }

            System.Windows.Forms.MessageBox.Show(n.ToString() + " records from " + openFileDialogSIMS.FileName + " have been successfully imported", "Import completed");
            srSIMS.Close();
        }

        /// <summary>
        /// Creates or updates a stock item for each row with a code in column 0 and a description
        /// in column 1. Rows it cannot use are skipped.
        /// </summary>
        private void GetStockData()
        {
            string line;
            string itemName = string.Empty;
            int itemID = 0;
            int n = 0;

            srSIMS = new System.IO.StreamReader(openFileDialogSIMS.FileName);
            xdgStock.DataSource = srSIMS;
            pbImport.Position = 0;
            pbImport.Properties.Step = 1;
            pbImport.Properties.PercentView = true;
            pbImport.Properties.Minimum = 0;
            // Maximum matches the loop's 100000 cap, so here the bar and the row limit agree.
            pbImport.Properties.Maximum = 100000;

            // stockItems is a form field, so the loaded list stays available to the form after
            // this method returns.
            stockItems = NorlaVio.BusinessLogicLayer.StockItems.Find();
            bsStock.DataSource = stockItems;
            if (chkDelete.CheckState == System.Windows.Forms.CheckState.Checked)
            {
                if (System.Windows.Forms.MessageBox.Show("This operation will clear the Stock Items file. Do you want to continue?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    foreach (var item in stockItems)
                    {
                        NorlaVio.BusinessLogicLayer.StockItems.Delete(item);
                    }
                    // The audit entry is written only when the user confirmed the deletion.
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Stock Item table cleared during Import", NorlaVio.BusinessLogicLayer.GlobalVars.gintUserID);
                }
            }

            var vUnit = NorlaVio.BusinessLogicLayer.Units.Find();

            if (chkHeader.Checked)
            {
                line = srSIMS.ReadLine();
            }

            // Here n counts only rows that reach the end of the processing block. A row left by
            // continue is not counted, and it also skips the Peek test and the progress step for
            // that line.
            while (n < 100000)
            {
                line = srSIMS.ReadLine();
                if (!String.IsNullOrEmpty(line))
                {
                    // A trimmed line shorter than 4 characters is skipped, so "A,B" (length 3) is
                    // dropped even though it has both columns.
                    line = line.Trim().Replace("\r\n", "; ");
                    if (line.Length < 4 || String.IsNullOrEmpty(line))
                    {
                        continue;
                    }
                    // thisLine is a form field, so each row replaces it; AddCustomer reads its
                    // columns from the same field.
                    thisLine = line.Split(',');
                    // Both the code and description columns must be present. A line with no
                    // comma is skipped here.
                    if (thisLine.Length < 2 || String.IsNullOrEmpty(thisLine[0].Trim()) || String.IsNullOrEmpty(thisLine[1].Trim()))
                    {
                        continue;
                    }
                    if (thisLine.Length > 1)
                    {
                        // The code is trimmed and upper-cased, so " ab12 " is stored and looked up
                        // as "AB12".
                        var code = thisLine[0].Trim().ToUpper();
                        // Only an apostrophe after the first character skips the row: "O'RING" is
                        // skipped, while "'X" is kept.
                        if (code.IndexOf("'") > 0)
                        {
                            continue;
                        }
                        // The length checks stop Substring from throwing on short codes;
                        // "DELETEDX1" is skipped, while "DEL" is kept.
                        if (code.Length >= 7 && code.Substring(0, 7) == "DELETED")
                        {
                            continue;
                        }
                        if (code.Length >= 10 && code.Substring(0, 10) == "DUPLICATED")
                        {
                            continue;
                        }
                        if (code != String.Empty)
                        {
                            // The lookup uses the upper-cased code, so the same code in any case
                            // maps to one stock item.
                            List<NorlaVio.BusinessEntities.StockItem> items = NorlaVio.BusinessLogicLayer.StockItems.FindBy(NorlaVio.BusinessEntities.Constants.StockItemFields.StockCode, code);
                            NorlaVio.BusinessEntities.StockItem item;
                            if (items.Count <= 0)
                            {
                                item = new NorlaVio.BusinessEntities.StockItem();
                            }
                            else
                            {
                                // A code that already exists is updated in place, and its cost and
                                // price are kept.
                                item = items[0];
                                System.Console.WriteLine("Existing item: " + code);
                            }
                            item.StockCode = code;
                            item.SupplierItemCode = code;
                            // Because the split ignores quotes, "\"Bolt, hex\"" arrives as
                            // "\"Bolt". The leading quote is stripped and the text after the comma
                            // is lost. The earlier empty check means Substring(0, 1) always has a
                            // character to read.
                            itemName = thisLine[1].Trim();
                            if (itemName.Substring(0, 1) == "\"")
                            {
                                itemName = itemName.Substring(1);
                            }
                            if (itemName.Right(1) == "\"")
                            {
                                int chrCount = itemName.Length;
                                itemName = itemName.Substring(0, chrCount - 1);
                            }
                            item.Description = itemName;
                            item.SupplierID = 0;
                            item.CategoryID = 0;
                            item.TypeID = 0;
                            // Descriptions of up to 25 characters are kept whole. Anything longer
                            // is cut to its first 24 characters, so a 26-character name gives 24.
                            if (itemName.Length > 25)
                            {
                                item.PrintDesc = itemName.Substring(0, 24);
                            }
                            else
                            {
                                item.PrintDesc = itemName.Trim();
                            }
                            item.BuyUnit = 1;
                            if (items.Count <= 0)
                            {
                                item.ProductCost = 0.00m;
                                item.SellPrice = 0.00m;
                            }

                            NorlaVio.BusinessLogicLayer.StockItems.Save(ref item);
                            // itemID keeps the ID of the last item saved, after Save has run.
                            itemID = item.ID;

                            // n is incremented only after this, so the first imported row is
                            // logged as row 0.
                            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Imported/Updated Data row: " + n + " " + code, NorlaVio.BusinessLogicLayer.GlobalVars.gintUserID);
                        }
                        else
                        {
                            // Just get size + ext description
                            var item = NorlaVio.BusinessLogicLayer.StockItems.FindByID(itemID);
                            if (item != null)
                            {
                                item.Description += " " + thisLine[1].Trim();
                                item.Size = thisLine[1].Trim();

                                NorlaVio.BusinessLogicLayer.StockItems.Save(ref item);
                            }
                        }
                    }
                    n = n + 1;
                }

                if (srSIMS.Peek().ToString().Trim() == "-1")
                {
                    break;
                }

                pbImport.PerformStep();
                pbImport.Update();
            }
            // The count covers only rows that reached the end of the processing block, not skipped
            // ones.
            System.Windows.Forms.MessageBox.Show(n + " records imported");
        }

        /// <summary>
        /// Builds and saves a customer from the row already split into thisLine. It reads columns
        /// up to 28, so the row needs at least 29 fields. debtorCode, clientCode and clientID must
        /// be set on the form before the call.
        /// </summary>
        private void AddCustomer(NorlaVio.BusinessEntities.Customer customer, int n)
        {
            string firstInit = string.Empty;
            string secondInit = string.Empty;
            string thirdInit = string.Empty;

            string coyName = thisLine[2].Trim();
            // nCounter is incremented before use, so it is a running suffix across calls and the
            // first call after it is 0 uses 1.
            nCounter = nCounter + 1;

            // Each listed symbol and digit is passed through RemoveCharacter before the initials
            // are taken. MainName and Company below still use the raw column.
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "&");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "/");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, ".");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "(");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, ")");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "+");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "-");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "_");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "*");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "^");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "@");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "'");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "0");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "1");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "2");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "3");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "4");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "5");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "6");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "7");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "8");
            coyName = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveCharacter(coyName, "9");
            coyName = coyName.Trim();

            int nSpace = coyName.IndexOf(" ");
            int nSpace2 = 0;
            // If the cleaned name is empty, Substring(0, 1) throws ArgumentOutOfRangeException.
            firstInit = coyName.Substring(0, 1);
            // The name was trimmed, so a found space is never the last character and the next
            // character exists.
            if (nSpace > 0 && (nSpace + 1) <= coyName.Length)
            {
                secondInit = coyName.Substring(nSpace + 1, 1);
                nSpace2 = coyName.IndexOf(" ", nSpace + 1);
                if (nSpace2 > 0 && (nSpace2 + 1) <= coyName.Length)
                {
                    thirdInit = coyName.Substring(nSpace2 + 1, 1);
                }
            }
            // If the cleaned name is "Acme Bolt Supplies" and nCounter is 7, the initials are A, B
            // and S and custStr is "ABS7". A one-word name gives one initial, e.g. "ACME7" style
            // codes become "A7".
            string custStr = String.Concat(firstInit, secondInit, thirdInit, nCounter).ToUpper();
            custStr = BrideRa.BusinessTier.BusinessLogicLayer.Utils.RemoveSpaces(custStr);
            Console.WriteLine(" " + debtorCode + " " + custStr + " " + thisLine[2]);

            customer.CustCode = custStr;
            customer.AccountCode = debtorCode;
            customer.ClientCode = clientCode;
            customer.ClientID = clientID;
            customer.Active = true;
            customer.MainName = thisLine[2].Trim();
            customer.Company = thisLine[2].Trim();
            customer.Addr1 = thisLine[22].Trim();
            customer.Addr2 = thisLine[23].Trim();
            customer.State = thisLine[25].Trim();
            customer.Suburb = thisLine[24].Trim();
            customer.PostCode = thisLine[26].Trim();
            customer.Country = thisLine[27].Trim();
            customer.FirstNames = thisLine[15].Trim();
            customer.Surname = thisLine[16].Trim();
            customer.Title = thisLine[5].Trim();
            customer.Comments = string.Empty;
            customer.Credit = false;
            customer.CustCategory = 1;
            customer.CustType = 1;
            customer.Email = thisLine[12].Trim();
            customer.Facebook = string.Empty;
            customer.Fax = thisLine[14].Trim();
            customer.GLAccount = 0;
            customer.HomePhone = string.Empty;
            customer.Initial = string.Empty;
            customer.International = string.Empty;
            customer.Latitude = "0";
            customer.Longtitude = "0";
            customer.MarketType = 1;
            customer.Mobile = thisLine[28].Trim();
            customer.Skype = string.Empty;
            customer.Twitter = string.Empty;
            customer.WorkPhone = thisLine[4].Trim();
            customer.Notes = string.Empty;
            customer.UpdateUser = 1;
            DateTime dateVal;
            // Column 13 sets Updated when it parses as a date; otherwise today's date is used.
            if (DateTime.TryParse(thisLine[13], out dateVal))
            {
                customer.Updated = dateVal;
            }
            else
            {
                customer.Updated = DateTime.Today;
            }
            NorlaVio.BusinessLogicLayer.Customers.Save(ref customer);
            // custID takes the saved customer's ID so later steps on the form can use it.
            custID = customer.ID;

            // The audit text records the row number, codes, raw name, both space positions and the
            // new customer ID.
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Imported Data row: " + n + " " +
                                                                debtorCode + " " + thisLine[0] + " " + thisLine[2] + " " +
                                                                nSpace + "/" + nSpace2 + "Customer ID: " + customer.ID,
                                                                NorlaVio.BusinessLogicLayer.GlobalVars.gintUserID);

        }

        /// <summary>
        /// When the category lookup closes, catID takes the ID column of its selected row. If that
        /// value is null, Convert.ToInt32 gives 0.
        /// </summary>
        private void txtStockCategory_Closed(object sender, DevExpress.XtraEditors.Controls.ClosedEventArgs e)
        {
            catID = Convert.ToInt32(txtStockCategory.GetColumnValue("ID"));
        }

        /// <summary>
        /// Shows the employee grid, then runs the employee import only after a file is chosen and
        /// the user confirms.
        /// </summary>
        private void btnImportEmployees_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.xdgEmployees.BringToFront();
            if (openFileDialogSIMS.ShowDialog() == DialogResult.OK)
            {
                // Button2 makes No the default answer, so pressing Enter does not start the
                // import.
                if (System.Windows.Forms.MessageBox.Show("Are you sure you want to import Employee data?", openFileDialogSIMS.FileName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
                {
                    GetEmployeeData();
                    // The grid's DataSource is set to the reader again after the import, before
                    // RefreshData runs.
                    xdgEmployees.DataSource = srSIMS;
                    RefreshData();
                }
            }
        }

        /// <summary>
        /// ShowDialog opens the wizard modally, so this form waits until the wizard is closed.
        /// </summary>
        private void btnWiz_ItemClick(object sender, ItemClickEventArgs e)
        {
            var frm = new ImportWiz();
            frm.ShowDialog();
        }

    }
}
