/*
 * A form for composing formulas line by line and saving them against a project's charge rate. Each
 * press of Add reads a connector, a field, an operand and a parameter, and appends one line of the
 * form "CONNECTOR (field operand parameter)" to the read-only memo. The field and parameter come
 * from the checked node of one of two tree lists hosted in popups, or else from the text box above
 * each tree. Choosing a project rebinds the charge rates and rebuilds both trees. Save validates
 * the memo, splits it into lines, parses each line into a ProjectFormulae record, and chains the
 * records through Parent, after which the inputs are locked until Copy is pressed.
 */
using System;
using System.Collections.Generic;
using DevExpress.XtraTreeList.Nodes;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Mask;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    public partial class FormulaEditor : DevExpress.XtraEditors.XtraForm
    {
        public FormulaEditor()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Binds every project to the lookup, then builds both trees with project 0, which lists
        /// the charge rates of all projects. The form opens in the unlocked state, with Save shown.
        /// </summary>
        private void filterIntellisense_Load(object sender, EventArgs e)
        {
            //load up projects
            List<Project> projects = Projects.Find();
            bsProjects.DataSource = projects;

            CreateFormulaLine(0);
            LockControls(false);
        }

        /// <summary>
        /// True makes the project, charge-rate, connector and operand editors read-only, shows
        /// New/Edit/Delete and hides Save; false reverses each of these. The field and parameter
        /// popups and the Add button are left as they are.
        /// </summary>
        private void LockControls(bool boolLock)
        {
            xcbProject.Properties.ReadOnly = boolLock;
            xcbChargeRates.Properties.ReadOnly = boolLock;
            cbConnector.Properties.ReadOnly = boolLock;
            cbOperands.Properties.ReadOnly = boolLock;

            if (boolLock)
            {
                btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }
            else
            {
                btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
        }

        /// <summary>
        /// Rebuilds the field tree and then the parameter tree from the same source data. Callers
        /// that rebuild after the trees are populated call ClearNodes first, so nodes do not
        /// accumulate.
        /// </summary>
        private void CreateFormulaLine(int projectID)
        {
            CreateColumns(tlFields);
            CreateNodes(tlFields, projectID);

            CreateColumns(tlParameters);
            CreateNodes(tlParameters, projectID);
        }

        /// <summary>
        /// Adds a column to the tree list and gives column 0 its caption and first visible
        /// position.
        /// </summary>
        private void CreateColumns(DevExpress.XtraTreeList.TreeList tl)
        {
            tl.BeginUpdate();
            tl.Columns.Add();

            tl.Columns[0].Caption = "Field Options";
            tl.Columns[0].VisibleIndex = 0;

            tl.EndUpdate();
        }

        /// <summary>
        /// Builds four root nodes, each appended with a null parent. "Selected Charge Rate" is a
        /// childless root. "ProjectChargeRate" holds one child per rate name. "TimeSheetActivity"
        /// and "TimeSheet" hold one child per name of the matching Constants enum. btnAdd_Click
        /// turns these captions into field and parameter text, so it depends on them.
        /// </summary>
        private void CreateNodes(DevExpress.XtraTreeList.TreeList tl, int projectID)
        {
            tl.BeginUnboundLoad();

            TreeListNode lastNode = null;
            TreeListNode parentNode = tl.AppendNode(new object[] { "Selected Charge Rate" }, lastNode);

            List<ProjectChargeRate> projChargeRates;

            // A project ID of 0 or less selects the charge rates of every project instead of
            // filtering by ProjectID.
            if (projectID > 0)
            {
                projChargeRates = ProjectChargeRates.FindBy(Constants.ProjectChargeRateFields.ProjectID, projectID);
            }
            else
            {
                projChargeRates = ProjectChargeRates.Find();
            }

            parentNode = tl.AppendNode(new object[] { "ProjectChargeRate" }, lastNode);

            foreach (ProjectChargeRate pcr in projChargeRates)
            {
                tl.AppendNode(new object[] { pcr.RateName }, parentNode);
            }

            string[] enumNames = Enum.GetNames(typeof(Constants.TimeSheetActivityFields));
            parentNode = tl.AppendNode(new object[] { "TimeSheetActivity" }, lastNode);

            for (int x = 0; x < enumNames.Length; x++)
            {
                tl.AppendNode(new object[] { enumNames[x] }, parentNode);
            }

            enumNames = Enum.GetNames(typeof(Constants.TimeSheetFields));
            parentNode = tl.AppendNode(new object[] { "TimeSheet" }, lastNode);

            for (int x = 0; x < enumNames.Length; x++)
            {
                tl.AppendNode(new object[] { enumNames[x] }, parentNode);
            }

            tl.EndUnboundLoad();
        }

        /// <summary>
        /// Runs the checks in order and stops at the first failure, showing a message and focusing
        /// the control concerned. The duplicate-formula check on the charge rate runs before the
        /// empty-selection checks.
        /// </summary>
        private bool CheckMandatory()
        {
            List<NorlaVio.BusinessEntities.ProjectFormulae> pfs = NorlaVio.BusinessLogicLayer.ProjectFormulaes.FindBy(BusinessEntities.Constants.ProjectFormulaeFields.ActivityID, xcbChargeRates.EditValue);

            if (pfs.Count > 0)
            {
                XtraMessageBox.Show("A formula already exists for this Charge Rate. You cannot create multiple formulae against a Charge Rate. Please select a different Charge Rate.", "Small problem");
                xcbChargeRates.Focus();
                return false;
            }

            if (xcbProject.Text.Trim() == string.Empty)
            {
                XtraMessageBox.Show("You have not specified a Project. This formula cannot be saved without a specified Project.", "Small Problem");
                xcbProject.Focus();
                return false;
            }

            if (xcbChargeRates.Text.Trim() == string.Empty)
            {
                XtraMessageBox.Show("You have not specified a Charge Rate. This formula cannot be saved without a specified Charge Rate.", "Small Problem");
                xcbChargeRates.Focus();
                return false;
            }

            if (txtFormula.Text.Trim() == string.Empty)
            {
                XtraMessageBox.Show("Please click the Add button first to confirm your formula, then click Save.", "Small Problem");
                btnAdd.Focus();
                return false;
            }

            // This is a plain substring test on the whole memo. For example, "IF (a > b)" with no
            // line containing THEN is rejected, and any THEN anywhere satisfies it.
            if (txtFormula.Text.Contains("IF") && !txtFormula.Text.Contains("THEN"))
            {
                XtraMessageBox.Show("You cannot have an IF without a THEN or an ELSE THEN. Please check your formula.", "Small Problem");
                txtFormula.Focus();
                return false;
            }

            return true;
        }

        /// <summary>
        /// Turns the current selections into one formula line and then resets the inputs for the
        /// next line.
        /// </summary>
        private void btnAdd_Click(object sender, EventArgs e)
        {
            string field = string.Empty;

            // Scans the field tree in node order, and each checked node overwrites the previous
            // result, so the last checked node wins. A checked root gives its own caption, except
            // "Selected Charge Rate", which maps to ProjectChargeRates.ChargeRate. A checked child
            // of an unchecked root is qualified by that root. Under "ProjectChargeRate" the rate
            // name is quoted, so "Day Rate" becomes ProjectChargeRate."Day Rate", while a child X
            // under "TimeSheet" becomes TimeSheet.X.
            for (int x = 0; x < tlFields.Nodes.Count; x++)
            {
                if (tlFields.Nodes[x].Checked)
                {
                    if (tlFields.Nodes[x].GetDisplayText(0) != "Selected Charge Rate")
                    {
                        field = tlFields.Nodes[x].GetDisplayText(0);
                    }
                    else
                    {
                        field = "ProjectChargeRates.ChargeRate";
                    }
                }
                else
                {
                    if (tlFields.Nodes[x].HasChildren)
                    {
                        for (int y = 0; y < tlFields.Nodes[x].Nodes.Count; y++)
                        {
                            if (tlFields.Nodes[x].Nodes[y].Checked)
                            {
                                if (tlFields.Nodes[x].GetDisplayText(0) == "ProjectChargeRate")
                                {
                                    field = string.Format("{0}.\"{1}\"",
                                        tlFields.Nodes[x].GetDisplayText(0),
                                        tlFields.Nodes[x].Nodes[y].GetDisplayText(0));
                                }
                                else if (tlFields.Nodes[x].GetDisplayText(0) == "ProjectChargeRateFields")
                                {
                                    field = string.Format("{0}.{1}",
                                        "ProjectChargeRates",
                                        tlFields.Nodes[x].Nodes[y].GetDisplayText(0));
                                }
                                else
                                {
                                    field = string.Format("{0}.{1}",
                                        tlFields.Nodes[x].GetDisplayText(0),
                                        tlFields.Nodes[x].Nodes[y].GetDisplayText(0));
                                }
                            }
                        }
                    }
                }
            }

            // Typed text is used only when no tree node is checked.
            if (field == string.Empty)
            {
                field = txtField.Text;
            }

            string parameter = string.Empty;

            // Uses the same last-checked-wins scan as the field tree. A child caption that
            // contains a space is used unqualified, so a rate name "Day Rate" stays "Day Rate",
            // while a child X under "TimeSheet" becomes TimeSheet.X.
            for (int x = 0; x < tlParameters.Nodes.Count; x++)
            {
                if (tlParameters.Nodes[x].Checked)
                {
                    parameter = tlParameters.Nodes[x].GetDisplayText(0);
                }
                else
                {
                    if (tlParameters.Nodes[x].HasChildren)
                    {
                        for (int y = 0; y < tlParameters.Nodes[x].Nodes.Count; y++)
                        {
                            if (tlParameters.Nodes[x].Nodes[y].Checked)
                            {
                                if (tlParameters.Nodes[x].Nodes[y].GetDisplayText(0).Contains(" "))
                                {
                                    parameter = tlParameters.Nodes[x].Nodes[y].GetDisplayText(0);
                                }
                                else
                                {
                                    parameter = string.Format("{0}.{1}",
                                        tlParameters.Nodes[x].GetDisplayText(0),
                                        tlParameters.Nodes[x].Nodes[y].GetDisplayText(0));
                                }
                            }
                        }
                    }
                }
            }

            if (parameter == string.Empty)
            {
                parameter = txtParameter.Text;
            }

            // Every line after the first is prefixed with Environment.NewLine, which
            // btnSave_ItemClick splits on. A null connector or operand formats as empty, so a line
            // can start directly with "(".
            if (txtFormula.Text != string.Empty)
            {
                txtFormula.Text = txtFormula.Text + string.Format("{4}{0} ({1} {2} {3})", cbConnector.SelectedItem, field, cbOperands.SelectedItem, parameter, Environment.NewLine);
            }
            else
            {
                txtFormula.Text = txtFormula.Text + string.Format("{0} ({1} {2} {3})", cbConnector.SelectedItem, field, cbOperands.SelectedItem, parameter);
            }

            // Clears the inputs and rebuilds the trees for the selected project, which also
            // unchecks every node. A null project EditValue converts to 0, which lists all charge
            // rates.
            cbConnector.Text = string.Empty;
            pueField1.Text = string.Empty;
            tlFields.ClearNodes();


            cbOperands.Text = string.Empty;
            pueParameter.Text = string.Empty;
            tlParameters.ClearNodes();

            CreateFormulaLine(Convert.ToInt32(xcbProject.EditValue));
        }

        /// <summary>
        /// Hit-tests at the current pointer position. When the node found is checked, it copies
        /// that node's bare caption into the popup's owning editor and closes the popup. The
        /// qualified field text is built later, in btnAdd_Click, from the checked states.
        /// </summary>
        private void tlFields_MouseClick(object sender, MouseEventArgs e)
        {
            DevExpress.XtraTreeList.TreeListHitInfo hi = tlFields.CalcHitInfo(tlFields.PointToClient(MousePosition));
            if (hi.Node != null)
            {
                if (hi.Node.Checked)
                {
                    popupFields.OwnerEdit.Text = hi.Node.GetDisplayText(0);
                    popupFields.OwnerEdit.ClosePopup();
                }
            }
        }

        /// <summary>
        /// Works the same way as tlFields_MouseClick, but for the parameter popup.
        /// </summary>
        private void tlParameters_MouseClick(object sender, MouseEventArgs e)
        {
            DevExpress.XtraTreeList.TreeListHitInfo hi = tlParameters.CalcHitInfo(tlParameters.PointToClient(MousePosition));
            if (hi.Node != null)
            {
                if (hi.Node.Checked)
                {
                    popupParameters.OwnerEdit.Text = hi.Node.GetDisplayText(0);
                    popupParameters.OwnerEdit.ClosePopup();
                }
            }
        }

        /// <summary>
        /// Loads the chosen project's charge rates. If there are none, it offers
        /// BrowseProjectChargeRates and queries again after that dialog closes. If the user answers
        /// No or Cancel, the empty list is bound.
        /// </summary>
        private void xcbProject_EditValueChanged(object sender, EventArgs e)
        {
            List<ProjectChargeRate> pcr = ProjectChargeRates.FindBy(Constants.ProjectChargeRateFields.ProjectID, xcbProject.EditValue);
            if (pcr.Count == 0)
            {
                DialogResult res = XtraMessageBox.Show("This project currently has no charge rates/project activities assigned to it. Would you like to copy charge rates from another project?",
                    "No charge rates", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information);

                if (res == DialogResult.Yes)
                {
                    using (BrowseProjectChargeRates bpcr = new BrowseProjectChargeRates())
                    {
                        bpcr.ShowDialog();
                        pcr = ProjectChargeRates.FindBy(Constants.ProjectChargeRateFields.ProjectID, xcbProject.EditValue);
                    }
                }
            }

            bsProjChargeRates.DataSource = pcr;
            tlFields.ClearNodes();
            tlParameters.ClearNodes();
            CreateFormulaLine(Convert.ToInt32(xcbProject.EditValue));
        }

        /// <summary>
        /// Saves every non-empty memo line as one ProjectFormulae record, and all the lines share a
        /// new FormulaNum.
        /// </summary>
        private void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (CheckMandatory())
            {
                // The FormulaNum of the last record returned is taken as the current maximum. For
                // example, if the last record is 3, every line of this save gets 4, and a project
                // with no formulas starts at 1.
                List<ProjectFormulae> pfs = ProjectFormulaes.FindBy(Constants.ProjectFormulaeFields.ProjectID, Convert.ToInt32(xcbProject.EditValue), Constants.ProjectFormulaeFields.FormulaNum);
                int formulaNum;
                if (pfs.Count > 0)
                {
                    formulaNum = pfs[pfs.Count - 1].FormulaNum;
                }
                else
                {
                    formulaNum = 0;
                }
                string[] formulae = txtFormula.Text.Split(new string[] { Environment.NewLine }, StringSplitOptions.None);
                int parent = 0;

                // A single instance is reused for every line. ID is reset to 0 before each save,
                // and a field that a line does not set keeps the previous line's value.
                ProjectFormulae pf = new ProjectFormulae();
                for (int x = 0; x < formulae.Length; x++)
                {
                    if (formulae[x] != string.Empty)
                    {
                        pf.ID = 0;
                        pf.FormulaNum = formulaNum + 1;

                        int connEndLoc = formulae[x].IndexOf('(');

                        // Connector is assigned only when text comes before the first '('.
                        if (connEndLoc > 0)
                            pf.Connector = formulae[x].Substring(0, formulae[x].IndexOf('(')).Trim();

                        string operand = string.Empty;

                        // The operand must be surrounded by whitespace, as btnAdd_Click writes it.
                        // Trace for "AND (TimeSheet.X >= 10)": the match " >= " is at index 16, so
                        // fieldEndLoc is 17 and paraEndLoc is 22. That gives Field1 "(TimeSheet.X"
                        // from the substring starting at 4, and Parameter "10)" from the substring
                        // starting at 19 with length 4.
                        Match match = Regex.Match(
                            formulae[x],
                            "\\s[\\*\\+\\-\\/\\<\\>\\=\\≠]+\\s");

                        operand = match.Value.Trim();

                        int fieldStartLoc = formulae[x].IndexOf('(');
                        int paraEndLoc = formulae[x].IndexOf(')');
                        // When no operand matches, the field runs up to the closing parenthesis,
                        // or to the end of the line if there is none, and the operand stays empty.
                        int fieldEndLoc = match.Success ? match.Index + 1 : (paraEndLoc > 0 ? paraEndLoc : formulae[x].Length);

                        // Field1 keeps the opening parenthesis and Parameter the closing one; the formula
                        // evaluation in Projects strips them.
                        if (fieldStartLoc > 0)
                            pf.Field1 = formulae[x].Substring(fieldStartLoc, fieldEndLoc - fieldStartLoc).Trim();
                        else
                            pf.Field1 = formulae[x].Substring(0, fieldEndLoc).Trim();

                        pf.Operand = operand;

                        if (paraEndLoc > 0)
                            pf.Parameter = formulae[x].Substring(fieldEndLoc + operand.Length, paraEndLoc + 1 - (fieldEndLoc + operand.Length)).Trim();
                        else
                            pf.Parameter = formulae[x].Substring(fieldEndLoc + operand.Length).Trim();

                        // The first line has parent 0. Each later line points to the ID that the
                        // previous save returned through the ref argument, which chains the lines
                        // in order.
                        if (x > 0)
                        {
                            pf.Parent = parent;
                        }
                        else
                        {
                            pf.Parent = 0;
                        }

                        pf.ActivityID = Convert.ToInt32(xcbChargeRates.EditValue);
                        pf.ProjectID = Convert.ToInt32(xcbProject.EditValue);
                        ProjectFormulae savedFormula = pf;
                        ProjectFormulaes.Save(ref savedFormula);

                        parent = savedFormula.ID;
                    }
                }
                // After a successful save, Copy is offered and the inputs are locked, so the same
                // text is not saved twice by accident.
                btnCopy.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                LockControls(true);
            }
        }

        /// <summary>
        /// Keeps the memo text and resets the charge rate to 0, so the same formula can be saved
        /// against another charge rate once the inputs are unlocked.
        /// </summary>
        private void btnCopy_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            xcbChargeRates.EditValue = 0;
            LockControls(false);
        }

        /// <summary>
        /// Only warns and leaves the selection in place. CheckMandatory repeats this check and
        /// blocks Save.
        /// </summary>
        private void xcbChargeRates_EditValueChanged(object sender, EventArgs e)
        {
            List<NorlaVio.BusinessEntities.ProjectFormulae> pfs = NorlaVio.BusinessLogicLayer.ProjectFormulaes.FindBy(BusinessEntities.Constants.ProjectFormulaeFields.ActivityID, xcbChargeRates.EditValue);

            if (pfs.Count > 0)
            {
                XtraMessageBox.Show("A formula already exists for this Charge Rate. You cannot create multiple formulae against a Charge Rate. Please select a different Charge Rate.", "Small problem");
            }
        }

        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            Close();
        }
    }
}
