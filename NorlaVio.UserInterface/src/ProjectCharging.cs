/*
 * Builds a monthly charging spreadsheet for one project in a visible Excel instance when the form
 * loads, then shows a completion message with a Close button. The constructor stores the project
 * ID. The Load handler fetches the project's charging profile and has BuildDataCollection turn its
 * charge rates and this month's timesheets into a table of rows in projectFigures. It then hands a
 * worksheet to WriteXLS, which writes a date header, formats fixed columns and copies the table
 * out. BuildDataCollection must run before WriteXLS, and both walk the timesheets in the same
 * day-then-list order so header columns match data columns.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;
using System.Drawing;
using NorlaVio.UserInterface;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessEntities;
using Excel = Microsoft.Office.Interop.Excel;

namespace NorlaVio.UserInterface
{
    public partial class ProjectCharging : Form
    {
        /// <summary>
        /// The Load handler creates these, and makes the application visible so the user sees the
        /// workbook as it is filled.
        /// </summary>
        public Excel.Application xlapp;
        public Excel.Workbook xlbook;
        public Excel.Worksheet xlsheetPlant;
        /// <summary>
        /// Row and column cursor shared by the header pass and the data pass of WriteXLS. Each pass
        /// resets it before use, and Excel counts cells from 1.
        /// </summary>
        private int nRow = 3, nCol = 1;

        /// <summary>
        /// Set by the constructor and read only in the Load handler to fetch the charging profile.
        /// </summary>
        int ProjectID;

        NorlaVio_Sy wSys = NorlaVio.BusinessLogicLayer.NorlaVio_Sys.FindByID(1);
        /// <summary>
        /// Replaced in the Load handler by the profile for ProjectID. Its ChargeRateProfiles and
        /// TimeSheetProfiles feed both the table and the sheet header.
        /// </summary>
        NorlaVio.Presentation.PE.ProjectCharging projectChargingProfile = new NorlaVio.Presentation.PE.ProjectCharging();

        /// <summary>
        /// The report table, one ArrayList per output row. Index 0 holds the rate ID (empty for the
        /// two label rows), index 1 the label, and index 2 the charge rate (empty for label rows).
        /// Each timesheet after that adds a pair of cells. BuildDataCollection fills it and
        /// WriteXLS reads it.
        /// </summary>
        ArrayList projectFigures = new ArrayList();

        /// <summary>
        /// Only records the project; no data is loaded until the form's Load event.
        /// </summary>
        public ProjectCharging(int projectID)
        {
            InitializeComponent();
            ProjectID = projectID;
        }

        /// <summary>
        /// The designer turns off the form's control box, so this button is the visible way to
        /// close the form once the report is written.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Runs when the form is first shown. Excel is started, given a workbook and made visible
        /// before any data is read, so it appears even if a later step throws. The order of the
        /// last three steps matters: BuildDataCollection reads projectChargingProfile, and WriteXLS
        /// reads both it and the finished table.
        /// </summary>
        private void ProjectCharging_Load(object sender, EventArgs e)
        {
            xlapp = new Excel.Application();
            xlbook = xlapp.Workbooks.Add(System.Reflection.Missing.Value);
            xlapp.Visible = true;
            Excel.Worksheet xlsheet = new Excel.Worksheet();
            // Only the workbook's active sheet is passed on; WriteXLS replaces it with a newly
            // added sheet.
            xlsheet = xlbook.ActiveSheet;
            projectChargingProfile = NorlaVio.Presentation.PL.ProjectChargingProfile.FindByID(ProjectID);
            BuildDataCollection();
            WriteXLS(xlsheet);
        }

        /// <summary>
        /// Fills projectFigures with two label rows and one row per charge rate. Then, for each of
        /// this month's timesheets in date order, it adds a site/number pair to the label rows and
        /// a quantity/amount pair to each rate row that the timesheet's activities match. It
        /// appends to the existing list, so a second call would add a second set of rows.
        /// </summary>
        private void BuildDataCollection()
        {
            // The period is the current calendar month. WriteXLS repeats these dates for the
            // header and must stay in step with them.
            DateTime fromDate = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 1);
            // Last day of the month: the first of the month plus one month, minus one day.
            DateTime toDate = fromDate.AddMonths(1).AddDays(-1);
            int days = fromDate.Subtract(toDate).Days;

            // Label rows use the same three-entry shape as rate rows, so their pairs also start at
            // index 3. Row 0 collects site numbers and row 1 timesheet numbers.
            projectFigures.Add(new ArrayList {"", "Hole No", ""});
            projectFigures.Add(new ArrayList { "", "DOR Number", "" });

            ArrayList rateItem;
            // One row per rate, in the order the profile lists them. These become sheet rows 5
            // onward, because WriteXLS starts at row 3 with the two label rows.
            foreach (ProjectChargeRateProfile rate in projectChargingProfile.ChargeRateProfiles)
            {
                rateItem = new ArrayList();
                rateItem.Add(rate.ProjectChargeRate.ID);
                rateItem.Add(rate.ProjectChargeRate.RateName);
                rateItem.Add(rate.ProjectChargeRate.ChargeRate);
                projectFigures.Add(rateItem);
            }

            // Retrieve all the timesheets created under this project
            for (DateTime date = fromDate; date <= toDate; date = date.AddDays(1))
            {
                // Timesheets are matched by exact DateTime equality with midnight of each day of
                // the month. One dated outside the current month, or whose FormDate carries a time
                // of day, is not included. Several on the same day keep the list's order.
                foreach (TimeSheetProfile timeSheet in projectChargingProfile.TimeSheetProfiles)
                {
                    if (timeSheet.TimeSheet.FormDate == date)
                    {
                        // Rate rows with no activity in earlier timesheets get blank pairs, so
                        // every row lines up with the label rows before this timesheet's pair.
                        for (int loop = 2; loop < projectFigures.Count; loop++)
                        {
                            // Row 1 is the length target. Example: after two timesheets row 1
                            // holds 3 + 2 + 2 = 7 entries. A rate row that matched only the first
                            // timesheet has 5, so it gets two empty strings and reaches 7 before
                            // this timesheet's pair is added.
                            while (((ArrayList)projectFigures[loop]).Count < ((ArrayList)projectFigures[1]).Count)
                                ((ArrayList)projectFigures[loop]).Add("");
                        }

                        // A missing site still adds two entries, so row 0 stays the same length as
                        // row 1.
                        Site site = Sites.FindByID(timeSheet.TimeSheet.SiteID);
                        if (site != null)
                        {
                            ((ArrayList)projectFigures[0]).Add("");
                            ((ArrayList)projectFigures[0]).Add(site.SiteNum);
                        }
                        else
                        {
                            ((ArrayList)projectFigures[0]).Add("");
                            ((ArrayList)projectFigures[0]).Add("");
                        }

                        ((ArrayList)projectFigures[1]).Add("");
                        ((ArrayList)projectFigures[1]).Add(timeSheet.TimeSheet.TimeSheetNum);

                        // Each activity adds one quantity/amount pair to every rate row whose ID
                        // equals its ActivityID. An activity with no matching rate adds nothing,
                        // and a row matched by two activities of the same timesheet gets two
                        // pairs.
                        foreach (TimeSheetActivity activity in timeSheet.TimeSheetActivities)
                        {
                            for (int loop = 0; loop < projectFigures.Count; loop++)
                            {
                                // The two label rows hold an empty string at index 0 and are
                                // passed over here. Rate rows hold the rate ID, which is converted
                                // to int for the comparison.
                                if (((ArrayList)projectFigures[loop])[0] != string.Empty)
                                {
                                    // Amount is TotalTime times the row's charge rate: a TotalTime
                                    // of 2.5 at a rate of 80 gives 200.
                                    if (Convert.ToInt32(((ArrayList)projectFigures[loop])[0]) == activity.ActivityID)
                                    {
                                        ((ArrayList)projectFigures[loop]).Add(activity.TotalTime);
                                        ((ArrayList)projectFigures[loop]).Add(activity.TotalTime * Convert.ToDouble(((ArrayList)projectFigures[loop])[2]));
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Writes the report onto a newly added sheet. Row 1 gets one header pair per timesheet
        /// from column C, fixed formatting is applied to columns A to AA, and then projectFigures
        /// is copied out from row 3. The sheet passed in is overwritten by the added sheet.
        /// </summary>
        private void WriteXLS(Excel.Worksheet xlsheet)
        {
            // Worksheets.Add makes the new sheet active, so reading ActiveSheet next returns that
            // sheet. It is named with the month number, so month 7 gives "Drilling - 7".
            xlsheet = xlapp.Worksheets.Add(Type.Missing, Type.Missing, Type.Missing, Type.Missing);
            xlsheet = xlbook.ActiveSheet;
            xlsheet.Name = "Drilling - " + DateTime.Now.Month;
            // Alignment and wrapping apply to every column on the sheet.
            xlsheet.Columns.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter;
            xlsheet.Columns.VerticalAlignment = Excel.XlHAlign.xlHAlignCenter;
            xlsheet.Columns.WrapText = true;

            // write the header
            nRow = 1;
            // Columns A and B are left for the label and the rate, so the first timesheet's pair
            // starts at column C.
            nCol = 3;
            DateTime fromDate = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 1);
            DateTime toDate = fromDate.AddMonths(1).AddDays(-1);
            // Writes two header cells per timesheet, in the same order as BuildDataCollection,
            // starting at column C. For 31 timesheets that fills columns 3 to 64, which is C to BL.
            for (DateTime date = fromDate; date <= toDate; date = date.AddDays(1))
            {
                // Same loop order as BuildDataCollection, so the n-th header pair sits above the
                // n-th data pair. "Qty" goes over the quantity column and the date over the amount
                // column.
                foreach (TimeSheetProfile timeSheet in projectChargingProfile.TimeSheetProfiles)
                {
                    if (timeSheet.TimeSheet.FormDate == date)
                    {
                        xlsheet.Cells[nRow, nCol] = "Qty";
                        nCol++;
                        // Written as two-digit day, abbreviated month name and four-digit year,
                        // with month names from the current culture.
                        xlsheet.Cells[nRow, nCol] = date.ToString("dd-MMM-yyyy");
                        nCol++;
                    }
                }
            }

            // BL is the last header column for 31 timesheets (2 + 2 × 31 = 64).
            Excel.Range range = xlsheet.get_Range("A1", "BL3");
            // The gray fill applies only to A1:BL3. The EntireColumn font settings below reach
            // every row of columns A to BL.
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.Font.Italic = true;
            range.EntireColumn.Font.Size = 8;

            range = xlsheet.get_Range("A1", "BL1");
            // Because EntireColumn is used, each of these three calls outlines all of columns A to
            // BL, not just the single named row.
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);
            range = xlsheet.get_Range("A2", "BL2");
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);
            range = xlsheet.get_Range("A3", "BL3");
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            ((Excel._Worksheet)xlsheet).Activate();

            // Rate rows occupy sheet rows 5 to Count + 4, so this reaches two rows past the last
            // rate; with 10 rates it is row 16.
            int lastRow = projectChargingProfile.ChargeRateProfiles.Count + 6;

            // Column A holds the label and rate-name text.
            range = xlsheet.get_Range("A1", "A" + lastRow);
            range.ColumnWidth = 18.71;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.Font.Italic = true;
            range.EntireColumn.Font.Size = 8;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            // Column B holds each rate's charge rate, shown as currency.
            range = xlsheet.get_Range("B2", "B" + lastRow);
            range.ColumnWidth = 7.14;
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.Font.Italic = false;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            // From column C the layout alternates. Gray two-decimal quantity columns (C, E, G and
            // so on) sit under "Qty", and currency amount columns (D, F, H and so on) from row 5
            // sit under the date, matching the header pairs.
            range = xlsheet.get_Range("C2", "C" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            // Rows 3 and 4 of column D carry the first timesheet's site and timesheet numbers, so
            // rows 2 to 4 use a whole-number format.
            range = xlsheet.get_Range("D2", "D4");
            range.EntireColumn.NumberFormat = "0";

            range = xlsheet.get_Range("D5", "D" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("E2", "E" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("F5", "F" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("G2", "G" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("H5", "H" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("I2", "I" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("J5", "J" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("K2", "K" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("L5", "L" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("M2", "M" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("N5", "N" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("O2", "O" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("P5", "P" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("Q2", "Q" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("R5", "R" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("S2", "S" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("T5", "T" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("U2", "U" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("V5", "V" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("W2", "W" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("X5", "X" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("Y2", "Y" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            range = xlsheet.get_Range("Z5", "Z" + lastRow);
            range.ColumnWidth = 8.00;
            range.EntireColumn.NumberFormat = "$#,##0.00";
            range.EntireColumn.Font.Bold = true;
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            // Formatting stops at AA, the quantity column of the thirteenth timesheet. Columns
            // past it keep only the sheet-wide alignment and wrapping and the header styling.
            range = xlsheet.get_Range("AA2", "AA" + lastRow);
            range.ColumnWidth = 4.57;
            range.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray);
            range.EntireColumn.NumberFormat = "0.00";
            range.EntireColumn.BorderAround2(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            // Data starts at row 3, so the Hole No row lands on 3, the DOR Number row on 4 and the
            // rate rows from 5. Row 2 gets no data.
            nRow = 3; nCol = 1;

            for (int loop = 0; loop < projectFigures.Count; loop++)
            {
                nCol = 1;
                // Index 0, the rate ID, is skipped. Index 1 goes to column A, the rate to column
                // B, and each timesheet pair to the two columns under its header. Each value is
                // written as its ToString text.
                for (int loop2 = 1; loop2 < ((ArrayList)projectFigures[loop]).Count; loop2++)
                {
                    // Rows have different lengths. A rate row stops after the last timesheet that
                    // had a matching activity.
                    xlsheet.Cells[nRow, nCol] = ((ArrayList)projectFigures[loop])[loop2].ToString();
                    nCol++;
                }

                nRow++;
            }
        }
    }
}
