/*
 * Builds a daily prestart summary. When the form loads, it shows the prestart report preview, then
 * opens Excel and fills a new worksheet with the equipment that has a service coming up. The user
 * chooses vehicles or other equipment, and that choice sets both the sheet titles and which
 * equipment records are queried. WriteXLS lays out the titles, header and column formats, then
 * walks each item's service entries to pick the service to report, using nRow and nCol as a shared
 * write cursor. Closing the form does not touch the Excel instance, which stays open and visible.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;

namespace NorlaVio.UserInterface
{
    public partial class PreStartSummary : Form
    {
        // Define Globally
        public Microsoft.Office.Interop.Excel.Application xlapp;
        /// <summary>
        /// Workbook added when the form loads; WriteXLS adds its sheet through xlapp.Worksheets,
        /// which acts on this workbook because it is the active one.
        /// </summary>
        public Microsoft.Office.Interop.Excel.Workbook xlbook;
        public Microsoft.Office.Interop.Excel.Worksheet xlsheetPlant;

        /// <summary>
        /// 1-based Excel row and column of the last cell written. WriteXLS sets nRow to 5 and
        /// increments it before each data row, so the first data row is 6.
        /// </summary>
        private int nRow = 3;
        private int nCol = 1;

        /// <summary>
        /// Loaded once, when the form is constructed; its Company value starts the sheet title.
        /// </summary>
        NorlaVio.BusinessEntities.NorlaVio_Sy wSys = BusinessLogicLayer.NorlaVio_Sys.FindByID(1);

        // ***********************************************************************
        // ***********************************************************************

        public PreStartSummary()
        {
            // InitializeComponent also hooks Load to PreStartSummary_Load, so the preview and the
            // export start as soon as the form is shown.
            InitializeComponent();
        }

        private void PreStartSummary_Load(object sender, EventArgs e)
        {
            // ShowPreviewDialog is modal, so the Excel export only begins after the user closes
            // the preview; the using block disposes the report afterwards.
            using (rptPreStartSummary report = new rptPreStartSummary())
            {
                report.ShowPreviewDialog();
            }

            // Every load starts its own Excel application and a fresh workbook.
            xlapp = new Microsoft.Office.Interop.Excel.Application();
            xlbook = xlapp.Workbooks.Add(Type.Missing);

            // Export to Excel
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Is this for vehicles only?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The prompt defaults to Button2 (No), so pressing Enter selects equipment rather
                // than vehicles. Both branches make Excel visible before writing, so the sheet
                // fills in while the user watches.
                xlapp.Visible = true;
                Microsoft.Office.Interop.Excel.Worksheet xlsheetVechicle = null;
                // This active sheet is passed in but replaced inside WriteXLS by a newly added
                // sheet.
                xlsheetVechicle = (Microsoft.Office.Interop.Excel.Worksheet)xlbook.ActiveSheet;
                WriteXLS(xlsheetVechicle, true);
                // The cursor is reset after writing; WriteXLS sets its own starting values on each
                // call.
                nRow = 7;
                nCol = 1;
            }
            else
            {
                xlapp.Visible = true;
                Microsoft.Office.Interop.Excel.Worksheet xlsheetEquipment = null;
                xlsheetEquipment = (Microsoft.Office.Interop.Excel.Worksheet)xlbook.ActiveSheet;
                WriteXLS(xlsheetEquipment, false);
                nRow = 7;
                nCol = 1;
            }
        }

        // ***********************************************************************
        // ***********************************************************************

        private void WriteXLS(Microsoft.Office.Interop.Excel.Worksheet xlsheet, bool vehiclesOnly)
        {
            // Worksheets.Add inserts a new sheet and makes it active, so reading ActiveSheet on
            // the next line returns that new sheet; the value passed in is discarded.
            xlsheet = (Microsoft.Office.Interop.Excel.Worksheet)xlapp.Worksheets.Add(Type.Missing, Type.Missing, Type.Missing, Type.Missing);
            xlsheet = (Microsoft.Office.Interop.Excel.Worksheet)xlbook.ActiveSheet;

            // Set Sheet Name
            xlsheet.Name = "Prestart Summary";

            // Row 4 holds the header and row 5 stays blank, because nRow is incremented before
            // each data row is written.
            nRow = 5;
            nCol = 1;

            // Row 1 carries the company and report title, and row 2 carries the long date plus the
            // selected mode.
            if (vehiclesOnly)
            {
                xlsheet.Cells[1, 1] = wSys.Company + " - PRESTART SUMMARY - Vehicles Only";
                xlsheet.Cells[2, 1] = "Date: " + DateTime.Now.ToLongDateString() + " - Vehicles Only";
            }
            else
            {
                xlsheet.Cells[1, 1] = wSys.Company + " - PRESTART SUMMARY";
                xlsheet.Cells[2, 1] = "Date: " + DateTime.Now.ToLongDateString() + " - Equipment Only";
            }
            

            // Format Header
            xlsheet.Cells[4, 1] = "Description";
            // Columns A to F are filled per equipment item below. Column G gets a header but no
            // data, leaving it empty for mechanic comments.
            xlsheet.Cells[4, 2] = "Todays Hours";
            xlsheet.Cells[4, 3] = "Service Due";
            xlsheet.Cells[4, 4] = "GAR No";
            xlsheet.Cells[4, 5] = "Comments";
            xlsheet.Cells[4, 6] = "Hours to Next Service";
            xlsheet.Cells[4, 7] = "MECHANIC COMMENTS (INCLUDING DATE TO BE FIXED)";

            // Khaki
            Microsoft.Office.Interop.Excel.Range formatRangeHR;
            // Covers the title and header block, rows 1 to 4. Bold and the 25-point height apply
            // to those whole rows, not just columns A to G.
            formatRangeHR = xlsheet.get_Range("A1", "G4");
            formatRangeHR.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Khaki);
            formatRangeHR.EntireRow.Font.Bold = true;

            formatRangeHR.RowHeight = 25; // Row Height

            xlsheet.Activate();

            // ------------
            Microsoft.Office.Interop.Excel.Range formatRange;
            // COLUMNS
            formatRange = xlsheet.get_Range("A2", "A2000");
            // The range is A2:A2000, but the number format and border are applied to EntireColumn,
            // so they cover the whole column. Every column from A to G gets the same text format
            // "@" and a thin outline.
            formatRange.ColumnWidth = 35.5; // Column Width
            formatRange.EntireColumn.NumberFormat = "@"; // Number Format
            formatRange.EntireColumn.BorderAround2(System.Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, System.Reflection.Missing.Value, System.Reflection.Missing.Value);

            formatRange = xlsheet.get_Range("B2", "B2000");
            formatRange.ColumnWidth = 8.45; // Column Width
            formatRange.EntireColumn.NumberFormat = "@"; // Number Format
            formatRange.EntireColumn.BorderAround2(System.Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, System.Reflection.Missing.Value, System.Reflection.Missing.Value);

            formatRange = xlsheet.get_Range("C2", "C2000");
            formatRange.ColumnWidth = 8.45; // Column Width
            formatRange.EntireColumn.NumberFormat = "@"; // Number Format
            formatRange.EntireColumn.BorderAround2(System.Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, System.Reflection.Missing.Value, System.Reflection.Missing.Value);

            formatRange = xlsheet.get_Range("D2", "D2000");
            formatRange.ColumnWidth = 8.45; // Column Width
            formatRange.EntireColumn.NumberFormat = "@"; // Number Format
            formatRange.EntireColumn.BorderAround2(System.Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, System.Reflection.Missing.Value, System.Reflection.Missing.Value);

            formatRange = xlsheet.get_Range("E2", "E2000");
            formatRange.ColumnWidth = 14.86; // Column Width
            formatRange.EntireColumn.NumberFormat = "@"; // Number Format
            formatRange.EntireColumn.BorderAround2(System.Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, System.Reflection.Missing.Value, System.Reflection.Missing.Value);

            formatRange = xlsheet.get_Range("F2", "F2000");
            formatRange.ColumnWidth = 9.86; // Column Width
            formatRange.EntireColumn.NumberFormat = "@"; // Number Format
            // Column F, hours to next service, is the only data column set to bold.
            formatRange.EntireColumn.Font.Bold = true;
            formatRange.EntireColumn.BorderAround2(System.Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, System.Reflection.Missing.Value, System.Reflection.Missing.Value);

            formatRange = xlsheet.get_Range("G2", "G2000");
            formatRange.ColumnWidth = 22.86; // Column Width
            formatRange.EntireColumn.NumberFormat = "@"; // Number Format
            formatRange.EntireColumn.BorderAround2(System.Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, System.Reflection.Missing.Value, System.Reflection.Missing.Value);

            // Write Data
            List<NorlaVio.BusinessEntities.Equipment> EquipmentList;

            if (vehiclesOnly)
            {
                // The IsVehicle flag splits the two modes, so each run lists either vehicles or
                // non-vehicles, never both.
                EquipmentList = BusinessLogicLayer.Equipments.FindBy(BusinessEntities.Constants.EquipmentFields.IsVehicle, true);
            }
            else
            {
                EquipmentList = BusinessLogicLayer.Equipments.FindBy(BusinessEntities.Constants.EquipmentFields.IsVehicle, false);
            }

            

            foreach (NorlaVio.BusinessEntities.Equipment equipment in EquipmentList)
            {
                // Collects today's prestart notes. Each note is prefixed with a space, so the text
                // is empty when there are no notes and starts with a space otherwise.
                string fnotes = string.Empty;

                // Check for PreStart Service
                List<NorlaVio.BusinessEntities.PreStart> PreStartList = BusinessLogicLayer.PreStarts.FindBy(BusinessEntities.Constants.PreStartFields.EquipmentID, equipment.ID,
                    BusinessEntities.Constants.PreStartFields.PreStartDate, System.DateTime.Now.Date);
                foreach (NorlaVio.BusinessEntities.PreStart preStart in PreStartList)
                {
                    fnotes = fnotes + " " + preStart.Notes;
                }
                
                List<NorlaVio.BusinessEntities.EquipmentService> EquipmentServiceList = BusinessLogicLayer.EquipmentServices.FindBy(BusinessEntities.Constants.EquipmentServiceFields.EquipID, equipment.ID,
                    BusinessEntities.Constants.EquipmentServiceFields.ServiceHours);

                // Only the first service whose ServiceHours exceeds CurrentHours produces a row,
                // because of the break below. Equipment with no such entry gets no row at all.
                for (int i = 0; i < EquipmentServiceList.Count; i++)
                {
                    bool fillpm = false;
                    if ((decimal)EquipmentServiceList[i].ServiceHours > equipment.CurrentHours)
                    {
                        // The i > 0 guard keeps i - 1 valid. The earlier entry was not above
                        // CurrentHours, or the loop would have stopped there.
                        if (i > 0)
                        {
                            // Check to see if there was a PM job ID there
                            if (EquipmentServiceList[i - 1].JobID > 0)
                            {
                                NorlaVio.BusinessEntities.Job noJob = BusinessLogicLayer.Jobs.FindByID(EquipmentServiceList[i - 1].JobID);
                                // If the job linked to the previous service has a status below 50,
                                // the row reports that previous service instead of the upcoming
                                // one.
                                if (noJob.JobStatus < 50)
                                {
                                    fillpm = true;
                                }
                            }
                        }

                        nCol = 1;

                        // Writes columns A to F in order: description, current hours, service
                        // hours, PlantID, notes and hours remaining.
                        nRow = nRow + 1;
                        xlsheet.Cells[nRow, nCol] = equipment.Descrip;
                        nCol = nCol + 1;
                        xlsheet.Cells[nRow, nCol] = equipment.CurrentHours;
                        nCol = nCol + 1;
                        if (fillpm == true)
                        {
                            xlsheet.Cells[nRow, nCol] = EquipmentServiceList[i - 1].ServiceHours;
                        }
                        else
                        {
                            xlsheet.Cells[nRow, nCol] = EquipmentServiceList[i].ServiceHours;
                        }
                        nCol = nCol + 1;
                        xlsheet.Cells[nRow, nCol] = equipment.PlantID;
                        nCol = nCol + 1;
                        xlsheet.Cells[nRow, nCol] = fnotes;
                        nCol = nCol + 1;
                        if (fillpm == true)
                        {
                            // Example: with CurrentHours 520 and services at 250, 500 and 750, i
                            // stops at 750. If the 500 entry has a job with status 30, the row
                            // shows 500 and -20; otherwise it shows 750 and 230.
                            xlsheet.Cells[nRow, nCol] = ((decimal)EquipmentServiceList[i - 1].ServiceHours - equipment.CurrentHours);
                        }
                        else
                        {
                            xlsheet.Cells[nRow, nCol] = ((decimal)EquipmentServiceList[i].ServiceHours - equipment.CurrentHours);
                        }
                        // Stops after one row, so each equipment item appears at most once.
                        break;
                    }
                }

            }

            nCol = 1;

            // Leaves one blank row after the last data row, then writes three rows of sign-off
            // fields in columns A and E.
            nRow = nRow + 2;
            xlsheet.Cells[nRow, nCol] = "Name: ";
            xlsheet.Cells[nRow, 5] = "Mechanic Name: ";

            nRow = nRow + 1;
            xlsheet.Cells[nRow, 1] = "Signed: ";
            xlsheet.Cells[nRow, 5] = "Signed: ";

            nRow = nRow + 1;
            // DateTime.Now.Date is converted with its default string form when it is joined to the
            // label.
            xlsheet.Cells[nRow, 1] = "Date: " + DateTime.Now.Date;
            xlsheet.Cells[nRow, 5] = "Date: ";
            // Empties the list of equipment just written.
            EquipmentList.Clear();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            // Closes only this form; Excel and its workbook remain open.
            this.Close();
        }

    }
}
