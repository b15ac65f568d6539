/*
 * Builds a billing workbook in a visible Excel instance when the form loads, with one worksheet
 * per project, then saves it to the user's application-data folder. The Load handler takes either
 * the single project passed to the constructor or every project, and hands each one to WriteXLS.
 * WriteXLS adds a sheet, formats eight columns, and writes one row per timesheet with cost and
 * earning formulas, followed by a totals row. The row and column cursor fields are shared by those
 * two methods. The saved file name is kept in a field so the email button, which is shown only for
 * a single project, can attach it.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Diagnostics;

using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraReports.UI;

using Microsoft.Office.Interop.Excel;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Creates an MS Excel billing spreadsheet with a sheet for each project
    /// </summary>
    public class BillingSS : Form
    {
        /// <summary>
        /// When null, the form reports on every project; otherwise only this one, and the email
        /// button is offered.
        /// </summary>
        Project Project;

        /// <summary>
        /// Constructor
        /// </summary>
        public BillingSS(Project project)
        {
            InitializeComponent();

            Project = project;
        }

        /// <summary>
        /// Build and save the billing spreadsheet
        /// </summary>
        private void BillingSS_Load(object sender, EventArgs e)
        {
            if (Project != null)
            {
                // Project Specific email button
                btnEmail.Visible = true;
            }

            // Starts a separate Excel instance and shows it, so the user watches the sheets being
            // built; passing Missing to Workbooks.Add creates a default blank workbook.
            xlapp = new Microsoft.Office.Interop.Excel.Application();
            xlbook = xlapp.Workbooks.Add(System.Reflection.Missing.Value);
            xlapp.Visible = true;

            // Every project gets a sheet, unless a project is passed to the form, which then gets the only sheet.
            List<Project> projects = Project != null ? new List<Project> { Project } : Projects.Find();
            // Each pass adds a new sheet, which becomes the active sheet.
            Worksheet xlsheet;
            foreach (Project p in projects)
            {
                xlsheet = new Worksheet();
                xlsheet = (Worksheet)xlbook.ActiveSheet;
                WriteXLS(xlsheet, p);

                // Restores the cursor's starting values after each project; WriteXLS sets its own
                // starting row anyway.
                nRow = 3;
                nCol = 1;
            }

            string strFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData);
            // Year, month and day are concatenated without zero padding, so the name's length
            // varies with the date; saving on the same day targets the same path.
            xlFileName = Path.Combine(strFolder, "Project Billings" + DateTime.Today.Year + DateTime.Today.Month + DateTime.Today.Day + ".xlsx");

            // Saved with exclusive access; xlFileName is what the email button later attaches.
            xlbook.SaveAs(xlFileName, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing,
                XlSaveAsAccessMode.xlExclusive, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing);
        }

        public Microsoft.Office.Interop.Excel.Application xlapp;
        public Microsoft.Office.Interop.Excel.Workbook xlbook;
        public Microsoft.Office.Interop.Excel.Worksheet xlsheetPlant;

        /// <summary>
        /// Cursor shared between the Load handler and WriteXLS; WriteXLS increments nRow before
        /// each data row, so data starts at row 3 under the two header rows.
        /// </summary>
        int nRow = 3;
        int nCol = 1;
        string xlFileName;

        /// <summary>
        /// The xlsheet argument is replaced at once by the newly added sheet, so the caller's sheet
        /// is not written to; the sheet is named after the project number.
        /// </summary>
        private void WriteXLS(Worksheet xlsheet, Project p)
        {
            // Add .... Worksheet.
            xlsheet = (Worksheet)xlapp.Worksheets.Add(System.Type.Missing, System.Type.Missing, System.Type.Missing, System.Type.Missing);
            // Worksheets.Add with no position inserts before the active sheet and activates it, so
            // ActiveSheet is the new sheet.
            xlsheet = (Worksheet)xlbook.ActiveSheet;
            xlsheet.Name = p.ProjectNum;

            nRow = 2;
            nCol = 1;
            xlsheet.Cells[1, 1] = p.ProjectNum + " " + p.Description;
            xlsheet.Cells[1, 3] = "Labour";

            xlsheet.Cells[2, 1] = "Date";
            xlsheet.Cells[2, 2] = "Person";
            xlsheet.Cells[2, 3] = "Work Performed";
            xlsheet.Cells[2, 4] = "Hours Worked";
            xlsheet.Cells[2, 5] = "Cost Rate";
            xlsheet.Cells[2, 6] = "Employee Cost";
            xlsheet.Cells[2, 7] = "Charge Rate";
            xlsheet.Cells[2, 8] = "Earning Value";

            // Colour and height cover A1:E2, while bold is applied to the whole of rows 1 and 2.
            Range head = xlsheet.get_Range("A1", "E2");
            head.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Khaki);
            head.EntireRow.Font.Bold = true;
            head.RowHeight = 25;

            // Freeze panes:
            xlsheet.Activate();

            // ActiveWindow settings act on the active sheet, which is why Activate comes first;
            // this keeps column A and header rows 1–2 in view while scrolling.
            xlsheet.Application.ActiveWindow.SplitColumn = 1;
            xlsheet.Application.ActiveWindow.SplitRow = 2;
            xlsheet.Application.ActiveWindow.FreezePanes = true;

            Range colDates = xlsheet.get_Range("A2", "A2000");
            colDates.ColumnWidth = 15;
            // The "@" text format keeps values in columns A–C as they are written rather than
            // letting Excel reinterpret them.
            colDates.EntireColumn.NumberFormat = "@";
            colDates.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            colDates = xlsheet.get_Range("B2", "B2000");
            colDates.ColumnWidth = 25;
            colDates.EntireColumn.NumberFormat = "@";
            colDates.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            colDates = xlsheet.get_Range("C2", "C2000");
            colDates.ColumnWidth = 100;
            colDates.EntireColumn.NumberFormat = "@";
            colDates.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            colDates = xlsheet.get_Range("D2", "D2000");
            colDates.ColumnWidth = 15;
            // Hours show two decimals with negatives in red parentheses; columns E–H use the same
            // layout with a currency sign.
            colDates.EntireColumn.NumberFormat = "#,##0.00_);[Red](#,##0.00)";
            colDates.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            colDates = xlsheet.get_Range("E2", "E2000");
            colDates.ColumnWidth = 15;
            colDates.EntireColumn.NumberFormat = "$#,##0.00_);[Red]($#,##0.00)";
            colDates.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            colDates = xlsheet.get_Range("F2", "F2000");
            colDates.ColumnWidth = 20;
            colDates.EntireColumn.NumberFormat = "$#,##0.00_);[Red]($#,##0.00)";
            colDates.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            colDates = xlsheet.get_Range("G2", "G2000");
            colDates.ColumnWidth = 15;
            colDates.EntireColumn.NumberFormat = "$#,##0.00_);[Red]($#,##0.00)";
            colDates.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            colDates = xlsheet.get_Range("H2", "H2000");
            colDates.ColumnWidth = 20;
            colDates.EntireColumn.NumberFormat = "$#,##0.00_);[Red]($#,##0.00)";
            colDates.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            // Timesheets are matched on the project's ID; when the result is null, the sheet keeps
            // only headers and formatting.
            List<TimeSheet> TSs = TimeSheets.FindBy(NorlaVio.BusinessEntities.Constants.TimeSheetFields.ProjectID, p.ID);
            if (TSs != null)
            {
                string strRole;
                foreach (TimeSheet t in TSs)
                {
                    // Role stays empty when the timesheet has no positive EmployeeID or the
                    // employee is not found, giving for example "JS ()"; it is "Unknown" only when
                    // the employee exists but their role does not.
                    strRole = string.Empty;
                    if (t.EmployeeID > 0)
                    {
                        Employee emp = Employees.FindByID(t.EmployeeID);
                        if (emp != null)
                        {
                            Role r = Roles.FindByID(emp.RoleID);
                            if (r != null)
                            {
                                strRole = r.Description;
                            }
                            else
                            {
                                strRole = "Unknown";
                            }
                        }
                    }

                    nRow += 1;
                    nCol = 1;
                    xlsheet.Cells[nRow, nCol] = t.FormDate;

                    nCol += 1;
                    xlsheet.Cells[nRow, nCol] = t.EmpCode + " (" + strRole + ")";

                    nCol += 1;
                    xlsheet.Cells[nRow, nCol] = t.Description;

                    nCol += 1;
                    xlsheet.Cells[nRow, nCol] = t.HoursWorked;

                    nCol += 1;
                    xlsheet.Cells[nRow, nCol] = t.CostRate;

                    nCol += 1;
                    // Employee cost is hours times cost rate, as a live formula; for row 3 this is
                    // =D3*E3, so 7.5 hours at 40.00 shows 300.00.
                    xlsheet.Cells[nRow, nCol].Formula = string.Format("=D{0}*E{0}", nRow);

                    nCol += 1;
                    xlsheet.Cells[nRow, nCol] = t.ChargeRate;

                    nCol += 1;
                    // Earning value is hours times charge rate, for example =D3*G3.
                    xlsheet.Cells[nRow, nCol].Formula = string.Format("=D{0}*G{0}", nRow);

                    // The last used cell lies in the row just written, because column H was filled
                    // last.
                    Range row = xlsheet.Cells.SpecialCells(XlCellType.xlCellTypeLastCell, Type.Missing);
                    row.EntireRow.Borders.Color = ColorTranslator.ToOle(Color.Black);
                    row.RowHeight = 20;

                    int lastRow = row.Row;
                    // Stripes by row number: the first data row, 3, is odd and turns light yellow,
                    // row 4 white, and so on.
                    if ((lastRow % 2) == 0)
                    {
                        row.EntireRow.Interior.Color = ColorTranslator.ToOle(Color.White);
                    }
                    else
                    {
                        row.EntireRow.Interior.Color = ColorTranslator.ToOle(Color.LightYellow);
                    }
                }

                // Total Hours Worked and Cost
                xlsheet.Cells[nRow + 1, 3] = "Totals: ";
                // Totals go one row below the last data row; with four timesheets in rows 3–6, row
                // 7 gets =SUM(D3:D6), and F and H are summed the same way.
                xlsheet.Cells[nRow + 1, 4].Formula = string.Format("=SUM(D3:D{0})", nRow);
                xlsheet.Cells[nRow + 1, 6].Formula = string.Format("=SUM(F3:F{0})", nRow);
                xlsheet.Cells[nRow + 1, 8].Formula = string.Format("=SUM(H3:H{0})", nRow);
            }
        }

        /// <summary>
        /// Saves and closes the workbook, quits Excel, releases the COM references, forces a
        /// collection so runtime wrappers are finalised, then kills the first process found with
        /// the name Excel.
        /// </summary>
        private void StopExcel()
        {
            //Stop Excel
            if (xlapp != null)
            {
                xlapp.Workbooks[1].Save();
                xlbook.Close(null, null, null);

                xlapp.Workbooks.Close();
                xlapp.Quit(); // Exit() not stop the excel

                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlapp);
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlsheetPlant);
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlbook);

                xlsheetPlant = null;
                xlbook = null;
                xlapp = null;

                GC.Collect();

                Process[] myProcesses = Process.GetProcessesByName("Excel");
                myProcesses[0].Kill();
            }
        }

        /// <summary>
        /// Close this form
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Quit Excel and Email the file
        /// </summary>
        private void btnEmail_Click(object sender, EventArgs e)
        {
            // The workbook was already saved during Load, so the attachment is the file at
            // xlFileName.
            xlapp.Quit();
            xlapp = null;

            // Project is set whenever this button can be clicked, since Load shows it only then;
            // ContactName is used as a contact ID, and values of zero or below mean none was
            // assigned.
            if (Project.ContactName > 0)
            {
                Contact con = Contacts.FindByID(Project.ContactName);
                if (con != null)
                {
                    if (! string.IsNullOrEmpty(con.Email))
                    {
                        string strBody = "Please find attached the most recent version of the CMS file for the above project.";
                        EmailUtils.SendEmail(con.Email, "CMS for project " + Project.ProjectNum, strBody, xlFileName);
                    }
                    else
                    {
                        XtraMessageBox.Show("The project contact does not have a valid email address", "Small problem");
                    }
                }
                else
                {
                    XtraMessageBox.Show("No contact could be located", "Small problem");
                }
            }
            else
            {
                XtraMessageBox.Show("No contact has been allocated against this project", "Small problem");
            }

            // The form closes whether or not the email was sent.
            Close();
        }

        private System.ComponentModel.IContainer components = null;
        private DevExpress.XtraEditors.LabelControl lblComplete;
        private DevExpress.XtraEditors.SimpleButton btnClose;
        private DevExpress.XtraEditors.SimpleButton btnEmail;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Disposes the designer-created components only on an explicit dispose, not during
            // finalisation.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// With ControlBox off, the form closes only through its buttons; the email button starts
        /// hidden, and the Load hookup here is what triggers the spreadsheet build when the form
        /// first shows.
        /// </summary>
        private void InitializeComponent()
        {
            this.lblComplete = new DevExpress.XtraEditors.LabelControl();
            this.btnClose = new DevExpress.XtraEditors.SimpleButton();
            this.btnEmail = new DevExpress.XtraEditors.SimpleButton();
            this.SuspendLayout();
            // 
            // lblComplete
            // 
            this.lblComplete.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
            this.lblComplete.Location = new System.Drawing.Point(70, 18);
            this.lblComplete.Name = "lblComplete";
            this.lblComplete.Size = new System.Drawing.Size(105, 16);
            this.lblComplete.TabIndex = 0;
            this.lblComplete.Text = "Report completed.";
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(45, 92);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(156, 34);
            this.btnClose.TabIndex = 1;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnEmail
            // 
            this.btnEmail.Location = new System.Drawing.Point(45, 46);
            this.btnEmail.Name = "btnEmail";
            this.btnEmail.Size = new System.Drawing.Size(156, 34);
            this.btnEmail.TabIndex = 0;
            this.btnEmail.Text = "Email CMS";
            this.btnEmail.Visible = false;
            this.btnEmail.Click += new System.EventHandler(this.btnEmail_Click);
            // 
            // BillingSS
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(247, 132);
            this.ControlBox = false;
            this.Controls.Add(this.btnEmail);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.lblComplete);
            this.Name = "BillingSS";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Billing S/S";
            this.Load += new System.EventHandler(this.BillingSS_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
