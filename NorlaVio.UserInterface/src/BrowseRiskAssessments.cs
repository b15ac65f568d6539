/*
 * Loads risk assessments together with their project, job, asset and employee lookup lists, shows
 * them in a non-editable grid, and lets a toolbar refresh, add, delete, print or close. The Load
 * event, the Refresh button, and the end of every add, edit or delete all go through RefreshData.
 * RefreshData rebinds every BindingSource from new Find calls, so the rows and their lookup
 * columns are reloaded together. Double-clicking a row opens RiskCalculator for that row's ID, and
 * New opens CRUDRiskAssessment with ID 0. Printing uses a PrintableComponentLink over the grid,
 * which draws its own page header and footer.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraPrinting;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Lists risk assessments in a read-only grid. Rows are coloured by the product of
    /// ConsequenceRisk and LikelyRisk: 3 or less is green, 4 to 9 yellow, 10 to 14 orange, 15 to 19
    /// fuchsia, and 20 or more is red with yellow text. For example, consequence 3 and likelihood 4
    /// give 12, which is orange.
    /// </summary>
    public class BrowseRiskAssessments : XtraForm
    {
        /// <summary>
        /// Set only by the delete handler, from the focused row. The edit path uses a local
        /// variable instead.
        /// </summary>
        private int intID;
        public string layoutFile;
        /// <summary>
        /// The lists from the latest load. RefreshData replaces each one whole and makes it the
        /// DataSource of the matching BindingSource.
        /// </summary>
        private List<RiskAssessment> RiskAssessments;
        private List<Equipment> assets;
        private List<Project> projects;
        private List<Job> jobs;
        private List<Employee> employees;

        /// <summary>
        /// Owns the binding sources, the bar manager and the printing objects, which Dispose
        /// releases through this container.
        /// </summary>
        private IContainer components;
        private BindingSource bsRiskAssessments;
        private BarManager barManager;
        private Bar bar1;
        private BarButtonItem btnRefresh;
        private BarButtonItem btnNew;
        private BarButtonItem btnDelete;
        private BarButtonItem btnPrint;
        private BarButtonItem btnClose;
        private BarDockControl barDockControlTop;
        private BarDockControl barDockControlBottom;
        private BarDockControl barDockControlLeft;
        private BarDockControl barDockControlRight;
        private GridControl xdg;
        /// <summary>
        /// The main view. Its focused row supplies the ID for delete and edit, and its five format
        /// conditions colour whole rows.
        /// </summary>
        private GridView gvw;
        private BarEditItem barLayout;
        private RepositoryItemLookUpEdit barFilterMgr;
        private GridColumn colID;
        private GridColumn colAssessmentDate;
        private GridColumn colProjectID;
        private GridColumn colJobID;
        private GridColumn colAssetID;
        /// <summary>
        /// Each lookup editor turns a stored ID into display text by matching it against ID.
        /// Projects show Description, jobs and assets show Descrip, and employees show AKA.
        /// </summary>
        private RepositoryItemLookUpEdit lupProjects;
        private BindingSource bsProjects;
        private RepositoryItemLookUpEdit lupJobs;
        private BindingSource bsJobs;
        private RepositoryItemLookUpEdit lupAssets;
        private BindingSource bsAssets;
        private GridColumn colEmployee;
        private RepositoryItemLookUpEdit lupEmployees;
        private BindingSource bsEmployees;
        private GridColumn colLikely;
        private GridColumn colConsequence;
        /// <summary>
        /// The link prints the grid control on A4 and raises the header and footer events handled
        /// below.
        /// </summary>
        private PrintingSystem printingSystem;
        private PrintableComponentLink printableComponentLink;

        public BrowseRiskAssessments()
        {
            InitializeComponent();
        }

        private void BrowseRiskAssessments_Load(object sender, EventArgs e)
        {
            // Data is fetched when the form loads, not when it is constructed.
            RefreshData();
        }

        /// <summary>
        /// Reloads the assessments and the four lookup lists together. The Project, Job, Asset and
        /// Assessor columns show only IDs that appear in their lookup list; an ID that is missing
        /// shows as blank because NullText is empty.
        /// </summary>
        private void RefreshData()
        {
            // This must be fully qualified because the field RiskAssessments hides the
            // business-layer class of the same name inside this type.
            RiskAssessments = NorlaVio.BusinessLogicLayer.RiskAssessments.Find();
            assets = Equipments.Find();
            projects = Projects.Find();
            jobs = Jobs.Find();
            employees = Employees.Find();

            bsRiskAssessments.DataSource = RiskAssessments;
            // The lookup lists are rebound along with the assessments, so names for newly added
            // projects, jobs, assets or employees also resolve.
            bsAssets.DataSource = assets;
            bsProjects.DataSource = projects;
            bsJobs.DataSource = jobs;
            bsEmployees.DataSource = employees;
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        /// <summary>
        /// ID 0 is passed for a new record. The list is reloaded afterwards, so a new row
        /// appears at once.
        /// </summary>
        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (var dialog = new CRUDRiskAssessment(0))
            {
                // ShowDialog blocks until the dialog closes, so the reload below sees whatever it
                // saved. Its result is not checked, so a cancel also reloads.
                dialog.ShowDialog();
            }
            RefreshData();
        }

        /// <summary>
        /// Deletes the focused row after a Yes answer. No is the default button.
        /// </summary>
        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            DialogResult dr = XtraMessageBox.Show("Are you sure you want to delete this Risk Assessment?",
                "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
            if (dr == DialogResult.Yes)
            {
                // Reads the ID from the hidden ID column. That column stays in the view so the
                // focused row's key can be read.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue(colID.FieldName));

                var riskAssessment = NorlaVio.BusinessLogicLayer.RiskAssessments.FindByID(intID);

                if (NorlaVio.BusinessLogicLayer.RiskAssessments.Delete(riskAssessment))
                {
                    // The audit entry names the record by its assessment date, and it is written
                    // only when Delete returns true.
                    Utils.UpdateAudit("DELETE Risk Assessment: " + riskAssessment.AssessmentDate, GlobalVars.gintUserID);
                }

                // The list is reloaded whether or not the delete succeeded.
                RefreshData();
            }
        }

        /// <summary>
        /// These print options are set on every click before the preview, so the printout uses them
        /// whatever the view held before.
        /// </summary>
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            // AutoWidth false keeps the on-screen column widths on paper rather than fitting them
            // to the page width. PrintFilterInfo adds the active filter to the output.
            gvw.OptionsPrint.AllowCancelPrintExport = true;
            gvw.OptionsPrint.AutoResetPrintDocument = true;
            gvw.OptionsPrint.AutoWidth = false;
            gvw.OptionsPrint.PrintDetails = true;
            gvw.OptionsPrint.PrintFilterInfo = true;
            gvw.OptionsPrint.PrintFooter = true;
            gvw.OptionsPrint.PrintGroupFooter = true;
            gvw.OptionsPrint.PrintHeader = true;
            gvw.OptionsPrint.PrintHorzLines = true;
            gvw.OptionsPrint.ShowPrintExportProgress = true;
            gvw.OptionsPrint.UsePrintStyles = true;
            // ShowPreview builds the document from xdg, and building it calls the marginal header
            // and footer handlers below.
            printableComponentLink.ShowPreview();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Dispose(true) releases the components container before Close runs.
            Dispose(true);
            this.Close();
        }

        private void gvw_DoubleClick(Object sender, EventArgs e)
        {
            // Passes the original sender through so CrudRiskAssessment can check that the event
            // came from a grid view.
            CrudRiskAssessment(sender, e);
        }

        /// <summary>
        /// Acts only when the event comes from a grid view. It opens the focused row in the risk
        /// calculator and then reloads, so changed scores recolour the row.
        /// </summary>
        private void CrudRiskAssessment(Object sender, EventArgs e)
        {
            if (sender is BaseView)
            {
                // Reads the key from the focused row, in the same way as the delete handler.
                int id = Convert.ToInt32(gvw.GetFocusedRowCellValue(colID.FieldName));
                using (var dialog = new RiskCalculator(id))
                {
                    dialog.ShowDialog();
                }

                // Reloads whether or not the calculator saved anything.
                RefreshData();
            }
        }

        private void printableComponentLink_CreateMarginalHeaderArea(object sender, CreateAreaEventArgs e)
        {
            // The header has two lines: the trading name, then the register title. Both are
            // centred in a 50-unit band across the printable width.
            var pageHeader = string.Format("{0}{1}Risk Assessment Register", GlobalVars.gstrTradingAs, Environment.NewLine);
            // The alignment and font are set on e.Graph before drawing, because DrawString uses
            // whatever the graph currently holds.
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 16, FontStyle.Bold);
            // For example, with a client page width of 700 the box spans 0 to 700 across and 0 to
            // 50 down, and both header lines are centred in it.
            RectangleF r = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(pageHeader, Color.Black, r, BorderSide.None);
        }

        private void printableComponentLink_CreateMarginalFooterArea(object sender, CreateAreaEventArgs e)
        {
            // The leading newline pushes the footer text down to the second line of its 50-unit
            // band.
            var pageFooter = string.Format("{0}Printed by NorlaVio            www.productvendor.example", Environment.NewLine);
            // Uses the same centred 50-unit box as the header, with an 8-point regular font.
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 8, FontStyle.Regular);
            RectangleF r = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(pageFooter, Color.Black, r, BorderSide.None);
        }

        protected override void Dispose(bool disposing)
        {
            // Only a managed dispose, with disposing true, releases the container. With disposing
            // false the call goes straight to the base class.
            if (disposing && (components != null)) components.Dispose();
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the toolbar, grid, columns, lookup editors, the five colour rules and the print
        /// link, and wires every event handler. ControlBox is false, so the title bar shows no
        /// close button and the toolbar's Close item is the visible way out.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            StyleFormatCondition styleFormatCondition1 = new StyleFormatCondition();
            StyleFormatCondition styleFormatCondition2 = new StyleFormatCondition();
            StyleFormatCondition styleFormatCondition3 = new StyleFormatCondition();
            StyleFormatCondition styleFormatCondition4 = new StyleFormatCondition();
            StyleFormatCondition styleFormatCondition5 = new StyleFormatCondition();
            ComponentResourceManager resources = new ComponentResourceManager(typeof(BrowseRiskAssessments));
            this.bsRiskAssessments = new BindingSource(this.components);
            this.barManager = new BarManager(this.components);
            this.bar1 = new Bar();
            this.btnRefresh = new BarButtonItem();
            this.btnNew = new BarButtonItem();
            this.btnDelete = new BarButtonItem();
            this.btnPrint = new BarButtonItem();
            this.btnClose = new BarButtonItem();
            this.barDockControlTop = new BarDockControl();
            this.barDockControlBottom = new BarDockControl();
            this.barDockControlLeft = new BarDockControl();
            this.barDockControlRight = new BarDockControl();
            this.xdg = new GridControl();
            this.gvw = new GridView();
            this.colID = new GridColumn();
            this.colAssessmentDate = new GridColumn();
            this.colProjectID = new GridColumn();
            this.lupProjects = new RepositoryItemLookUpEdit();
            this.bsProjects = new BindingSource(this.components);
            this.colJobID = new GridColumn();
            this.lupJobs = new RepositoryItemLookUpEdit();
            this.bsJobs = new BindingSource(this.components);
            this.colAssetID = new GridColumn();
            this.lupAssets = new RepositoryItemLookUpEdit();
            this.bsAssets = new BindingSource(this.components);
            this.colEmployee = new GridColumn();
            this.lupEmployees = new RepositoryItemLookUpEdit();
            this.bsEmployees = new BindingSource(this.components);
            this.colLikely = new GridColumn();
            this.colConsequence = new GridColumn();
            this.printingSystem = new PrintingSystem(this.components);
            this.printableComponentLink = new PrintableComponentLink(this.components);
            ((ISupportInitialize)(this.bsRiskAssessments)).BeginInit();
            ((ISupportInitialize)(this.barManager)).BeginInit();
            ((ISupportInitialize)(this.xdg)).BeginInit();
            ((ISupportInitialize)(this.gvw)).BeginInit();
            ((ISupportInitialize)(this.lupProjects)).BeginInit();
            ((ISupportInitialize)(this.bsProjects)).BeginInit();
            ((ISupportInitialize)(this.lupJobs)).BeginInit();
            ((ISupportInitialize)(this.bsJobs)).BeginInit();
            ((ISupportInitialize)(this.lupAssets)).BeginInit();
            ((ISupportInitialize)(this.bsAssets)).BeginInit();
            ((ISupportInitialize)(this.lupEmployees)).BeginInit();
            ((ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((ISupportInitialize)(this.printingSystem)).BeginInit();
            ((ISupportInitialize)(this.printableComponentLink.ImageCollection)).BeginInit();
            this.SuspendLayout();
            //
            // bsRiskAssessments
            //
            this.bsRiskAssessments.DataSource = typeof(RiskAssessment);
            //
            // barManager
            //
            this.barManager.Bars.AddRange(new Bar[] { this.bar1 });
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.Items.AddRange(new BarItem[] { this.btnRefresh, this.btnNew, this.btnDelete, this.btnPrint, this.btnClose });
            this.barManager.MaxItemId = 6;
            //
            // bar1
            //
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] {
                new LinkPersistInfo(this.btnRefresh),
                new LinkPersistInfo(this.btnNew),
                new LinkPersistInfo(this.btnDelete),
                new LinkPersistInfo(this.btnPrint),
                new LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            //
            // btnRefresh
            //
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new ItemClickEventHandler(this.btnRefresh_ItemClick);
            //
            // btnNew
            //
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new ItemClickEventHandler(this.btnAdd_ItemClick);
            //
            // btnDelete
            //
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new ItemClickEventHandler(this.btnDelete_ItemClick);
            //
            // btnPrint
            //
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new ItemClickEventHandler(this.btnPrint_ItemClick);
            //
            // btnClose
            //
            this.btnClose.Alignment = BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new ItemClickEventHandler(this.btnClose_ItemClick);
            //
            // barDockControlTop
            //
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new Point(0, 0);
            this.barDockControlTop.Size = new Size(717, 39);
            //
            // barDockControlBottom
            //
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new Point(0, 504);
            this.barDockControlBottom.Size = new Size(717, 0);
            //
            // barDockControlLeft
            //
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new Point(0, 39);
            this.barDockControlLeft.Size = new Size(0, 465);
            //
            // barDockControlRight
            //
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new Point(717, 39);
            this.barDockControlRight.Size = new Size(0, 465);
            //
            // xdg
            //
            this.xdg.DataSource = this.bsRiskAssessments;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.Location = new Point(0, 39);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new RepositoryItem[] { this.lupProjects, this.lupJobs, this.lupAssets, this.lupEmployees });
            this.xdg.Size = new Size(717, 465);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new BaseView[] { this.gvw });
            //
            // gvw
            //
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new GridColumn[] {
                this.colID,
                this.colAssessmentDate,
                this.colProjectID,
                this.colJobID,
                this.colAssetID,
                this.colEmployee,
                this.colLikely,
                this.colConsequence});
            this.gvw.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            styleFormatCondition1.Appearance.BackColor = Color.FromArgb(128, 255, 128);
            styleFormatCondition1.Appearance.BackColor2 = Color.Green;
            styleFormatCondition1.Appearance.ForeColor = Color.Black;
            styleFormatCondition1.Appearance.GradientMode = LinearGradientMode.Vertical;
            styleFormatCondition1.Appearance.Options.UseBackColor = true;
            styleFormatCondition1.Appearance.Options.UseForeColor = true;
            styleFormatCondition1.ApplyToRow = true;
            styleFormatCondition1.Condition = FormatConditionEnum.Expression;
            styleFormatCondition1.Expression = "([ConsequenceRisk]  *  [LikelyRisk])  <= 3";
            styleFormatCondition2.Appearance.BackColor = Color.FromArgb(255, 255, 192);
            styleFormatCondition2.Appearance.BackColor2 = Color.Yellow;
            styleFormatCondition2.Appearance.ForeColor = Color.Black;
            styleFormatCondition2.Appearance.GradientMode = LinearGradientMode.Vertical;
            styleFormatCondition2.Appearance.Options.UseBackColor = true;
            styleFormatCondition2.Appearance.Options.UseForeColor = true;
            styleFormatCondition2.ApplyToRow = true;
            styleFormatCondition2.Condition = FormatConditionEnum.Expression;
            styleFormatCondition2.Expression = "(([ConsequenceRisk]  *  [LikelyRisk])   >=  4) AND (([ConsequenceRisk]  *  [LikelyRisk])   <= 9)";
            styleFormatCondition3.Appearance.BackColor = Color.FromArgb(255, 224, 192);
            styleFormatCondition3.Appearance.BackColor2 = Color.FromArgb(255, 128, 0);
            styleFormatCondition3.Appearance.ForeColor = Color.Black;
            styleFormatCondition3.Appearance.GradientMode = LinearGradientMode.Vertical;
            styleFormatCondition3.Appearance.Options.UseBackColor = true;
            styleFormatCondition3.Appearance.Options.UseForeColor = true;
            styleFormatCondition3.ApplyToRow = true;
            styleFormatCondition3.Condition = FormatConditionEnum.Expression;
            styleFormatCondition3.Expression = "(([ConsequenceRisk]  *  [LikelyRisk])   >=  10) AND (([ConsequenceRisk]  *  [LikelyRisk])   <= 14)";
            styleFormatCondition4.Appearance.BackColor = Color.FromArgb(255, 192, 255);
            styleFormatCondition4.Appearance.BackColor2 = Color.Fuchsia;
            styleFormatCondition4.Appearance.ForeColor = Color.Black;
            styleFormatCondition4.Appearance.GradientMode = LinearGradientMode.Vertical;
            styleFormatCondition4.Appearance.Options.UseBackColor = true;
            styleFormatCondition4.Appearance.Options.UseForeColor = true;
            styleFormatCondition4.ApplyToRow = true;
            styleFormatCondition4.Condition = FormatConditionEnum.Expression;
            styleFormatCondition4.Expression = "(([ConsequenceRisk]  *  [LikelyRisk])   >=  15) AND (([ConsequenceRisk]  *  [LikelyRisk])   <= 19)";
            styleFormatCondition5.Appearance.BackColor = Color.Red;
            styleFormatCondition5.Appearance.BackColor2 = Color.Red;
            styleFormatCondition5.Appearance.ForeColor = Color.Yellow;
            styleFormatCondition5.Appearance.GradientMode = LinearGradientMode.Vertical;
            styleFormatCondition5.Appearance.Options.UseBackColor = true;
            styleFormatCondition5.Appearance.Options.UseForeColor = true;
            styleFormatCondition5.ApplyToRow = true;
            styleFormatCondition5.Condition = FormatConditionEnum.Expression;
            styleFormatCondition5.Expression = "([ConsequenceRisk]  *  [LikelyRisk])   >=  20";
            this.gvw.FormatConditions.AddRange(new StyleFormatCondition[] {
                styleFormatCondition1,
                styleFormatCondition2,
                styleFormatCondition3,
                styleFormatCondition4,
                styleFormatCondition5});
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            //
            // colID
            //
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 100;
            //
            // colAssessmentDate
            //
            this.colAssessmentDate.Caption = "Assessment Date";
            this.colAssessmentDate.FieldName = "AssessmentDate";
            this.colAssessmentDate.Name = "colAssessmentDate";
            this.colAssessmentDate.Visible = true;
            this.colAssessmentDate.VisibleIndex = 0;
            this.colAssessmentDate.Width = 100;
            //
            // colProjectID
            //
            this.colProjectID.Caption = "Project";
            this.colProjectID.ColumnEdit = this.lupProjects;
            this.colProjectID.FieldName = "ProjectID";
            this.colProjectID.Name = "colProjectID";
            this.colProjectID.Visible = true;
            this.colProjectID.VisibleIndex = 1;
            this.colProjectID.Width = 178;
            //
            // lupProjects
            //
            this.lupProjects.AutoHeight = false;
            this.lupProjects.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupProjects.DataSource = this.bsProjects;
            this.lupProjects.DisplayMember = "Description";
            this.lupProjects.DropDownRows = 20;
            this.lupProjects.Name = "lupProjects";
            this.lupProjects.NullText = "";
            this.lupProjects.ValueMember = "ID";
            //
            // bsProjects
            //
            this.bsProjects.DataSource = typeof(Project);
            //
            // colJobID
            //
            this.colJobID.Caption = "Job";
            this.colJobID.ColumnEdit = this.lupJobs;
            this.colJobID.FieldName = "JobID";
            this.colJobID.Name = "colJobID";
            this.colJobID.Visible = true;
            this.colJobID.VisibleIndex = 2;
            this.colJobID.Width = 164;
            //
            // lupJobs
            //
            this.lupJobs.AutoHeight = false;
            this.lupJobs.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupJobs.DataSource = this.bsJobs;
            this.lupJobs.DisplayMember = "Descrip";
            this.lupJobs.DropDownRows = 20;
            this.lupJobs.Name = "lupJobs";
            this.lupJobs.NullText = "";
            this.lupJobs.ValueMember = "ID";
            //
            // bsJobs
            //
            this.bsJobs.DataSource = typeof(Job);
            //
            // colAssetID
            //
            this.colAssetID.Caption = "Asset";
            this.colAssetID.ColumnEdit = this.lupAssets;
            this.colAssetID.FieldName = "AssetID";
            this.colAssetID.Name = "colAssetID";
            this.colAssetID.Visible = true;
            this.colAssetID.VisibleIndex = 3;
            this.colAssetID.Width = 173;
            //
            // lupAssets
            //
            this.lupAssets.AutoHeight = false;
            this.lupAssets.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupAssets.DataSource = this.bsAssets;
            this.lupAssets.DisplayMember = "Descrip";
            this.lupAssets.DropDownRows = 20;
            this.lupAssets.Name = "lupAssets";
            this.lupAssets.NullText = "";
            this.lupAssets.ValueMember = "ID";
            //
            // bsAssets
            //
            this.bsAssets.DataSource = typeof(Equipment);
            //
            // colEmployee
            //
            this.colEmployee.Caption = "Assessor";
            this.colEmployee.ColumnEdit = this.lupEmployees;
            this.colEmployee.FieldName = "AssessorID";
            this.colEmployee.Name = "colEmployee";
            this.colEmployee.Visible = true;
            this.colEmployee.VisibleIndex = 4;
            //
            // lupEmployees
            //
            this.lupEmployees.AutoHeight = false;
            this.lupEmployees.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupEmployees.DataSource = this.bsEmployees;
            this.lupEmployees.DisplayMember = "AKA";
            this.lupEmployees.Name = "lupEmployees";
            this.lupEmployees.NullText = "";
            this.lupEmployees.ValueMember = "ID";
            //
            // bsEmployees
            //
            this.bsEmployees.DataSource = typeof(Employee);
            //
            // colLikely
            //
            this.colLikely.Caption = "Likelihood Risk";
            this.colLikely.FieldName = "LikelyRisk";
            this.colLikely.Name = "colLikely";
            this.colLikely.Visible = true;
            this.colLikely.VisibleIndex = 5;
            //
            // colConsequence
            //
            this.colConsequence.Caption = "Consequence Risk";
            this.colConsequence.FieldName = "ConsequenceRisk";
            this.colConsequence.Name = "colConsequence";
            this.colConsequence.Visible = true;
            this.colConsequence.VisibleIndex = 6;
            //
            // printingSystem
            //
            this.printingSystem.Links.AddRange(new object[] { this.printableComponentLink });
            //
            // printableComponentLink
            //
            this.printableComponentLink.Component = this.xdg;
            this.printableComponentLink.ImageCollection.ImageStream = ((ImageCollectionStreamer)(resources.GetObject("printableComponentLink1.ImageCollection.ImageStream")));
            this.printableComponentLink.Owner = null;
            this.printableComponentLink.PaperKind = PaperKind.A4;
            this.printableComponentLink.PrintingSystem = this.printingSystem;
            this.printableComponentLink.PrintingSystemBase = this.printingSystem;
            this.printableComponentLink.CreateMarginalHeaderArea += new CreateAreaEventHandler(this.printableComponentLink_CreateMarginalHeaderArea);
            this.printableComponentLink.CreateMarginalFooterArea += new CreateAreaEventHandler(this.printableComponentLink_CreateMarginalFooterArea);
            //
            // BrowseRiskAssessments
            //
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(717, 504);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseRiskAssessments";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Browse Risk Assessments";
            this.Load += new EventHandler(this.BrowseRiskAssessments_Load);
            ((ISupportInitialize)(this.bsRiskAssessments)).EndInit();
            ((ISupportInitialize)(this.barManager)).EndInit();
            ((ISupportInitialize)(this.xdg)).EndInit();
            ((ISupportInitialize)(this.gvw)).EndInit();
            ((ISupportInitialize)(this.lupProjects)).EndInit();
            ((ISupportInitialize)(this.bsProjects)).EndInit();
            ((ISupportInitialize)(this.lupJobs)).EndInit();
            ((ISupportInitialize)(this.bsJobs)).EndInit();
            ((ISupportInitialize)(this.lupAssets)).EndInit();
            ((ISupportInitialize)(this.bsAssets)).EndInit();
            ((ISupportInitialize)(this.lupEmployees)).EndInit();
            ((ISupportInitialize)(this.bsEmployees)).EndInit();
            ((ISupportInitialize)(this.printingSystem)).EndInit();
            ((ISupportInitialize)(this.printableComponentLink.ImageCollection)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
