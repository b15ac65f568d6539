/*
 * Works out a project's money figures by gathering its timesheets, purchase orders, travel
 * bookings and invoices through the business-layer finders, besides plain forwarders to the
 * data-access Projects class. CalcTotals reports through ref parameters: timesheet charges come
 * either from stored formulae, turned into C# source and run through Utils.CompileAndRun, or from
 * employee and equipment rate tables, as the ComplexCalculations preference decides. The formula
 * path builds its source in the static formulaCode array, which ResetFormula must restore before
 * each formula is appended. FormulaPart checks every piece of stored text before it enters that
 * source, and CalcAssetTotals prices one equipment item's logged time on its own.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.CodeDom.Compiler;
using System.Reflection;
using System.Runtime.CompilerServices;

using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// All members are static, and formulaCode is the only state that changes between calls.
    /// </summary>
    public class Projects
    {
        /// <summary>
        /// Holds one string: the generated source up to the body of Main, which returns Double.
        /// ResetFormula writes the same text back, and each formula's statements plus three closing
        /// braces are appended before compiling; being static, it is shared by every call of
        /// CalcTotals.
        /// </summary>
        public static string[] formulaCode = new string[] { @"using System; namespace FormulaNS { public class Formula { public static Double Main() { " };

        #region Standard Methods
        /// <summary>
        /// Finds all instances of Projects
        /// </summary>
        public static List<Project> Find()
        {
            return DataAccessLayer.Projects.SelectAll();
        }

        /// <summary>
        /// Finds a record in the Projects table using the ID
        /// </summary>
        public static Project FindByID(int ID)
        {
        return DataAccessLayer.Projects.SelectById(ID);
        }

        /// <summary>
        /// Finds all instances of Projects using a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will use the "=" operator in the search.
        /// </remarks>
        public static List<Project> FindBy(ProjectFields fieldName, object value)
        {
            return DataAccessLayer.Projects.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Finds all instances of Projects using a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will accept any operator, however, it is the responsibility of the 
        /// developer to ensure that the operator is valid.
        /// </remarks>
        public static List<Project> FindBy(ProjectFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.Projects.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Finds all instances of Projects using sorted by a specific field, using 
        /// a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will use the "=" operator in the search.
        /// </remarks>
        public static List<Project> FindBy(ProjectFields fieldName, object value, ProjectFields sortField)
        {
            return DataAccessLayer.Projects.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Finds all instances of Projects using sorted by a specific field, using 
        /// a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will accept any operator, however, it is the responsibility of the 
        /// developer to ensure that the operator is valid.
        /// </remarks>
        public static List<Project> FindBy(ProjectFields fieldName, string operatorType, object value, ProjectFields sortField)
        {
            return DataAccessLayer.Projects.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save an instance of Projects. If the object does not exist in the database, it 
        /// will be created. If it exists in the database, it will be updated.
        /// </summary>
        public static bool Save(ref Project project)
        {
            bool operationSuccessful = false;
            
            // Two data-layer calls: a lookup by ID, then Update when found or Insert otherwise,
            // where Insert can replace the caller's object through ref.
            if (DataAccessLayer.Projects.SelectById(project.ID) != null)
            {
                operationSuccessful = DataAccessLayer.Projects.Update(project);
            }
            else
            {
                operationSuccessful = DataAccessLayer.Projects.Insert(ref project);
            }

            return operationSuccessful;
        }

        /// <summary>
        /// Deletes a record from the Projects table. 
        /// </summary>
        public static bool Delete(Project project)
        {
            return DataAccessLayer.Projects.Delete(project);
        }

        /// <summary>
        /// Delete all records in the Projects. 
        /// </summary>
        public static bool DeleteAll()
        {
            return DataAccessLayer.Projects.DeleteAll();
        }

        /// <summary>
        /// Calculates the totals for a project
        /// </summary>
        /// <param name="intID"></param>
        /// <param name="decLabourTotal"></param>
        /// <param name="decEquipTotal"></param>
        /// <param name="decMaterialsTotal"></param>
        /// <param name="decAccommodationTotal"></param>
        /// <param name="decTravelTotal"></param>
        /// <param name="decMealsTotal"></param>
        /// <param name="decAllTotal"></param>
        public static void CalcTotals(int intID, ref decimal decLabourTotal, ref decimal decEquipTotal, ref decimal decMaterialsTotal, ref decimal decAccommodationTotal, ref decimal decTravelTotal, ref decimal decMealsTotal, ref decimal decAllTotal, ref decimal decLabourHours, ref decimal decInvoiceTotal, ref decimal decPaidTotal, ref decimal decFormula, ref Dictionary<int, decimal> chargesByGroup)
        {
            // Every scalar output is zeroed first, so values passed in are discarded.
            // chargesByGroup is not cleared and only its existing keys are added to, so the caller
            // chooses the tracked groups and any starting values carry over.
            decAllTotal = 0;
            decInvoiceTotal = 0;
            decPaidTotal = 0;
            decFormula = 0;
            decLabourTotal = 0;
            decEquipTotal = 0;
            decMaterialsTotal = 0;
            decAccommodationTotal = 0;
            decTravelTotal = 0;
            decMealsTotal = 0;
            decLabourHours = 0;

            #region Declarations

            String strFormula = String.Empty;

            // The project is used only on the rate-table path, for its LabourChargeRate and
            // EquipChargeRate level numbers.
            Project projObj = FindByID(intID);

            // Invoices are loaded up front but summed only at the end, after all costs.
            List<InvoiceHeader> invHeads = InvoiceHeaders.FindBy(InvoiceHeaderFields.ProjectID, intID);
            List<TimeSheet> projTimesheets = TimeSheets.FindBy(TimeSheetFields.ProjectID, intID);

            #endregion

            #region Timesheets
            if (projTimesheets.Count > 0)
            {
                foreach (TimeSheet t in projTimesheets)
                {
                    List<TimeSheetActivity> tsActivities = TimeSheetActivitys.FindBy(TimeSheetActivityFields.TimeSheetID, t.ID);
                    // Reread for every timesheet; it serves only to test that the project has any
                    // formulae at all.
                    List<ProjectFormulae> projForms = ProjectFormulaes.FindBy(ProjectFormulaeFields.ProjectID, intID);

                    // Preference row 1 is read once per timesheet. A true ComplexCalculations
                    // value sends the timesheet through its activities and formulae; otherwise its
                    // own hours, employee, equipment and single material are priced.
                    if (Convert.ToBoolean(ProjectPrefs.GetField(ProjectPrefFields.ComplexCalculations)))
                    {
                        // With no activities, or no formulae on the project, nothing is added for
                        // this timesheet, not even the activity materials priced further down.
                        if (tsActivities.Count > 0 && projForms.Count > 0)
                        {
                            foreach (var tsActivity in tsActivities)
                            {
                                // The activity's ActivityID is a project charge rate ID; this rate
                                // feeds unquoted ProjectChargeRates references and the group
                                // split, so it must exist whenever a formula runs.
                                ProjectChargeRate chRateObj = ProjectChargeRates.FindByID(tsActivity.ActivityID);

                                // Rows for this project and activity, ordered by FormulaNum; rows
                                // sharing a FormulaNum make up one formula, and each distinct
                                // number is compiled and run separately, its result adding to the
                                // total.
                                List<ProjectFormulae> projForm = ProjectFormulaes.FindBy(ProjectFormulaeFields.ProjectID, "=", intID, ProjectFormulaeFields.ActivityID, "=", tsActivity.ActivityID, ProjectFormulaeFields.FormulaNum);
                                ResetFormula();

                                if (projForm.Count > 0)
                                {
                                    var FormulaNumbers = from p in projForm
                                                         select p.FormulaNum;

                                    foreach (var formNum in FormulaNumbers.Distinct())
                                    {
                                        #region Construct formula string
                                        // Both the statement text and the shared source are
                                        // restored here, so one formula's statements never carry
                                        // into the next.
                                        strFormula = String.Empty;
                                        ResetFormula();
                                        int numberPos = 0;

                                        // Rows of one formula are taken in Parent order, which
                                        // fixes the order of the IF, THEN and ELSE pieces in the
                                        // generated code.
                                        var query = from p in projForm
                                                    where p.FormulaNum == formNum
                                                    orderby p.Parent
                                                    select p;

                                        foreach (ProjectFormulae f in query)
                                        {
                                            numberPos++;

                                            String field1 = f.Field1;
                                            String param = f.Parameter;

                                            String tableName = String.Empty;
                                            String fieldName = String.Empty;

                                            #region left side
                                            //Determine tablename (and fieldnames
                                            if (field1.Contains('('))
                                            {
                                                field1 = field1.Substring(field1.IndexOf('(') + 1, field1.Length - 1);
                                            }

                                            //Determine table and field names
                                            if (field1.Contains('.'))
                                            {
                                                // Text before the first dot is the table and the
                                                // rest the field, so "TimeSheet.HoursWorked" gives
                                                // table "TimeSheet" and field "HoursWorked". Without
                                                // a dot both stay empty and field1 keeps its literal
                                                // text, such as a plain number.
                                                int index = field1.IndexOf('.');
                                                tableName = field1.Substring(0, index);
                                                fieldName = field1.Substring(index + 1, field1.Length - index - 1);
                                            }

                                            // Shared by both sides; each quoted reference fills it
                                            // with its own lookup.
                                            List<ProjectChargeRate> pcrs = new List<ProjectChargeRate>();

                                            if (fieldName.Contains('\"')) // e.g. ProjectChargeRates."Slinger"
                                            {
                                                // remove quotes
                                                fieldName = fieldName.Substring(1, fieldName.Length - 2);

                                                //Send to ProjectChargeRates
                                                pcrs = ProjectChargeRates.FindBy(ProjectChargeRateFields.RateName, fieldName);

                                                // The rate is found by name alone, not limited to
                                                // this project, and the first match's ChargeRate
                                                // replaces the reference.
                                                if (pcrs.Count > 0)
                                                {
                                                    var bigger = pcrs[0].ChargeRate;
                                                    field1 = bigger.ToString();
                                                }

                                                // A rate of zero or less gives way to its charge
                                                // group's GroupRate when that group exists. With no
                                                // rate of that name, field1 keeps the quoted
                                                // reference and FormulaPart throws on it.
                                                if (pcrs.Count > 0 && Convert.ToDecimal(field1) <= 0)
                                                {
                                                    ChargeGroup grpObj = DataAccessLayer.ChargeGroups.SelectById(pcrs[0].ChargeGroup);
                                                    if (grpObj != null)
                                                    {
                                                        var bigger = grpObj.GroupRate;
                                                        field1 = bigger.ToString();
                                                    }
                                                }
                                            }
                                            else
                                            {
                                                // Unquoted references read a named field from the
                                                // objects in hand: the activity's charge rate, the
                                                // activity, or the current timesheet; any other
                                                // table name leaves field1 unchanged.
                                                switch (tableName)
                                                {
                                                    case "ProjectChargeRates":

                                                        field1 = Utils.DetermineFieldValue(fieldName, chRateObj);

                                                        // The rate field must convert to a decimal; zero or
                                                        // less falls back to the group rate, found through
                                                        // the rate's ChargeGroup field, as in the quoted
                                                        // case.
                                                        if (Convert.ToDecimal(field1) <= 0)
                                                        {
                                                            String grp = Utils.DetermineFieldValue("ChargeGroup", chRateObj);

                                                            ChargeGroup grpObj = DataAccessLayer.ChargeGroups.SelectById(Convert.ToInt32(grp));

                                                            if (grpObj != null)
                                                            {
                                                                var bigger = grpObj.GroupRate;
                                                                field1 = bigger.ToString();
                                                            }
                                                        }

                                                        break;
                                                    case "TimeSheetActivity":

                                                        field1 = Utils.DetermineFieldValue(fieldName, tsActivity);

                                                        break;
                                                    case "TimeSheet":

                                                        // TimeSheet fields come from the timesheet of the
                                                        // outer loop, which owns the current activity.
                                                        field1 = Utils.DetermineFieldValue(fieldName, t);

                                                        break;
                                                }
                                            }

                                            // An empty lookup result falls back to the stored
                                            // text, so a blank field value leaves the reference
                                            // itself rather than an empty operand.
                                            if (field1 == String.Empty)
                                            {
                                                field1 = f.Field1;
                                            }
                                            
                                            #endregion

                                            #region Right side
                                            //Determine tablename (and fieldnames
                                            tableName = fieldName = String.Empty; // not the left side's, so a plain number stays a number
                                            // When the parameter contains a closing parenthesis
                                            // its last character is dropped, so
                                            // "ProjectChargeRates.ChargeRate)" becomes
                                            // "ProjectChargeRates.ChargeRate".
                                            if (param.Contains(')'))
                                            {
                                                param = param.Substring(0, param.Length - 1);
                                            }

                                            //Determine table and field names
                                            if (param.Contains('.'))
                                            {
                                                int index = param.IndexOf('.');
                                                tableName = param.Substring(0, index);
                                                fieldName = param.Substring(index + 1, param.Length - index - 1);
                                            }

                                            if (fieldName.Contains('\"')) // e.g. ProjectChargeRates."Slinger"
                                            {
                                                // remove quotes
                                                fieldName = fieldName.Substring(1, fieldName.Length - 2);

                                                //Send to ProjectChargeRates
                                                pcrs = ProjectChargeRates.FindBy(ProjectChargeRateFields.RateName, fieldName);

                                                // Unlike the left side, a quoted right-hand rate
                                                // uses ChargeRate as found, with no charge group
                                                // fallback when it is zero or less.
                                                if (pcrs.Count > 0)
                                                {
                                                    param = pcrs[0].ChargeRate.ToString();
                                                }
                                            }
                                            else
                                            {
                                                // Same tables as the left side, but a
                                                // ProjectChargeRates field is taken as read, again
                                                // without a group fallback.
                                                switch (tableName)
                                                {
                                                    case "ProjectChargeRates":

                                                        param = Utils.DetermineFieldValue(fieldName, chRateObj);

                                                        break;
                                                    case "TimeSheetActivity":

                                                        param = Utils.DetermineFieldValue(fieldName, tsActivity);

                                                        break;
                                                    case "TimeSheet":

                                                        param = Utils.DetermineFieldValue(fieldName, t);

                                                        break;
                                                }
                                            }

                                            // As on the left, an empty result restores the stored
                                            // parameter text.
                                            if (param == String.Empty)
                                            {
                                                param = f.Parameter;
                                            }
                                            #endregion

                                            // Both operands must now be numbers: FormulaPart
                                            // rewrites them in invariant culture, so a
                                            // current-culture "2,5" becomes "2.5" in the source,
                                            // and an unresolved reference throws
                                            // InvalidOperationException, ending CalcTotals.
                                            field1 = FormulaPart(field1);
                                            param = FormulaPart(param);
                                            // The operand is only checked against FormulaOperands;
                                            // the stored f.Operand goes into the source unchanged.
                                            FormulaPart(f.Operand, FormulaOperands);

                                            // A formula of one row becomes a single return:
                                            // HoursWorked 7.5, operand "*" and a charge rate of 40
                                            // give "return (7.5 * 40); ", so Main returns 300.
                                            if (query.Count() == 1)
                                            {
                                                strFormula += String.Format("return ({0} {1} {2}); ", field1, f.Operand, param);
                                            }
                                            else
                                            {
                                                // With several rows each connector emits one piece.
                                                // Rows IF 5 > 3, THEN 2 * 10, ELSE 0 + 0 give "if
                                                // ((5 > 3) ) return (2 * 10); else return (0 + 0);
                                                // ", where the THEN piece closes the condition
                                                // opened by IF.
                                                switch (f.Connector)
                                                {
                                                    case "IF":
                                                        strFormula += String.Format("{0} (({1} {2} {3}) ", f.Connector.ToLower(), field1, f.Operand, param);
                                                        break;
                                                    case "THEN":
                                                        strFormula += String.Format(") return ({0} {1} {2}); ", field1, f.Operand, param);
                                                        break;
                                                    case "ELSE":
                                                        strFormula += String.Format("{0} return ({1} {2} {3}); ", f.Connector.ToLower(), field1, f.Operand, param);
                                                        break;
                                                    default:
                                                        // Other connectors must be in FormulaConnectors and
                                                        // are written in lower case before their comparison;
                                                        // an empty connector adds nothing in front.
                                                        strFormula += String.Format("{0} ({1} {2} {3}) ", FormulaPart(f.Connector, FormulaConnectors).ToLower(), field1, f.Operand, param);
                                                        break;
                                                }
                                            }
                                        }

                                        #endregion

                                        #region Execute the formula (and put it into the total)
                                        // The appended statements and three closing braces finish
                                        // the Main, class and namespace opened by the reset text;
                                        // the source references System.dll only.
                                        formulaCode[0] += strFormula + " } } }";
                                        string[] refer = new string[] { "System.dll" };

                                        decimal finalForm = 0;
                                        // Utils.CompileAndRun receives the source, the references,
                                        // the type and method to call and a result type name, and
                                        // its decimal result is this formula's value.
                                        finalForm = Utils.CompileAndRun(formulaCode, refer, "FormulaNS.Formula", "Main", "Decimal");

                                        decFormula += finalForm;

                                        #region Group Charges (for splitting in project costs)

                                        // Only groups the caller already put in the dictionary
                                        // collect the value; formulae of other groups count in
                                        // decFormula but in no group.
                                        if (chargesByGroup.ContainsKey(chRateObj.ChargeGroup))
                                        {
                                            chargesByGroup[chRateObj.ChargeGroup] += finalForm;

                                        }

                                        #endregion

                                        #endregion
                                    }
                                }
                                #region Materials
                                //Get Materials
                                StockItem stockObj = new StockItem();

                                // Each activity carries up to two material lines, priced at the
                                // stock item's SellPrice times the quantity, so 3 units at 12.50
                                // add 37.50; a missing stock item adds nothing.
                                if (tsActivity.Material1Qty > 0)
                                {
                                    stockObj = StockItems.FindByID(tsActivity.Material1Type);

                                    if (stockObj != null)
                                    {
                                        decMaterialsTotal += (stockObj.SellPrice * tsActivity.Material1Qty);
                                    }
                                }

                                if (tsActivity.Material2Qty > 0)
                                {
                                    stockObj = StockItems.FindByID(tsActivity.Material2Type);

                                    if (stockObj != null)
                                    {
                                        decMaterialsTotal += (stockObj.SellPrice * tsActivity.Material2Qty);
                                    }
                                }
                                #endregion

                            }
                        }
                    }
                    else
                    {
                        // Rate-table path: hours are summed, and labour and equipment are priced
                        // from the level numbers set on the project.
                        decLabourHours += t.HoursWorked;

                        // The total comes back through the ref parameter; the returned value is
                        // not used.
                        CalculateEmployeeLabourCharges(t.EmployeeID, projObj.LabourChargeRate, t.HoursWorked, ref decLabourTotal);

                        // Equipment is charged only when an ID above zero is set, for the same
                        // hours as the labour.
                        if (t.EquipmentUsedID > 0)
                        {
                            CalculateEquipmentCharges(t.EquipmentUsedID, projObj.EquipChargeRate, t.HoursWorked, ref decEquipTotal);
                        }

                        // One material line per timesheet, priced at SellPrice times MaterialQty
                        // when the stock item exists.
                        if (t.MaterialQty > 0)
                        {
                            StockItem stockObj = StockItems.FindByID(t.MaterialID);

                            if (stockObj != null)
                            {
                                decMaterialsTotal += (stockObj.SellPrice * t.MaterialQty);
                            }
                        }
                    }
                }
            }
            #endregion

            #region Purchase Orders

            // Purchase orders count toward materials on both paths: every supplier invoice line's
            // QtyDelivered is priced at the stock item's SellPrice.
            List<NorlaVio.BusinessEntities.PurchaseOrder> purhs = PurchaseOrders.FindBy(NorlaVio.BusinessEntities.Constants.PurchaseOrderFields.ProjectID, intID);

            foreach (PurchaseOrder poObj in purhs)
            {
                List<SupplierInvoice> stInvs = SupplierInvoices.FindBy(SupplierInvoiceFields.PurchaseOrderID, poObj.ID);

                foreach (SupplierInvoice siObj in stInvs)
                {
                    List<SupplierInvoiceItem> stInvIts = SupplierInvoiceItems.FindBy(SupplierInvoiceItemFields.InvoiceID, siObj.ID);

                    foreach (SupplierInvoiceItem siiObj in stInvIts)
                    {
                        StockItem stockObj = StockItems.FindByID(siiObj.StockItemID);

                        if (stockObj != null)
                        {
                            decimal price = stockObj.SellPrice * siiObj.QtyDelivered;

                            decMaterialsTotal = decMaterialsTotal + price;
                        }

                    }
                }
            }

            #endregion

            #region ATMBookings

            List<ATMBooking> booklist = ATMBookings.FindBy(ATMBookingFields.ProjectID, intID);
            if (booklist.Count > 0)
            {
                foreach (ATMBooking atmobj in booklist)
                {
                    // Type is compared in upper case, so "Meals" and "MEALS" both count; any other
                    // type adds to no total.
                    switch (atmobj.Type.ToUpper())
                    {
                        case "ACCOMMODATION":
                            decAccommodationTotal += atmobj.Cost;
                            break;
                        case "MEALS":
                            decMealsTotal += atmobj.Cost;
                            break;
                        case "TRAVEL":
                            decTravelTotal += atmobj.Cost;
                            break;
                    }
                }
            }

            #endregion

            // The grand total adds the six cost figures and the formula results; invoice and paid
            // figures stay apart from it.
            decAllTotal = decEquipTotal + decLabourTotal + decMaterialsTotal + decAccommodationTotal + decTravelTotal + decMealsTotal + decFormula;

            #region Invoice Totals

            // Every invoice adds its InvTotal; a Paid one also adds InvTotal minus BalanceOwing,
            // so 1000 with 200 owing adds 800 to the paid total.
            foreach (InvoiceHeader invObj in invHeads)
            {
                decInvoiceTotal += invObj.InvTotal;

                if (invObj.Paid)
                {
                    decPaidTotal += (invObj.InvTotal - invObj.BalanceOwing);
                }
                
            }

            #endregion

        }

        /// <summary>
        /// Calculates totals for a single asset
        /// </summary>
        /// <param name="equipID"></param>
        /// <returns>Total cost for all hours spent on "project asset".</returns>
        public static decimal CalcAssetTotals(int equipID)
        {
            decimal decTotal = 0;

            // Activities are found by equipment ID across all projects, not just one.
            List<TimeSheetActivity> tsas = TimeSheetActivitys.FindBy(TimeSheetActivityFields.EquipmentID, equipID);

            if (tsas.Count > 0)
            {
                foreach (TimeSheetActivity tsaObj in tsas)
                {

                    TimeSpan ts;

                    decimal decChargeRate = 0;

                    // The activity's charge rate prices the time: ChargeRate when above zero, else
                    // the charge group's GroupRate, and zero when neither is found.
                    ProjectChargeRate rateObj = ProjectChargeRates.FindByID(tsaObj.ActivityID);

                    if (rateObj != null)
                    {
                        if (rateObj.ChargeRate > 0)
                        {
                            decChargeRate = rateObj.ChargeRate;
                        }
                        else
                        {
                            ChargeGroup grpObj = ChargeGroups.FindByID(rateObj.ChargeGroup);
                            if (grpObj != null)
                            {
                                decChargeRate = grpObj.GroupRate;
                            }
                        }
                    }

                    // Hours come from TimeEnd minus TimeStart; 09:00 to 11:30 is 2.5 hours, which
                    // at a rate of 40 adds 100.
                    ts = tsaObj.TimeEnd - tsaObj.TimeStart;

                    // TotalHours is a double and is converted to decimal before the
                    // multiplication.
                    decTotal += (Convert.ToDecimal(ts.TotalHours) * decChargeRate);

                }
            }

            return decTotal;
        }

        /// <summary>
        /// Puts back the opening text of formulaCode, dropping any statements appended for the
        /// previous formula.
        /// </summary>
        private static void ResetFormula()
        {
            formulaCode[0] = @"using System; namespace FormulaNS { public class Formula { public static Double Main() { ";
        }

        // The operands and connectors that the formula editor offers.
        private static readonly string[] FormulaOperands = { "*", "+", "-", "/", "=", "\u2260", ">", ">=", "<", "<=" };
        /// <summary>
        /// The empty entry lets a row with no connector pass FormulaPart.
        /// </summary>
        private static readonly string[] FormulaConnectors = { "", "IF", "AND", "OR", "THEN", "ELSE", "WHERE", "=", "<", ">" };

        /// <summary>
        /// Stored formula text as it goes into the compiled code: with no list, a number, written in
        /// invariant culture; with a list, text found in it. Any other text fails as a formula that
        /// does not compile.
        /// </summary>
        private static string FormulaPart(string text, params string[] offered)
        {
            decimal number;
            // With no list, the text must parse as a number in the current culture;
            // NumberStyles.Float accepts a sign, a decimal point and an exponent but no thousands
            // separator, so "1e3" becomes "1000".
            if (offered.Length == 0 && Decimal.TryParse(text, NumberStyles.Float, CultureInfo.CurrentCulture, out number))
                return number.ToString(CultureInfo.InvariantCulture);
            // With a list the match is exact and case-sensitive, and the text is returned
            // unchanged.
            if (offered.Contains(text))
                return text;
            throw new InvalidOperationException("Formula does not compile: " + text);
        }

        #endregion

        #region Calculations
        /// <summary>
        /// Level 1 to 8 picks the employee's ChargeRate of that number; when it is zero or less,
        /// index level minus one of the full EmployeeChargeRates list is used, so level N needs at
        /// least N rows. Level 3 with ChargeRate3 of 0, a third row of 35 and 8 hours adds 280. A
        /// missing employee adds nothing.
        /// </summary>
        private static decimal CalculateEmployeeLabourCharges(int empID, int projLabourRate, decimal hoursWorked, ref decimal decLabourTotal)
        {

            // All rate rows are loaded on every call, in the order the data layer returns them.
            List<BusinessEntities.EmployeeChargeRate> empRates = EmployeeChargeRates.Find();

            Employee chargedEmp = Employees.FindByID(empID);

            #region Labour

            if (chargedEmp != null)
            {
                switch (projLabourRate)
                {
                    case 1:
                        if (chargedEmp.ChargeRate1 > 0)
                        {
                            decLabourTotal += hoursWorked * chargedEmp.ChargeRate1;
                        }
                        else
                        {
                            decLabourTotal += hoursWorked * empRates[0].ChargingRate;
                        }
                        break;
                    case 2:
                        if (chargedEmp.ChargeRate2 > 0)
                        {
                            decLabourTotal += hoursWorked * chargedEmp.ChargeRate2;
                        }
                        else
                        {
                            decLabourTotal += hoursWorked * empRates[1].ChargingRate;
                        }
                        break;
                    case 3:
                        if (chargedEmp.ChargeRate3 > 0)
                        {
                            decLabourTotal += hoursWorked * chargedEmp.ChargeRate3;
                        }
                        else
                        {
                            decLabourTotal += hoursWorked * empRates[2].ChargingRate;
                        }
                        break;
                    case 4:
                        if (chargedEmp.ChargeRate4 > 0)
                        {
                            decLabourTotal += hoursWorked * chargedEmp.ChargeRate4;
                        }
                        else
                        {
                            decLabourTotal += hoursWorked * empRates[3].ChargingRate;
                        }
                        break;
                    case 5:
                        if (chargedEmp.ChargeRate5 > 0)
                        {
                            decLabourTotal += hoursWorked * chargedEmp.ChargeRate5;
                        }
                        else
                        {
                            decLabourTotal += hoursWorked * empRates[4].ChargingRate;
                        }
                        break;
                    case 6:
                        if (chargedEmp.ChargeRate6 > 0)
                        {
                            decLabourTotal += hoursWorked * chargedEmp.ChargeRate6;
                        }
                        else
                        {
                            decLabourTotal += hoursWorked * empRates[5].ChargingRate;   
                        }
                        break;
                    case 7:
                        if (chargedEmp.ChargeRate7 > 0)
                        {
                            decLabourTotal += hoursWorked * chargedEmp.ChargeRate7;
                        }
                        else
                        {
                            decLabourTotal += hoursWorked * empRates[6].ChargingRate;
                        }
                        break;
                    case 8:
                        if (chargedEmp.ChargeRate8 > 0)
                        {
                            decLabourTotal += hoursWorked * chargedEmp.ChargeRate8;
                        }
                        else
                        {
                            decLabourTotal += hoursWorked * empRates[7].ChargingRate;
                        }
                        break;
                    // Any other level uses ChargeRate1 with no fallback to the rate list, so a
                    // zero rate adds nothing.
                    default:
                        decLabourTotal += hoursWorked * chargedEmp.ChargeRate1;
                        break;
                }
            }

            #endregion

            // Returns the same running total it writes through ref.
            return decLabourTotal;
            
        }

        /// <summary>
        /// Same scheme as labour, using the equipment's own rates and the EquipmentChargeRates
        /// list, where level N falls back to index N minus one; a missing equipment record adds
        /// nothing.
        /// </summary>
        private static decimal CalculateEquipmentCharges(int equipID, int projEquipRate, decimal hoursWorked, ref decimal decEquipTotal)
        {
            List<EquipmentChargeRate> eqRates = EquipmentChargeRates.Find();

            Equipment chargedEq = Equipments.FindByID(equipID);

            #region Equipment

            if (chargedEq != null)
            {
                switch (projEquipRate)
                {
                    case 1:
                        if (chargedEq.ChargeRate1 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate1;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[0].ChargingRate;
                        }
                        break;
                    case 2:
                        if (chargedEq.ChargeRate2 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate2;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[1].ChargingRate;
                        }
                        break;
                    case 3:
                        if (chargedEq.ChargeRate3 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate3;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[2].ChargingRate;
                        }
                        break;
                    case 4:
                        if (chargedEq.ChargeRate4 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate4;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[3].ChargingRate;
                        }
                        break;
                    case 5:
                        if (chargedEq.ChargeRate5 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate5;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[4].ChargingRate; 
                        }
                        break;
                    case 6:
                        if (chargedEq.ChargeRate6 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate6;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[5].ChargingRate;
                        }
                        break;
                    case 7:
                        if (chargedEq.ChargeRate7 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate7;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[6].ChargingRate;
                        }
                        break;
                    case 8:
                        if (chargedEq.ChargeRate8 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate8;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[7].ChargingRate;
                        }
                        break;
                    // Unlike labour, any other level behaves like level 1, including its fallback
                    // to the first rate row.
                    default:
                        if (chargedEq.ChargeRate1 > 0)
                        {
                            decEquipTotal += hoursWorked * chargedEq.ChargeRate1;
                        }
                        else
                        {
                            decEquipTotal += hoursWorked * eqRates[0].ChargingRate;
                        }
                        break;
                }
            }
            #endregion

            return decEquipTotal;
        }
        #endregion
    }
}
