/*
 * Builds a multi-sheet Excel workbook through COM automation when the form loads, saves it under
 * the user's application-data folder, and then lets the user close the dialog or email the saved
 * file to the project contact. CMS_Load starts Excel, calls the sheet writers in a fixed order and
 * saves once at the end. Each writer adds a fresh sheet, styles its headers and columns, and fills
 * rows through the shared nRow/nCol cursor after setting its own start row. A null Project reads
 * all active equipment into equips, while a set Project reads the project's links into
 * projectEquips. The email handler needs xlFileName, which only the load handler sets.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Diagnostics;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Microsoft.Office.Interop.Excel;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using Application = Microsoft.Office.Interop.Excel.Application;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// A small report dialog with no control box. The user can leave it through the Close button
    /// or, when a project is set, through the Email CMS button, and both of these close the form.
    /// </summary>
    public class CMS : Form
    {
        #region Members

        private DevExpress.XtraEditors.LabelControl lblComplete;
        /// <summary>
        /// Sets the scope of the report. Null selects all active equipment, and any other value
        /// takes rows from this project's equipment links. Load shows the email button only when
        /// this is set, and btnEmail_Click relies on that when it reads the field without a null
        /// check.
        /// </summary>
        private Project Project;

        /// <summary>
        /// Assigned only when Project is null, and each writer replaces it with its own query, so
        /// it holds whatever the most recent writer fetched. With a project it stays null, so the
        /// loops over it write nothing.
        /// </summary>
        private List<Equipment> equips;
        /// <summary>
        /// The counterpart of equips. It is assigned only when Project is set and stays null
        /// otherwise, so for one report only one of the two lists ever drives rows.
        /// </summary>
        private List<ProjectEquipment> projectEquips;
        /// <summary>
        /// The Excel instance started in CMS_Load. It is made visible, so the sheets appear as they
        /// are built. btnEmail_Click quits it and sets the field to null.
        /// </summary>
        public Application xlapp;
        /// <summary>
        /// The one workbook that every sheet writer adds its sheet to. It is saved once at the end
        /// of CMS_Load.
        /// </summary>
        public Workbook xlbook;
        public Worksheet xlsheetPlant;

        /// <summary>
        /// The full path of the saved workbook. It is set near the end of CMS_Load and used as the
        /// attachment path by btnEmail_Click.
        /// </summary>
        private string xlFileName;

        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// A shared 1-based cursor for Excel Cells indexing. Each writer sets its own start row and
        /// increments it before writing each record, so a start of 3 puts the first data row on row
        /// 4.
        /// </summary>
        private int nRow = 3;
        private int nCol = 1;

        private DevExpress.XtraEditors.SimpleButton btnClose;
        private DevExpress.XtraEditors.SimpleButton btnEmail;
        #endregion
        /// <summary>
        /// Only stores the project. No Excel work happens until the Load event fires, and the
        /// designer code wires that event to CMS_Load.
        /// </summary>
        public CMS(Project project)
        {
            InitializeComponent();
            Project = project;

        }


        private void CMS_Load(object sender, EventArgs e)
        {
            // The email button starts hidden in the designer. It is shown only here when a project
            // exists, because the email handler reads the project's contact and number.
            if (Project != null)
            {
                btnEmail.Visible = true;
            }
            // Creating this interop type starts an Excel process through COM, so Excel must be
            // installed on the machine.
            xlapp = new Application();

            // Creates the workbook from Excel's default template. Because it is the only workbook
            // the code opens, xlapp.Worksheets in the writers refers to this workbook.
            xlbook = xlapp.Workbooks.Add(System.Reflection.Missing.Value);
            xlapp.Visible = true;

            // Produces one sheet per equipment type, in the order EquipmentTypes.Find returns
            // them. Excel inserts each added sheet before the active one and activates it, so
            // sheets added later appear further to the left in the tab bar.
            List<EquipmentType> types = EquipmentTypes.Find();
            foreach (EquipmentType eType in types)
            {
                
                // WriteXLS adds and fills its own sheet and replaces the reference it is given, so
                // the sheet obtained here only fills the argument.
                Worksheet xlsheet = new Worksheet();
                xlsheet = xlbook.ActiveSheet;
                WriteXLS(xlsheet, eType);

                // Resets the shared cursor after each type. WriteXLS sets its own start row of 2
                // when it runs.
                nRow = 3;
                nCol = 1;
            }
            // The fixed sheets are added after the type sheets, and each one becomes the active
            // sheet as it is added.
            WriteVehicleHeights();
            WriteHazardGroups();
            WriteHazardRegister();

            // WritePlant adds its own sheet and replaces the reference passed to it, so the value
            // of xlsheetPlant does not affect what is written.
            WritePlant(xlsheetPlant);

            // The current user's roaming application-data folder, which is where the file is
            // saved.
            string path = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData);
            if (Project != null)
            {
                // Month and day are appended without padding. Month 1 day 12 and month 11 day 2
                // both give the suffix 112 after the year. A second run on the same day for the
                // same project builds the same path.
                xlFileName = path + "\\CMS" + Project.ProjectNum + DateTime.Today.Year + DateTime.Today.Month + DateTime.Today.Day + ".xlsx";
            }
            else
            {
                xlFileName = path + "\\CMS" + DateTime.Today.Year + DateTime.Today.Month + DateTime.Today.Day + ".xlsx";
            }
            // Saves with exclusive access and leaves the workbook open in the visible Excel.
            // btnEmail_Click quits Excel before it attaches the file at this path.
            xlbook.SaveAs(xlFileName, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            XlSaveAsAccessMode.xlExclusive, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value);
            // Empties whichever list the last writer filled. The list objects themselves stay
            // assigned.
            if (equips != null) equips.Clear();
            if (projectEquips != null) projectEquips.Clear();

        }


        /// <summary>
        /// Makes a description usable as a sheet name. Each of the seven listed characters becomes
        /// a dash, and the result is then cut to 31 characters, so "Pumps/Hoses [Site]" becomes
        /// "Pumps-Hoses -Site-". Descriptions that differ only in those characters, or only after
        /// character 31, map to the same name. A null name fails on the first Replace call.
        /// </summary>
        private static string SafeSheetName(string name)
        {
            foreach (char c in new[] { ':', '\\', '/', '?', '*', '[', ']' })
                name = name.Replace(c, '-');
            return name.Length > 31 ? name.Substring(0, 31) : name;
        }

        /// <summary>
        /// Adds one sheet that lists the equipment of a single type: a title in row 1, five
        /// headings in row 2 and one row per item from row 3. With no project it queries active
        /// equipment of that type. With a project it fetches all of the project's links and keeps
        /// the items whose equipment has this type.
        /// </summary>
        private void WriteXLS(Worksheet xlsheet, EquipmentType eType)
        {
            // The argument is discarded here. The new sheet becomes the active sheet, which lets
            // the next line read it back through ActiveSheet.
            xlsheet = (Worksheet)xlapp.Worksheets.Add(System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value);
            xlsheet = xlbook.ActiveSheet;

            // Excel rejects a sheet name that is longer than 31 characters, holds characters such
            // as : \ / ? * [ ], or matches an existing sheet name, and this assignment then
            // throws. The type description has those characters replaced and is cut to 31.
            xlsheet.Name = SafeSheetName(eType.Description);
            // A start row of 2 plus the increment before each record puts the first item on row 3,
            // directly under the headings.
            nRow = 2;
            nCol = 1;
            
            xlsheet.Cells[1, 1] = eType.Description;
            xlsheet.Cells[2, 1] = "Equipment #";
            xlsheet.Cells[2, 2] = "Equipment Type";
            xlsheet.Cells[2, 3] = "Storage Location";
            xlsheet.Cells[2, 4] = "Issued To";
            xlsheet.Cells[2, 5] = "Date";

            // The title and heading rows are shaded, bolded and made taller. Freezing at column 1
            // and row 2 keeps column A and both header rows in view while scrolling.
            Microsoft.Office.Interop.Excel.Range r = xlsheet.get_Range("A1", "E2");
            r.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Khaki);
            r.EntireRow.Font.Bold = true;
            r.RowHeight = 25;
            xlsheet.Activate();
            xlsheet.Application.ActiveWindow.SplitColumn = 1;
            xlsheet.Application.ActiveWindow.SplitRow = 2;
            xlsheet.Application.ActiveWindow.FreezePanes = true;

            // Each column block from row 2 to row 2000 gets a width, the text format "@" on the
            // whole column so that values are stored as typed, and a thin outline.
            r = xlsheet.get_Range("A2", "A2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("B2", "B2000");
            r.ColumnWidth = 25;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("C2", "C2000");
            r.ColumnWidth = 20;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("D2", "D2000");
            r.ColumnWidth = 20;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("E2", "E2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);
            // This query runs on every call. With a project, the same link list is fetched once
            // for each equipment type.
            if (Project == null)
            {
                equips = Equipments.FindDynamic("*", Constants.EquipmentFields.Active, "=", true
                ,Constants.EquipmentFields.EquipType, "=", eType.ID);
            }
            else
            {
                projectEquips = ProjectEquipments.FindBy(Constants.ProjectEquipmentFields.ProjectID,Project.ID);
            }


            if (equips != null)
            {
                foreach (Equipment Equipment in equips)
                {
                   string issuedFull = string.Empty;
                    // Issued To stays empty unless IssuedTo is a positive id that resolves to an
                    // employee. In that case the employee's AKA is shown.
                    if (Equipment.IssuedTo > 0)
                    {
                        Employee emp = Employees.FindByID(Equipment.IssuedTo);
                        if (emp != null)
                        {
                            issuedFull = emp.AKA;
                        }
                    }
                
                    // Each record takes the next row and fills columns 1 to 5 in heading order.
                    // The date is written as a short-date string in the current thread's culture.
                    nCol = 1;
                    nRow++;
                    xlsheet.Cells[nRow, nCol] = Equipment.PlantID;
                    nCol++;
                    xlsheet.Cells[nRow, nCol] = Equipment.Descrip;
                    nCol++;
                    xlsheet.Cells[nRow, nCol] = Equipment.Location;
                    nCol++;
                    xlsheet.Cells[nRow, nCol] = issuedFull;
                    nCol++;
                    xlsheet.Cells[nRow, nCol] = Equipment.AcquireDate.ToShortDateString();

                    // SpecialCells with xlCellTypeLastCell returns the bottom-right cell of the
                    // used range. That cell's whole row gets black borders, height 20 and a
                    // stripe: an even row such as 4 turns white, and an odd row such as 5 turns
                    // light yellow.
                    Microsoft.Office.Interop.Excel.Range last = xlsheet.Cells.SpecialCells(XlCellType.xlCellTypeLastCell, Type.Missing);
                    last.EntireRow.Borders.Color = ColorTranslator.ToOle(System.Drawing.Color.Black);
                    last.RowHeight = 20;

                    int oddVal = last.Row;
                    if ((oddVal % 2) == 0)
                        last.EntireRow.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.White);
                    else
                        last.EntireRow.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.LightYellow);
                }
            }

            if (projectEquips != null)
            {
                foreach (ProjectEquipment projEquip in projectEquips)
                {
                    string issuedFull = string.Empty;
                    // Each link is resolved to its equipment record, and links whose equipment
                    // cannot be found are skipped.
                    Equipment Equipment = Equipments.FindByID(projEquip.EquipID);
                    if (Equipment != null)
                    {
                        // Only equipment of this sheet's type is written. The styling below sits
                        // outside this check, so it also runs for resolved items of other types,
                        // and in that case it restyles the existing last row.
                        if (Equipment.EquipType == eType.ID)
                        {
                            if (Equipment.IssuedTo > 0)
                            {
                                Employee emp = Employees.FindByID(Equipment.IssuedTo);
                                if (emp != null)
                                {
                                    issuedFull = emp.AKA;
                                }
                            }
                        
                            nCol = 1;
                            nRow++;
                            xlsheet.Cells[nRow, nCol] = Equipment.PlantID;
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = Equipment.Descrip;
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = Equipment.Location;
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = issuedFull;
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = Equipment.AcquireDate.ToShortDateString();
                        }
                         Microsoft.Office.Interop.Excel.Range last = xlsheet.Cells.SpecialCells(XlCellType.xlCellTypeLastCell, Type.Missing);
                        last.EntireRow.Borders.Color = ColorTranslator.ToOle(System.Drawing.Color.Black);
                        last.RowHeight = 20;

                        int oddVal = last.Row;
                        if ((oddVal % 2) == 0)
                            last.EntireRow.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.White);
                        else
                            last.EntireRow.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.LightYellow);
                    }

                }
               


            }


        }
        /// <summary>
        /// Adds the plant register. It has six fixed headings, plus one heading per matching
        /// certification from column 7 on. Below them it writes one row per equipment item of any
        /// type, giving the description, plant id, registration number and date, VIN and engine
        /// number.
        /// </summary>
        private void WritePlant(Worksheet xlsheet)
        {
            xlsheet = (Worksheet)xlapp.Worksheets.Add(System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value);
            xlsheet = xlbook.ActiveSheet;

            // Sheet names must be unique within a workbook, so this fixed name can be set only
            // once per workbook.
            xlsheet.Name = "Plant-Equipment Register";

            // The header shading spans columns A to S and rows 1 to 2. The freeze keeps column A
            // and both header rows visible.
            Microsoft.Office.Interop.Excel.Range r = xlsheet.get_Range("A1", "S2");
            r.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.Green);
            r.EntireRow.Font.Bold = true;
            r.RowHeight = 25;
            xlsheet.Activate();
            xlsheet.Application.ActiveWindow.SplitColumn = 1;
            xlsheet.Application.ActiveWindow.SplitRow = 2;
            xlsheet.Application.ActiveWindow.FreezePanes = true;
            // Row 2 holds the headings. Turning on AutoFilter there with field 1, no criteria and
            // a visible drop-down adds filter buttons to the heading row without hiding any data.
            Microsoft.Office.Interop.Excel.Range r1 = xlsheet.Rows[2,Type.Missing];
            r1.Activate();
            r1.Select();
            r1.AutoFilter(1, Type.Missing, XlAutoFilterOperator.xlAnd,Type.Missing, true);
            r = xlsheet.get_Range("A2", "A2000");
            r.ColumnWidth = 25;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("B2", "B2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("C2", "C2000");
            r.ColumnWidth = 10;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("D2", "D2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("E2", "E2000");
            r.ColumnWidth = 25;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("F2", "F2000");
            r.ColumnWidth = 20;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);



            // A start row of 2 puts the first item on row 3.
            nRow = 2;
            nCol = 1;

            xlsheet.Cells[1, 1] = "Plant - Equipment Register";
            xlsheet.Cells[2, 1] = "Equipment";
            xlsheet.Cells[2, 2] = "GAR #";
            xlsheet.Cells[2, 3] = "Rego #";
            xlsheet.Cells[2, 4] = "Rego Date";
            xlsheet.Cells[2, 5] = "Vin #";
            xlsheet.Cells[2, 6] = "Engine #";
            // Certification headings begin directly after the six fixed headings.
            nCol = 7; //load licence types

            // Each certification this query returns adds one heading, so n matches fill columns 7
            // to 6+n.
            List<Certification> certs = Certifications.FindBy(Constants.CertificationFields.TypeID, "<", "0");
            foreach (Certification cert in certs)
            {
                xlsheet.Cells[2, nCol] = cert.CertifName;
                nCol++;
            }

            if (Project == null)
            {

                equips = Equipments.FindBy(Constants.EquipmentFields.Active, "=", true);
            }
            else
            {
                projectEquips = ProjectEquipments.FindBy(Constants.ProjectEquipmentFields.ProjectID, "=", Project.ID);

            }

            // Rows fill only the six fixed columns, so the certification columns stay blank. nCol
            // ends at 7 after each row and is reset for the next one.
            if (equips != null)
            {
                foreach (Equipment equipment in equips)
                {
                   
                        nCol = 1;
                        nRow++;
                        xlsheet.Cells[nRow, nCol] = equipment.Descrip;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equipment.PlantID;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equipment.RegoNum;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equipment.RegoDate.ToShortDateString();
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equipment.VIN;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equipment.EngineNum;
                        nCol++;

                    }
                
            }

            if (projectEquips != null)
            {
                foreach (ProjectEquipment projEquip in projectEquips)
                {
                    // Links whose equipment cannot be found are skipped without leaving a blank
                    // row.
                    var equip = Equipments.FindByID(projEquip.EquipID);

                    if (equip != null)
                    {
                        nCol = 1;
                        nRow++;
                        xlsheet.Cells[nRow, nCol] = equip.Descrip;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.PlantID;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.RegoNum;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.RegoDate.ToShortDateString();
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.VIN;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.EngineNum;
                        nCol++;
                    }


                }



            }
            // Borders, height and the stripe are applied once, after all rows are written, and
            // only to the row of the last used cell.
            Microsoft.Office.Interop.Excel.Range last = xlsheet.Cells.SpecialCells(XlCellType.xlCellTypeLastCell,Type.Missing);
            last.EntireRow.Borders.Color = ColorTranslator.ToOle(System.Drawing.Color.Black);
            last.RowHeight = 20;

            int oddVal = last.Row;
            if ((oddVal % 2) == 0)
                last.EntireRow.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.White);
            else
                last.EntireRow.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.LightYellow);
        }
        /// <summary>
        /// Adds the vehicle height register: a title in row 1, a Rear Dump Trucks label over column
        /// E in row 2, headings in row 3, and one row for each item whose HeightMax is above 4.0.
        /// </summary>
        private void WriteVehicleHeights()
        {
            Worksheet xlsheet = (Worksheet)xlapp.Worksheets.Add(System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value);
            xlsheet = xlbook.ActiveSheet;

            xlsheet.Name = "Vehicle Height Register";

            // The header block covers rows 1 to 3 here. The freeze at row 3 keeps all three rows
            // visible, and the filter sits on heading row 3.
            Microsoft.Office.Interop.Excel.Range r = xlsheet.get_Range("A1", "G3");
            r.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.Yellow);
            r.EntireRow.Font.Bold = true;
            r.RowHeight = 25;
            xlsheet.Activate();
            xlsheet.Application.ActiveWindow.SplitColumn = 1;
            xlsheet.Application.ActiveWindow.SplitRow = 3;
            xlsheet.Application.ActiveWindow.FreezePanes = true;
            Microsoft.Office.Interop.Excel.Range r1 = xlsheet.Rows[3, Type.Missing];
            r1.Activate();
            r1.Select();
            r1.AutoFilter(1, Type.Missing, XlAutoFilterOperator.xlAnd, Type.Missing, true);
            xlsheet.Cells[1, 1] = "Vehicle Height Register";
            xlsheet.Cells[2, 5] = "Rear Dump Trucks";
            xlsheet.Cells[3, 1] = "Equipment #";
            xlsheet.Cells[3, 2] = "Description";
            xlsheet.Cells[3, 3] = "Date";
            xlsheet.Cells[3, 4] = "Travel Height";
            xlsheet.Cells[3, 5] = "Tray Up";
            xlsheet.Cells[3, 6] = "Tray Down";
            xlsheet.Cells[3, 7] = "Inspected By";
       

            // Columns A and B get red text from row 3 down, which covers both the headings and the
            // equipment numbers and descriptions.
            r = xlsheet.get_Range("A3", "A2000");
            r.ColumnWidth = 25;
            r.Font.Color = ColorTranslator.ToOle(System.Drawing.Color.Red);
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("B3", "B2000");
            r.ColumnWidth = 25;
            r.Font.Color = ColorTranslator.ToOle(System.Drawing.Color.Red);
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("C2", "C2000");
            r.ColumnWidth = 10;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("D2", "D2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("E2", "E2000");
            r.ColumnWidth = 25;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("F2", "F2000");
            r.ColumnWidth = 20;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("G2", "G2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            // A start row of 3 puts the first listed item on row 4.
            nRow = 3;
            nCol = 1;
            if (Project == null)
            {
               
                equips = Equipments.FindBy(Constants.EquipmentFields.Active, true, Constants.EquipmentFields.PlantID);
            }
            else
            {
                projectEquips = ProjectEquipments.FindBy(Constants.ProjectEquipmentFields.ProjectID, "=", Project.ID);

            }

            if (equips != null)
            {
                foreach (Equipment equip in equips)
                {
                    // The comparison is strict, so an item with a HeightMax of exactly 4.0 is left
                    // out and one with 4.1 is listed.
                    if (equip.HeightMax > 4.0M)
                    {
                        nCol = 1;
                        nRow++;
                        xlsheet.Cells[nRow, nCol] = equip.PlantID;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.Descrip;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.InspectionDate.ToShortDateString();
                        nCol++;
                        // HeightMin goes under Travel Height and HeightMax under Tray Up. The
                        // double increment skips column 6, so Tray Down stays blank and UpdateUser
                        // lands under Inspected By in column 7.
                        xlsheet.Cells[nRow, nCol] = equip.HeightMin;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.HeightMax;
                        nCol++;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = equip.UpdateUser;
                        nCol++;

                    }
                }
            }

            // The same filter and column layout apply to the project's equipment, and links whose
            // equipment cannot be found are skipped.
            if (projectEquips != null)
            {
                foreach (ProjectEquipment projEquip in projectEquips)
                {
                    Equipment equip = Equipments.FindByID(projEquip.EquipID);

                    if (equip != null)
                    {
                        if (equip.HeightMax > 4.0M)
                        {
                            nCol = 1;
                            nRow++;
                            xlsheet.Cells[nRow, nCol] = equip.PlantID;
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = equip.Descrip;
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = equip.InspectionDate.ToShortDateString();
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = equip.HeightMin;
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = equip.HeightMax;
                            nCol++;
                            nCol++;
                            xlsheet.Cells[nRow, nCol] = equip.UpdateUser;
                            nCol++;
                        }
                    }

                }
            }
            // Borders and the stripe are applied once, to the row of the last used cell, after all
            // rows are written.
            Microsoft.Office.Interop.Excel.Range last = xlsheet.Cells.SpecialCells(XlCellType.xlCellTypeLastCell, Type.Missing);
            last.EntireRow.Borders.Color = ColorTranslator.ToOle(System.Drawing.Color.Black);
            last.RowHeight = 20;

            int oddVal = last.Row;
            if ((oddVal % 2) == 0)
                last.EntireRow.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.White);
            else
                last.EntireRow.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.LightYellow);

        }

        /// <summary>
        /// Adds the MSDS register: a title in B1, nine headings in row 2 and, from row 4, one row
        /// per MSDS record joined to its stock item, hazard class and document. Every record is
        /// listed whether or not a project is set.
        /// </summary>
        private void WriteHazardRegister()
        {
            Worksheet xlsheet = (Worksheet)xlapp.Worksheets.Add(System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value);
            xlsheet = xlbook.ActiveSheet;

            xlsheet.Name = "Hazards Register";

            // The shading covers columns A to H and rows 1 to 3, while the headings run to column
            // I. Rows 1 and 2 are frozen.
            Microsoft.Office.Interop.Excel.Range r = xlsheet.get_Range("A1", "H3");
            r.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.Maroon);
            r.Font.Color = ColorTranslator.ToOle(System.Drawing.Color.White);
            r.EntireRow.Font.Bold = true;
            r.RowHeight = 25;
            xlsheet.Activate();
            xlsheet.Application.ActiveWindow.SplitColumn = 1;
            xlsheet.Application.ActiveWindow.SplitRow = 2;
            xlsheet.Application.ActiveWindow.FreezePanes = true;
            Microsoft.Office.Interop.Excel.Range r1 = xlsheet.Rows[2, Type.Missing];
            r1.Activate();
            r1.Select();
            r1.AutoFilter(1, Type.Missing, XlAutoFilterOperator.xlAnd, Type.Missing, true);
            xlsheet.Cells[1, 2] = "MSDS Register";
            xlsheet.Cells[2, 1] = "Product Name";
            xlsheet.Cells[2, 2] = "Manufacturer";
            xlsheet.Cells[2, 3] = "Date Issue";
            xlsheet.Cells[2, 4] = "Emergency Phone No.";
            xlsheet.Cells[2, 5] = "NOHSC Classification";
            xlsheet.Cells[2, 6] = "Quantity";
            xlsheet.Cells[2, 7] = "Approved";
            xlsheet.Cells[2, 8] = "Approved Date";
            xlsheet.Cells[2, 9] = "Docs";

            r = xlsheet.get_Range("A3", "A2000");
            r.ColumnWidth = 35;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("B3", "B2000");
            r.ColumnWidth = 30;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("C2", "C2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("D2", "D2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);
            
            r = xlsheet.get_Range("E2", "E2000");
            r.ColumnWidth = 35;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("F2", "F2000");
            r.ColumnWidth = 10;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("G2", "G2000");
            r.ColumnWidth = 25;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("H2", "H2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("I2", "I2000");
            r.ColumnWidth = 25;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);


            // A start row of 3 plus the increment before each record leaves row 3 empty and starts
            // the data on row 4.
            nRow = 3;
            nCol = 1;

            List<MSDSRegister> msds = MSDSRegisters.Find();
            foreach (MSDSRegister msdsHeader in msds)
            {   
               

                    StockItem stock = StockItems.FindByID(msdsHeader.StockID);
                    // A record whose stock item no longer resolves still gets a row. That row has
                    // a fixed note in column A and the StockID in column B.
                    if (stock == null)
                    {
                        nCol = 1;
                        nRow++;
                        xlsheet.Cells[nRow, nCol] = "This item is no longer in the stock system";
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = msdsHeader.StockID;
                    }
                    else
                    {
                        // Both lookups run before anything is written. Either result may be null,
                        // and each is checked when its column is written.
                        HazardsNOHSC NOHSC = HazardsNOHSCs.FindByID(msdsHeader.NOHSCClass);

                        NorlaVio.BusinessEntities.DocManagement Doc = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(msdsHeader.MSDSDocs);

                        nCol = 1;
                        nRow++;
                        xlsheet.Cells[nRow, nCol] = stock.Description;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = stock.Brand;
                        nCol++;
                        // IssueDate is written as the raw value, while ApprovalDate further on is
                        // converted to a short-date string first.
                        xlsheet.Cells[nRow, nCol] = msdsHeader.IssueDate;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = msdsHeader.EmergencyPhone;
                        nCol++;
                        if (NOHSC != null)
                        {
                            xlsheet.Cells[nRow, nCol] = NOHSC.Description;
                            // Builds a one-cell range at the current position so that the hazard
                            // class's own colours can be applied to it. The colour names come from
                            // the NOHSC record, are resolved with Color.FromName, and are
                            // converted with ToWin32 into the RGB value Excel expects.
                            Microsoft.Office.Interop.Excel.Range cell = xlsheet.Range[(Microsoft.Office.Interop.Excel.Range)xlsheet.Cells[nRow, nCol], (Microsoft.Office.Interop.Excel.Range)xlsheet.Cells[nRow, nCol]];
                            Color color = Color.FromName(NOHSC.BackColor1);
                            Color color1 = Color.FromName(NOHSC.ForeColor);
                            cell.Interior.Color = ColorTranslator.ToWin32(color);
                            cell.Font.Color = ColorTranslator.ToWin32(color1);
                        }
                        else
                        {
                            // When no class matches, the cell reads None Found and keeps the
                            // default colours.
                            xlsheet.Cells[nRow, nCol] = "None Found";
                        }
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = stock.OnHandQty;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = msdsHeader.Approved;
                        nCol++;
                        xlsheet.Cells[nRow, nCol] = msdsHeader.ApprovalDate.ToShortDateString();
                        nCol++;
                        // When no document is found, the Docs cell stays empty.
                        if (Doc != null)
                        {

                            xlsheet.Cells[nRow, nCol] = Doc.DocTitle;
                        }
                    }
                }
            }
        /// <summary>
        /// Adds a one-column list of every NOHSC hazard description, with a title in A1 and a
        /// heading in A2. It filters the heading row but does not set any freeze panes.
        /// </summary>
        private void WriteHazardGroups()
        {
            Worksheet xlsheet = (Worksheet)xlapp.Worksheets.Add(System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value);
            xlsheet = xlbook.ActiveSheet;

            xlsheet.Name = "Hazard Groups";

            Microsoft.Office.Interop.Excel.Range r = xlsheet.get_Range("A1", "A2");
            r.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.Maroon);
            r.Font.Color = ColorTranslator.ToOle(System.Drawing.Color.White);
            r.EntireRow.Font.Bold = true;
            r.RowHeight = 25;
            xlsheet.Activate();
            Microsoft.Office.Interop.Excel.Range r1 = xlsheet.Rows[2, Type.Missing];
            r1.Activate();
            r1.Select();
            r1.AutoFilter(1, Type.Missing, XlAutoFilterOperator.xlAnd, Type.Missing, true);
            xlsheet.Cells[1, 1] = "Hazard NOHCS Listing";
            xlsheet.Cells[2, 1] = "Description";

            r = xlsheet.get_Range("A3", "A2000");
            r.ColumnWidth = 46;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);


            // A start row of 3 puts the first description on row 4.
            nRow = 3;
            nCol = 1;

            List<HazardsNOHSC> hazards = HazardsNOHSCs.Find();
            foreach (HazardsNOHSC hazard in hazards)
            {
                nCol = 1;
                nRow++;

                xlsheet.Cells[nRow, nCol] = hazard.Description;
            }
        }

        /// <summary>
        /// Builds an SOP training sheet. For each SOP it writes one row per training record, with
        /// the employee's AKA, a role description and the renewal due date.
        /// </summary>
        private void WriteSOPs()
        {
            Worksheet xlsheet = (Worksheet)xlapp.Worksheets.Add(System.Reflection.Missing.Value,
            System.Reflection.Missing.Value, System.Reflection.Missing.Value,
            System.Reflection.Missing.Value);
            xlsheet = xlbook.ActiveSheet;

            xlsheet.Name = "SOPs Register";

            Microsoft.Office.Interop.Excel.Range r = xlsheet.get_Range("A1", "H3");
            r.Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.Wheat);
            r.Font.Color = ColorTranslator.ToOle(System.Drawing.Color.Blue);
            r.EntireRow.Font.Bold = true;
            r.RowHeight = 25;
            xlsheet.Activate();
            xlsheet.Application.ActiveWindow.SplitColumn = 1;
            // The freeze and the cursor use row 4 and a start row of 5, so the data begins on row
            // 6 while the headings sit in row 2.
            xlsheet.Application.ActiveWindow.SplitRow = 4;
            xlsheet.Application.ActiveWindow.FreezePanes = true;
            Microsoft.Office.Interop.Excel.Range r1 = xlsheet.Rows[4, Type.Missing];
            r1.Activate();
            r1.Select();
            xlsheet.Cells[1, 2] = "SOPs Register";
            xlsheet.Cells[2, 1] = "Name";
            xlsheet.Cells[2, 2] = "Role";

            r = xlsheet.get_Range("A3", "A2000");
            r.ColumnWidth = 30;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("B3", "B2000");
            r.ColumnWidth = 30;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("C2", "C2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("D2", "D2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("E2", "E2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("F2", "F2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("G2", "G2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("H2", "H2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);

            r = xlsheet.get_Range("I2", "I2000");
            r.ColumnWidth = 15;
            r.EntireColumn.NumberFormat = "@";
            r.EntireColumn.BorderAround2(Type.Missing, XlBorderWeight.xlThin, XlColorIndex.xlColorIndexAutomatic, Type.Missing, Type.Missing);


            nRow = 5;
            nCol = 1;

            List<SOP> SOPs = NorlaVio.BusinessLogicLayer.SOPs.Find();
            foreach (SOP SOP in SOPs)
            {
                // The title and number go into the same two cells for every SOP, so after the loop
                // those cells show only the last SOP's values.
                xlsheet.Cells[2, 3] = SOP.Title;
                xlsheet.Cells[2, 4] = SOP.SOPNum;
                List<Training> reqs = Trainings.FindBy(Constants.TrainingFields.DocID, SOP.ID);
                foreach (Training req in reqs)
                {
                    Employee emp = Employees.FindByID(req.EmpID);
                    Role role = Roles.FindByID(req.EmpID);

                    nCol = 1;
                    // The row advances before the employee check, so a record whose employee
                    // cannot be found leaves an empty row.
                    nRow++;


                    if (emp != null)
                    {
                        xlsheet.Cells[nRow, nCol] = emp.AKA;
                        nCol++;
                        if (role != null)
                        {
                            xlsheet.Cells[nRow, nCol] = role.Description;
                        }
                        nCol++;
                        // The due date is the completion date plus RenewalPeriod months. AddMonths
                        // clamps to the end of the month, so a completion on day 31 plus one month
                        // lands on the last day of a shorter month.
                        xlsheet.Cells[nRow, nCol] = req.DateCompleted.AddMonths(SOP.RenewalPeriod);
                        nCol++;
                        if (req.DateCompleted.AddMonths(SOP.RenewalPeriod) >= DateTime.Today)
                        {
                            Microsoft.Office.Interop.Excel.Range cell = xlsheet.Range[(Microsoft.Office.Interop.Excel.Range)xlsheet.Cells[nRow, nCol], (Microsoft.Office.Interop.Excel.Range)xlsheet.Cells[nRow, nCol]];
                            Color color = Color.FromName("Red");
                        }

                    }
                }
            }




        }


        /// <summary>
        /// Shuts down the Excel session. It saves the first open workbook, closes everything, quits
        /// Excel, releases the COM references, forces a garbage collection and ends a process named
        /// Excel.
        /// </summary>
        private void StopExcel()
        {
            if (xlapp != null)
            {
                // The save runs before the close calls so that pending changes reach the file that
                // CMS_Load saved.
                xlapp.Workbooks[1].Save();
                xlbook.Close(null, null, null);
                xlapp.Workbooks.Close();
                xlapp.Quit();
                // Releasing the runtime callable wrappers, then nulling the fields and collecting,
                // drops the managed references to the COM objects so the Excel process is free to
                // exit.
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlapp);
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlsheetPlant);
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlbook);





                xlsheetPlant = null;
                xlbook = null;
                xlapp = null;


                GC.Collect();

                // GetProcessesByName returns every process with that name, and only the first
                // element is killed. With no match the array is empty, and indexing it throws
                // IndexOutOfRangeException.
                Process[] proceses = Process.GetProcessesByName("Excel");
                proceses[0].Kill();
            }

        }

        #region Events
        /// <summary>
        /// Because ControlBox is false, this is the only exit when no project is set. Closing the
        /// form leaves the workbook open in the visible Excel.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Sends the saved workbook to the project's contact and then closes the form. Project is
        /// read without a null check because the button is visible only when Load found a project.
        /// </summary>
        private void btnEmail_Click(object sender, EventArgs e)
        {
            // Quitting Excel closes the workbook that was saved to xlFileName before that same
            // file is attached.
            xlapp.Quit();
            xlapp = null;
            // ContactName is used as a contact id. An id of zero or less means no contact, a
            // positive id that does not resolve gets its own message, and a contact with an empty
            // email gets a third message.
            if (Project.ContactName > 0)
            {
                Contact contact = Contacts.FindByID(Project.ContactName);
                if (contact != null)
                {
                    if (!string.IsNullOrEmpty(contact.Email))
                    {
                        const string body = @"Please find attached the most recent version of the CMS file for the above project.";

                       // The subject carries the project number, and the attachment is the file
                       // saved when the form loaded.
                       EmailUtils.SendEmail(contact.Email, "CMS for project " + Project.ProjectNum,body,xlFileName);
                       
                    }
                    else
                    {
                    DevExpress.XtraEditors.XtraMessageBox.Show("The project contact does not have a valid email address",
                        "Small problem");
                    }
                }
                else
                {
                    DevExpress.XtraEditors.XtraMessageBox.Show("No contact could be located",
                        "Small problem");
                }

            }
            else
            {
                DevExpress.XtraEditors.XtraMessageBox.Show("No contact has been allocated against this project",
                "Small problem");
            }
            // Runs after a send and after each message box, so the dialog closes on every path
            // through the checks.
            Close();
        }
        #endregion

        /// <summary>
        /// Standard dispose that releases the designer container only when disposing. The Excel
        /// objects are not touched here.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout: the label sits at the top, the Email CMS button is hidden until Load
        /// shows it, the Close button is below it, and the Load event is wired to CMS_Load.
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
            // CMS
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(247, 132);
            this.ControlBox = false;
            this.Controls.Add(this.btnEmail);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.lblComplete);
            this.Name = "CMS";
            this.Text = "CMS Report";
            this.Load += new System.EventHandler(this.CMS_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
