/*
 * Lists asset records in a read-only grid and lets the user open, add, delete, print and map them,
 * or link them to a project when the form is opened from one. The load handler restores a saved
 * layout, loads the asset list and its lookup lists through RefreshData, sets button visibility
 * from the user's permissions and adds date-band colours. Most toolbar and grid handlers act on
 * the focused row or the rows the grid's filter keeps. They reload through RefreshData afterwards.
 * IsStartingUp stays true until loading ends, so a refresh-on-return change during startup does
 * not trigger a reload.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraGrid.Views.Grid;
using System.Collections.Generic;
using System.IO;
using DevExpress.XtraGrid.Columns;
using DevExpress.Utils;
using DevExpress.XtraPrinting;
using DevExpress.XtraBars;
using DevExpress.XtraReports.UI;
using NorlaVio.UserInterface.Maps;


namespace NorlaVio.UserInterface
{
    public partial class BrowseAssets : XtraForm
    {
        /// <summary>
        /// Cleared only at the very end of BrowseAssets_Load, so edits made while the saved layout
        /// is being applied are ignored by barReturnRefresh_EditValueChanged.
        /// </summary>
        private bool IsStartingUp = true;
        /// <summary>
        /// Set by the constructors; when true, RefreshData loads only active assets.
        /// </summary>
        private bool fromProjects;
        public string layoutFile;
        private string colName;
        /// <summary>
        /// Null for the parameterless constructor; gvw_DoubleClick uses this to choose between
        /// opening the asset editor and adding the asset to the project.
        /// </summary>
        private CRUDProject oCallingForm;

        /// <summary>
        /// Lists loaded by RefreshData and bound to the binding sources, so the lookup columns can
        /// show names in place of stored IDs.
        /// </summary>
        List<Equipment> assets;
        List<EquipmentType> eTypes;
        List<EquipStatu> eStatus;
        List<Customer> owners;
        List<Location> locations;
        List<Department> departments;
        List<EquipmentCategory> categories;
        List<Layout> layouts;
        List<Employee> employees;
        List<Supplier> suppliers;

         
        public BrowseAssets()
        {
            this.InitializeComponent();
            this.fromProjects = false;
        }

        /// <summary>
        /// Opened from a project form, which receives the asset picked by double-click through
        /// AddToProject.
        /// </summary>
        public BrowseAssets(CRUDProject form)
        {
            this.InitializeComponent();
            oCallingForm = form;
            this.fromProjects = true;
        }


        /// <summary>
        /// The layout is chosen before RefreshData runs, so the restored columns, filters and
        /// window size apply to the first data shown.
        /// </summary>
        private void BrowseAssets_Load(object sender, EventArgs e)
        {
            if(GlobalVars.gboolSaveLayouts)
            {
                // With the per-user preference on, only layouts saved by this user for this form
                // type are offered; otherwise every layout of this form type is offered.
                if(Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.UserLayouts)))
                {
                    layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType,"=",this.Name.ToUpper(),Constants.LayoutFields.EmpID,"=",GlobalVars.gintUserID);
                }
                else
                {
                    layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType,"=",this.Name.ToUpper());
                }

                this.bsLayouts.DataSource = layouts;
                this.barFilterMgr.DataSource = this.bsLayouts;

                // Setting EditValue raises barLayout_EditValueChanged, which restores that layout
                // at once. If several entries are named DEFAULT after trimming, each one is
                // restored in turn and the last one stays selected.
                foreach(Layout l in layouts)
                {
                    if(l.LayoutName.Trim() == "DEFAULT")
                    {
                        this.barLayout.EditValue = l.ID;
                    }
                }
            }

            this.RefreshData();
            // The Add and Delete buttons are shown only when the user holds the matching asset
            // register permission.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions,Constants.Permissions.CanCreateAssetRegister))
            {
                this.btnAdd.Visibility = BarItemVisibility.Always;
            }
            else
            {
                this.btnAdd.Visibility = BarItemVisibility.Never;
            }

            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CanDeleteAssetRegister))
            {
                this.btnDelete.Visibility = BarItemVisibility.Always;
            }
            else
            {
                this.btnDelete.Visibility = BarItemVisibility.Never;
            }


            // The four colour bands on the next service date are built from the day the form
            // loaded. Past or today is red, within one month coral, one to two months yellow and
            // two to three months a yellow to green gradient. They do not move if the form stays
            // open past midnight.
            DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition1 = new DevExpress.XtraGrid.StyleFormatCondition();
            styleFormatCondition1.Appearance.BackColor = System.Drawing.Color.LightGoldenrodYellow;
            styleFormatCondition1.Appearance.BackColor2 = System.Drawing.Color.GreenYellow;
            styleFormatCondition1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            styleFormatCondition1.Appearance.Options.UseBackColor = true;
            styleFormatCondition1.ApplyToRow = false;
            styleFormatCondition1.Column = this.colServiceDate;
            styleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            styleFormatCondition1.Value1 = DateTime.Today.AddMonths(2);
            styleFormatCondition1.Value2 = DateTime.Today.AddMonths(3);
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
                           styleFormatCondition1});
            DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition2 = new DevExpress.XtraGrid.StyleFormatCondition();
            styleFormatCondition2.Appearance.BackColor = System.Drawing.Color.Yellow;
            styleFormatCondition2.Appearance.BackColor2 = System.Drawing.Color.Yellow;
            styleFormatCondition2.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            styleFormatCondition2.Appearance.Options.UseBackColor = true;
            styleFormatCondition2.ApplyToRow = false;
            styleFormatCondition2.Column = this.colServiceDate;
            styleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            styleFormatCondition2.Value1 = DateTime.Today.AddMonths(1);
            styleFormatCondition2.Value2 = DateTime.Today.AddMonths(2);
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
                           styleFormatCondition2});
            DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition3 = new DevExpress.XtraGrid.StyleFormatCondition();
            styleFormatCondition3.Appearance.BackColor = System.Drawing.Color.Coral;
            styleFormatCondition3.Appearance.BackColor2 = System.Drawing.Color.OrangeRed;
            styleFormatCondition3.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            styleFormatCondition3.Appearance.Options.UseBackColor = true;
            styleFormatCondition3.ApplyToRow = false;
            styleFormatCondition3.Column = this.colServiceDate;
            styleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            styleFormatCondition3.Value1 = DateTime.Today;
            styleFormatCondition3.Value2 = DateTime.Today.AddMonths(1);
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
                           styleFormatCondition3});
            DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition4 = new DevExpress.XtraGrid.StyleFormatCondition();
            styleFormatCondition4.Appearance.BackColor = System.Drawing.Color.Red;
            styleFormatCondition4.Appearance.BackColor2 = System.Drawing.Color.Red;
            styleFormatCondition4.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            styleFormatCondition4.Appearance.Options.UseBackColor = true;
            styleFormatCondition4.ApplyToRow = false;
            styleFormatCondition4.Column = this.colServiceDate;
            styleFormatCondition4.Condition = DevExpress.XtraGrid.FormatConditionEnum.LessOrEqual;
            styleFormatCondition4.Value1 = DateTime.Today;
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
                           styleFormatCondition4});
            // Registration date bands use the class-level condition fields: within three months
            // yellow, within one month coral, today or earlier red.
            this.styleFormatCondition10.Appearance.BackColor = System.Drawing.Color.Yellow;
            this.styleFormatCondition10.Appearance.BackColor2 = System.Drawing.Color.Yellow;
            this.styleFormatCondition10.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.styleFormatCondition10.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition10.ApplyToRow = false;
            this.styleFormatCondition10.Column = this.colRegoExpires;
            this.styleFormatCondition10.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            this.styleFormatCondition10.Value1 = DateTime.Today;
            this.styleFormatCondition10.Value2 = DateTime.Today.AddMonths(3);
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
                           this.styleFormatCondition10});
            this.styleFormatCondition11.Appearance.BackColor = System.Drawing.Color.Coral;
            this.styleFormatCondition11.Appearance.BackColor2 = System.Drawing.Color.OrangeRed;
            this.styleFormatCondition11.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.styleFormatCondition11.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition11.ApplyToRow = false;
            this.styleFormatCondition11.Column = this.colRegoExpires;
            this.styleFormatCondition11.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            this.styleFormatCondition11.Value1 = DateTime.Today;
            this.styleFormatCondition11.Value2 = DateTime.Today.AddMonths(1);
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
                           this.styleFormatCondition11});
            this.styleFormatCondition12.Appearance.BackColor = System.Drawing.Color.Red;
            this.styleFormatCondition12.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.styleFormatCondition12.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.styleFormatCondition12.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition12.ApplyToRow = false;
            this.styleFormatCondition12.Column = this.colRegoExpires;
            this.styleFormatCondition12.Condition = DevExpress.XtraGrid.FormatConditionEnum.LessOrEqual;
            this.styleFormatCondition12.Value1 = DateTime.Today;
            this.gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
                           this.styleFormatCondition12});
            this.IsStartingUp = false;

        }


        /// <summary>
        /// Assets and every lookup list are fetched again and rebound. A lookup value that is
        /// missing from its list is shown as empty text, because each lookup's NullText is empty.
        /// </summary>
        private void RefreshData()
        {
            if (this.fromProjects)
            {
                // The project picker shows only assets whose Active field is true; the plain
                // browser shows all of them.
                assets = Equipments.FindBy(Constants.EquipmentFields.Active, true);
            }
            else
            {
                assets = Equipments.Find();
            }

            eStatus = EquipStatus.Find();
            eTypes = NorlaVio.BusinessLogicLayer.EquipmentTypes.Find();
            owners = Customers.Find();
            locations = Locations.Find();
            departments = Departments.Find();
            categories = EquipmentCategorys.Find();
            employees = Employees.Find();
            suppliers = Suppliers.Find();

            this.bsEquipments.DataSource = assets;
            this.bsStatus.DataSource = eStatus;
            this.bsType.DataSource = eTypes;
            this.bsOwner.DataSource = owners;
            this.bsLocation.DataSource = locations;
            this.bsDept.DataSource = departments;
            this.bsCategory.DataSource = categories;
            this.bsEmployees.DataSource = employees;
            this.bsSuppliers.DataSource = suppliers;
        }


        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.RefreshData();
        }


        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDEquipment frm = new CRUDEquipment(0);
            frm.Show();
        }


        /// <summary>
        /// Permission is checked again on click, as well as through the button's visibility. An
        /// asset is deleted only when no inspection forms and no project links refer to it. The
        /// grid is reloaded after any confirmed attempt, whether or not the delete happened.
        /// </summary>
        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions,Constants.Permissions.CanDeleteAssetRegister))
            {
                if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Asset?", "Are you sure",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // The ID is taken from the focused row. Convert.ToInt32 turns a null cell into
                    // 0.
                    int id = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));
                    //Check if any inspection forms exist
                    List<PreStart> preStarts = PreStarts.FindBy(Constants.PreStartFields.EquipmentID, id);
                    if (preStarts.Count <= 0)
                    {
                        List<ProjectEquipment> pes = ProjectEquipments.FindBy(Constants.ProjectEquipmentFields.EquipID, id);
                        if (pes.Count <= 0)
                        {
                            Equipment asset = Equipments.FindByID(id);
                            if (asset != null)
                            {
                                Equipments.Delete(asset);
                                // The audit entry records the PlantID of the deleted asset.
                                Utils.UpdateAudit("Delete Asset: " + asset.PlantID);
                            }
                        }
                        else
                        {
                            XtraMessageBox.Show("Projects exist! You cannot delete this Asset", "Invalid Action");
                        }
                    }
                    else
                    {
                        XtraMessageBox.Show("Inspection forms exist! You cannot delete this Asset", "Invalid Action");
                    }

                    this.RefreshData();
                }
            }
        }


        /// <summary>
        /// The print options are set on every click, before the preview opens, so the printout
        /// includes the current filter text, footers, group footers and headers.
        /// </summary>
        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.gvw.OptionsPrint.AllowCancelPrintExport = true;
            this.gvw.OptionsPrint.AutoResetPrintDocument = true;
            this.gvw.OptionsPrint.AutoWidth = false;
            this.gvw.OptionsPrint.PrintDetails = true;
            this.gvw.OptionsPrint.PrintFilterInfo = true;
            this.gvw.OptionsPrint.PrintFooter = true;
            this.gvw.OptionsPrint.PrintGroupFooter = true;
            this.gvw.OptionsPrint.PrintHeader = true;
            this.gvw.OptionsPrint.PrintHorzLines = true;
            this.gvw.OptionsPrint.ShowPrintExportProgress = true;
            this.gvw.OptionsPrint.UsePrintStyles = true;

            this.printableComponentLink.ShowPreview();
        }


        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.Dispose(true);
            this.Close();

        }


        /// <summary>
        /// Reloads only when the refresh-on-return box is ticked and loading has finished. The box
        /// can be set by the user or by a restored layout.
        /// </summary>
        public void barReturnRefresh_EditValueChanged(object sender, EventArgs e)
        {
            //Refresh data only if flag is set to true
            if (!IsStartingUp)
            {
                if (Convert.ToBoolean(this.barReturnRefresh.EditValue))
                {
                    this.RefreshData();
                }
            }
        }


        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            this.GetLayout();
        }


        /// <summary>
        /// Restores the grid layout, then the window size, position and refresh flag saved with the
        /// chosen layout. Nothing changes if no layout with that ID is found.
        /// </summary>
        private void GetLayout()
        {
            //Get the layout
            int id = Convert.ToInt32(this.barLayout.EditValue);
            Layout layout = Layouts.FindByID(id);

            if(layout != null)
            {
                // The saved layout XML is turned into bytes as UTF-8, the encoding it was read
                // with when saved.
                byte[] data = System.Text.Encoding.UTF8.GetBytes(layout.XMLFile);
                MemoryStream ms = new MemoryStream(data);
                xdg.MainView.RestoreLayoutFromStream(ms, OptionsLayoutBase.FullLayout);

                this.Width = layout.FormWidth;
                this.Height = layout.FormHeight;
                this.Location = new Point(layout.FormX,layout.FormY);
                this.barReturnRefresh.EditValue = layout.Refresh;
            }
        }

        /// <summary>
        /// Only the glyph button, the save icon beside the drop-down, saves. The text typed in the
        /// editor becomes the layout name. The grid, form size, position and refresh flag are
        /// passed to FormUtils.SaveLayout.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)
            {
                string layout = (sender as LookUpEdit).Text;

                if (FormUtils.SaveLayout(layout, this.xdg, this.Name, this.Width, this.Height, this.Left, this.Top, 
                    true,this.barReturnRefresh.EditValue))
                {
                    // On a successful save the list is reloaded with the same per-user rule used
                    // at load, so the new layout appears in the drop-down.
                    if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.UserLayouts)))
                    {
                        layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper(), Constants.LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                    }
                    else
                    {
                        layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper());
                    }
                    this.bsLayouts.DataSource = layouts;
                }
            }
        }


        private void btnCreateServices_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            NorlaVio.UserInterface.rptDueForService2 rpt = new NorlaVio.UserInterface.rptDueForService2();
            rpt.ShowPreviewDialog();
        }


        /// <summary>
        /// Filters the grid to assets whose LastContact is on or before today plus the NewItemDays
        /// preference. For example, a preference of -30 keeps rows last contacted 30 or more days
        /// ago. The date is written year-month-day without leading zeros inside the # delimiters of
        /// the grid's filter syntax.
        /// </summary>
        private void btnLastTouched_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            int days = Convert.ToInt32(Equipment_Prefs.GetField(Constants.Equipment_PrefFields.NewItemDays));
            DateTime dt = new DateTime();
            dt = DateTime.Today.AddDays(days);
            string sFilter = "[LastContact] <= #" + dt.Year + "-" + dt.Month +"-"+ dt.Day + "#";
            // Setting ActiveFilterString replaces any filter the user had applied.
            this.gvw.ActiveFilterString = sFilter;
        }


        /// <summary>
        /// In browse mode a double-click opens the editor; when the form was opened from a project
        /// it adds the focused asset to that project.
        /// </summary>
        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            if(this.oCallingForm == null)
            {
                CrudEquipment(sender, e);
            }
            else
            {
                AddToProject();
            }
        }


        /// <summary>
        /// Enter always opens the editor, even in project mode. Marking the key handled stops the
        /// grid from processing it further.
        /// </summary>
        private void gvw_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                CrudEquipment(sender, e);
                e.Handled = true;
            }
        }


        /// <summary>
        /// Acts only when the event came from a grid view, the sender for both double-click and key
        /// events from gvw.
        /// </summary>
        private void CrudEquipment(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // get selected row object value
                int id = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));

                CRUDEquipment frm = new CRUDEquipment(id);
                // Show does not wait, so the refresh runs when the editor closes, after it has saved.
                frm.Show();

                // The IsDisposed check covers the case where this browser was closed while the
                // editor stayed open.
                frm.FormClosed += delegate
                {
                    if (!IsDisposed && Convert.ToBoolean(this.barReturnRefresh.EditValue))
                    {
                        this.RefreshData();
                    }
                };
            }
        }


        /// <summary>
        /// The focused row is the bound Equipment object itself. It is null when no data row is
        /// focused, for example on a group row, and then nothing is saved.
        /// </summary>
        private void AddToProject()
        {
            //Get the Asset
            Equipment equip = new Equipment();
            equip = (Equipment)this.gvw.GetFocusedRow();
            if (equip == null)
            {
                return;
            }

            //Create the ProjectEquipment
            ProjectEquipment projEquip = new ProjectEquipment();
            projEquip.EquipID = equip.ID;
            projEquip.ProjectID = this.oCallingForm.projectID;
            // The link is saved with the calling form's projectID, then that form reloads so the
            // new asset shows in its list.
            ProjectEquipments.Save(ref projEquip);
            this.oCallingForm.RefreshData();
        }


        /// <summary>
        /// returns true if hours passed maint int hours
        /// </summary>
        private bool IsHoursOver(int row)
        {
            // Works out the service point as the nearest whole multiple of the interval, at least
            // one. For example, 450 current hours and a 200-hour interval give 450/200 = 2.25,
            // rounded to 2, so the service point is 400. With an alert margin of 20, 450 + 20 =
            // 470 is at or past 400, so it returns true. Math.Round on decimals rounds halves to
            // even, so 500/200 = 2.5 becomes 2. Any exception, such as a zero interval or a
            // missing type, returns false.
            try
            {
                int id = Convert.ToInt32(this.gvw.GetRowCellValue(row, "ID"));
                //NOTE: EquipmentID = equipID in EquipType
                EquipmentType type = EquipmentTypes.FindByID(id);
                int maintIntHours = Convert.ToInt32(this.gvw.GetRowCellValue(row, "MaintIntervalHours"));
                decimal currHours = Convert.ToDecimal(this.gvw.GetRowCellValue(row, "CurrentHours"));
                decimal rndInterval = Math.Max(1m, Math.Round(currHours / maintIntHours));
                decimal hoursAndAlert = currHours + (decimal)type.HourNotifFlag;
                decimal hoursToBeService = rndInterval * maintIntHours;

                if (hoursAndAlert >= hoursToBeService)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
            catch
            {
                return false;
            }
        }


        /// <summary>
        /// Only the CurrentHours cell is recoloured, blue with yellow text, and only when
        /// IsHoursOver is true for that row.
        /// </summary>
        private void gvw_RowCellStyle(object sender, RowCellStyleEventArgs e)
        {
            if (IsHoursOver(e.RowHandle) && e.Column == this.colCurrentHours)
            {
                e.Appearance.BackColor = Color.MediumBlue;
                e.Appearance.ForeColor = Color.Yellow;
            }
        }


        /// <summary>
        /// After grouping, the column whose caption matches the last dragged object gets a footer
        /// and group summary: a sum for decimal columns and a count for int columns. Columns of
        /// other types get none.
        /// </summary>
        private void gvw_EndGrouping(object sender, EventArgs e)
        {
            foreach (GridColumn col in this.gvw.Columns)
            {
                if (col.GetCaption() == colName)
                {
                    if (col.ColumnType == typeof(decimal))
                    {
                        col.Summary.Add(DevExpress.Data.SummaryItemType.Sum, col.FieldName);
                        this.gvw.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, col.FieldName);
                    }

                    if (col.ColumnType == typeof(int))
                    {
                        col.Summary.Add(DevExpress.Data.SummaryItemType.Count, col.FieldName);
                        this.gvw.GroupSummary.Add(DevExpress.Data.SummaryItemType.Count, col.FieldName);
                    }
                }
            }
        }


        private void gvw_DragObjectDrop(object sender, DevExpress.XtraGrid.Views.Base.DragObjectDropEventArgs e)
        {
            // The dragged object's text is kept so gvw_EndGrouping can find the matching column by
            // caption.
            this.colName = e.DragObject.ToString();
        }


        private void gvw_StartGrouping(object sender, EventArgs e)
        {
            // Clearing here also removes the designer's count on PlantID, so only summaries added
            // by gvw_EndGrouping remain after a regroup.
            this.gvw.GroupSummary.Clear();
        }


        /// <summary>
        /// Prints the trading name and, on the next line, the report title, centred in bold
        /// 16-point type across a 50-unit band at the top of each page.
        /// </summary>
        private void printableComponentLink_CreateMarginalHeaderArea(object sender, CreateAreaEventArgs e)
        {
            string footerstring = string.Format("{0}{1}Asset Register", GlobalVars.gstrTradingAs, Environment.NewLine);
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 16, FontStyle.Bold);
            RectangleF rec = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(footerstring, Color.Black, rec, BorderSide.None);
        }


        /// <summary>
        /// Prints a fixed credit line in 8-point type, centred in a 50-unit band at the bottom of
        /// each page.
        /// </summary>
        private void printableComponentLink_CreateMarginalFooterArea(object sender, CreateAreaEventArgs e)
        {
            string footerstring = string.Format(Environment.NewLine + "Printed by NorlaVio            www.vendor.example");
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 8, FontStyle.Regular);
            RectangleF rec = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(footerstring, Color.Black, rec, BorderSide.None);
        }


        /// <summary>
        /// Collects the assets in the grid's current filtered data rows and hands them to the bulk
        /// QR code report. If the grid has no ID column, the report gets an empty list.
        /// </summary>
        private void btnEquipQrCodes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            List<Equipment> equipList = new List<Equipment>();
            GridColumn clmnIndex = this.gvw.Columns.ColumnByFieldName("ID");
            if (clmnIndex != null)
            {
                // BeginSort and EndSort hold grid updates while the rows are read; the finally
                // block makes sure updates resume even if a lookup throws.
                this.gvw.BeginSort();
                try
                {
                    int count = this.gvw.DataRowCount;
                    for (int i = 0; i < count; i++)
                    {
                        object value = this.gvw.GetRowCellValue(i, clmnIndex);
                        // Each asset is fetched again by ID instead of being read from the row,
                        // and IDs that no longer match an asset are skipped.
                        Equipment equip = Equipments.FindByID(Convert.ToInt32(value));
                        if (equip != null)
                        {
                            equipList.Add(equip);
                        }

                    }
                }
                finally
                {
                    this.gvw.EndSort();
                }
            }


            rptBulkEquipmentQR the_rpt = new rptBulkEquipmentQR(equipList);
            the_rpt.ShowPreviewDialog();

        }

        /// <summary>
        /// Walks every visible row and gathers "latitude,longitude" strings for the map form.
        /// Assets whose latitude is blank or exactly "0" get no pin.
        /// </summary>
        private void btnMap_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            string coOrd;
            List<string> coOrds = new List<string>();
            int row = -1;
            // Starting from -1 makes the first call return the first visible row. The loop ends
            // when the grid returns InvalidRowHandle.
            while ((row = this.gvw.GetNextVisibleRow(row)) != DevExpress.XtraGrid.GridControl.InvalidRowHandle)
            {
                coOrd = string.Empty;
                int id = Convert.ToInt32(this.gvw.GetRowCellValue(row, "ID"));
                Equipment equip = Equipments.FindByID(id);
                if (equip.Latitude != "0" && !string.IsNullOrWhiteSpace(equip.Latitude))
                {
                    coOrd = equip.Latitude + "," + equip.Longtitude;
                    coOrds.Add(coOrd);
                }
            }

            Map frm = new Map(coOrds);
            frm.Show();

        }

    }
}
