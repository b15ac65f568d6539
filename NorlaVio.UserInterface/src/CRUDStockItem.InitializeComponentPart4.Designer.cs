using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using DevExpress.XtraTab;
using System.Collections.Generic;

namespace NorlaVio.UserInterface
{
	public partial class CRUDStockItem : DevExpress.XtraEditors.XtraForm
	{

		#region Designer generated code

		/// <summary>
		/// The Serials PO lookup shares bsPurchaseOrders, so it names only orders listed in the
		/// Purchase Orders tab.
		/// </summary>
		private void InitializeComponentPart4() {
			this.spinCountDownNum.Location = new System.Drawing.Point(587, 65);
			this.spinCountDownNum.MenuManager = this.barManager;
			this.spinCountDownNum.Name = "spinCountDownNum";
			this.spinCountDownNum.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																							   new DevExpress.XtraEditors.Controls.EditorButton()});
			this.spinCountDownNum.Properties.IsFloatValue = false;
			this.spinCountDownNum.Properties.Mask.EditMask = "N00";
			this.spinCountDownNum.Properties.ReadOnly = true;
			this.spinCountDownNum.Size = new System.Drawing.Size(100, 20);
			this.spinCountDownNum.TabIndex = 4;
			this.lblCountDownNum.Location = new System.Drawing.Point(487, 69);
			this.lblCountDownNum.Name = "lblCountDownNum";
			this.lblCountDownNum.Size = new System.Drawing.Size(90, 13);
			this.lblCountDownNum.TabIndex = 107;
			this.lblCountDownNum.Text = "Count Down Num: ";
			this.lblComments.Location = new System.Drawing.Point(489, 96);
			this.lblComments.Name = "lblComments";
			this.lblComments.Size = new System.Drawing.Size(35, 13);
			this.lblComments.TabIndex = 105;
			this.lblComments.Text = "Notes: ";
			this.memoComments.Anchor = (((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
				| System.Windows.Forms.AnchorStyles.Left)
				| System.Windows.Forms.AnchorStyles.Right);
			this.memoComments.EditValue = "";
			this.memoComments.Location = new System.Drawing.Point(487, 113);
			this.memoComments.MenuManager = this.barManager;
			this.memoComments.Name = "memoComments";
			this.memoComments.Properties.ReadOnly = true;
			this.memoComments.Size = new System.Drawing.Size(519, 198);
			this.memoComments.TabIndex = 5;
			this.memoComments.UseOptimizedRendering = true;



			this.xtabPOs.Controls.Add(this.xdgPurchaseOrders);
			this.xtabPOs.Name = "xtabPOs";
			this.xtabPOs.Size = new System.Drawing.Size(976, 316);
			this.xtabPOs.Text = "Purchase Orders";
			this.xdgPurchaseOrders.DataSource = this.bsPurchaseOrders;
			this.xdgPurchaseOrders.Dock = System.Windows.Forms.DockStyle.Fill;
			this.xdgPurchaseOrders.Location = new System.Drawing.Point(0, 0);
			this.xdgPurchaseOrders.MainView = this.gvwPurchaseOrders;
			this.xdgPurchaseOrders.MenuManager = this.barManager;
			this.xdgPurchaseOrders.Name = "xdgPurchaseOrders";
			this.xdgPurchaseOrders.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
																																							 this.lupSupplier,
																																							 this.lupEquipment,
																																							 this.lupCustomer,
																																							 this.lupCourier});
			this.xdgPurchaseOrders.Size = new System.Drawing.Size(976, 316);
			this.xdgPurchaseOrders.TabIndex = 0;
			this.xdgPurchaseOrders.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
																																					  this.gvwPurchaseOrders});
			this.bsPurchaseOrders.DataSource = typeof(NorlaVio.BusinessEntities.PurchaseOrder);
			this.gvwPurchaseOrders.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkTurquoise;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(20)), ((System.Byte)(226)), ((System.Byte)(229)));
			this.gvwPurchaseOrders.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkTurquoise;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(20)), ((System.Byte)(226)), ((System.Byte)(229)));
			this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(75)), ((System.Byte)(235)), ((System.Byte)(239)));
			this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(20)), ((System.Byte)(226)), ((System.Byte)(229)));
			this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
			this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.Empty.BackColor = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.Empty.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.EvenRow.BackColor = System.Drawing.Color.GhostWhite;
			this.gvwPurchaseOrders.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
			this.gvwPurchaseOrders.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwPurchaseOrders.Appearance.EvenRow.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.EvenRow.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(212)), ((System.Byte)(208)), ((System.Byte)(200)));
			this.gvwPurchaseOrders.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(165)), ((System.Byte)(90)), ((System.Byte)(220)));
			this.gvwPurchaseOrders.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(212)), ((System.Byte)(208)), ((System.Byte)(200)));
			this.gvwPurchaseOrders.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseBorderColor = true;
			this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.FilterPanel.BackColor = System.Drawing.Color.Indigo;
			this.gvwPurchaseOrders.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(212)), ((System.Byte)(208)), ((System.Byte)(200)));
			this.gvwPurchaseOrders.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Cornsilk;
			this.gvwPurchaseOrders.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwPurchaseOrders.Appearance.FilterPanel.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.FilterPanel.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(106)), ((System.Byte)(126)), ((System.Byte)(152)));
			this.gvwPurchaseOrders.Appearance.FixedLine.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.FocusedCell.BackColor = System.Drawing.Color.MistyRose;
			this.gvwPurchaseOrders.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.FocusedCell.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.FocusedCell.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.FocusedRow.BackColor = System.Drawing.Color.Red;
			this.gvwPurchaseOrders.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(100)), ((System.Byte)(100)));
			this.gvwPurchaseOrders.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.FocusedRow.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.FocusedRow.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkTurquoise;
			this.gvwPurchaseOrders.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkTurquoise;
			this.gvwPurchaseOrders.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseBorderColor = true;
			this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(186)), ((System.Byte)(206)), ((System.Byte)(232)));
			this.gvwPurchaseOrders.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(186)), ((System.Byte)(206)), ((System.Byte)(232)));
			this.gvwPurchaseOrders.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseBorderColor = true;
			this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(10)), ((System.Byte)(216)), ((System.Byte)(219)));
			this.gvwPurchaseOrders.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(10)), ((System.Byte)(216)), ((System.Byte)(219)));
			this.gvwPurchaseOrders.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.GroupFooter.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.GroupFooter.Options.UseBorderColor = true;
			this.gvwPurchaseOrders.Appearance.GroupFooter.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.GroupPanel.BackColor = System.Drawing.Color.Indigo;
			this.gvwPurchaseOrders.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Cornsilk;
			this.gvwPurchaseOrders.Appearance.GroupPanel.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.GroupPanel.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.GroupRow.BackColor = System.Drawing.Color.LightSteelBlue;
			this.gvwPurchaseOrders.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.GroupRow.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.GroupRow.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkTurquoise;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkTurquoise;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
			this.gvwPurchaseOrders.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseBorderColor = true;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseFont = true;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwPurchaseOrders.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwPurchaseOrders.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
			this.gvwPurchaseOrders.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((System.Byte)(212)), ((System.Byte)(208)), ((System.Byte)(200)));
			this.gvwPurchaseOrders.Appearance.HideSelectionRow.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.HideSelectionRow.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
			this.gvwPurchaseOrders.Appearance.HorzLine.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.OddRow.BackColor = System.Drawing.Color.Lavender;
			this.gvwPurchaseOrders.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.OddRow.Font = new System.Drawing.Font("Microsoft Sans Serif", 7F);
			this.gvwPurchaseOrders.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
			this.gvwPurchaseOrders.Appearance.OddRow.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.OddRow.Options.UseFont = true;
			this.gvwPurchaseOrders.Appearance.OddRow.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.Preview.BackColor = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.Preview.ForeColor = System.Drawing.Color.SteelBlue;
			this.gvwPurchaseOrders.Appearance.Preview.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.Preview.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.Row.BackColor = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.Row.ForeColor = System.Drawing.Color.Black;
			this.gvwPurchaseOrders.Appearance.Row.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.Row.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.RowSeparator.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(10)), ((System.Byte)(10)));
			this.gvwPurchaseOrders.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
			this.gvwPurchaseOrders.Appearance.SelectedRow.Options.UseBackColor = true;
			this.gvwPurchaseOrders.Appearance.SelectedRow.Options.UseForeColor = true;
			this.gvwPurchaseOrders.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
			this.gvwPurchaseOrders.Appearance.VertLine.Options.UseBackColor = true;
			this.gvwPurchaseOrders.ColumnPanelRowHeight = 40;
			this.gvwPurchaseOrders.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
																																					 this.colID,
																																					 this.colOrderDate,
																																					 this.colOrderTotal,
																																					 this.colOrderGST,
																																					 this.colDeliveryDate,
																																					 this.colSupplierID,
																																					 this.colPaymentTerms,
																																					 this.colFreightCost,
																																					 this.colFreightBy,
																																					 this.colPOCompleted,
																																					 this.colEquipmentID,
																																					 this.colCustomerID,
																																					 this.colApproved,
																																					 this.colApprovedBy,
																																					 this.colPONUm});
			this.gvwPurchaseOrders.GridControl = this.xdgPurchaseOrders;
			this.gvwPurchaseOrders.Name = "gvwPurchaseOrders";
			this.gvwPurchaseOrders.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwPurchaseOrders.OptionsBehavior.Editable = false;
			this.gvwPurchaseOrders.OptionsView.ColumnAutoWidth = false;
			this.gvwPurchaseOrders.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwPurchaseOrders.OptionsView.EnableAppearanceOddRow = true;
			this.gvwPurchaseOrders.OptionsView.ShowFooter = true;
			this.gvwPurchaseOrders.DoubleClick += new System.EventHandler(this.gvwPurchaseOrders_DoubleClick);
			this.colID.FieldName = "ID";
			this.colID.Name = "colID";
			this.colOrderDate.FieldName = "OrderDate";
			this.colOrderDate.Name = "colOrderDate";
			this.colOrderDate.Visible = true;
			this.colOrderDate.VisibleIndex = 0;
			this.colOrderDate.Width = 76;
			this.colOrderTotal.DisplayFormat.FormatString = "c";
			this.colOrderTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
			this.colOrderTotal.FieldName = "OrderTotal";
			this.colOrderTotal.Name = "colOrderTotal";
			this.colOrderTotal.Visible = true;
			this.colOrderTotal.VisibleIndex = 3;
			this.colOrderTotal.Width = 87;
			this.colOrderGST.DisplayFormat.FormatString = "c";
			this.colOrderGST.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
			this.colOrderGST.FieldName = "OrderGST";
			this.colOrderGST.Name = "colOrderGST";
			this.colOrderGST.Visible = true;
			this.colOrderGST.VisibleIndex = 4;
			this.colOrderGST.Width = 76;
			this.colDeliveryDate.FieldName = "DeliveryDate";
			this.colDeliveryDate.Name = "colDeliveryDate";
			this.colDeliveryDate.Visible = true;
			this.colDeliveryDate.VisibleIndex = 6;
			this.colDeliveryDate.Width = 85;
			this.colSupplierID.Caption = "Supplier";
			this.colSupplierID.ColumnEdit = this.lupSupplier;
			this.colSupplierID.FieldName = "SupplierID";
			this.colSupplierID.Name = "colSupplierID";
			this.colSupplierID.Visible = true;
			this.colSupplierID.VisibleIndex = 2;
			this.colSupplierID.Width = 179;
			this.lupSupplier.AutoHeight = false;
			this.lupSupplier.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																					 new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupSupplier.DataSource = this.bsSuppliers;
			this.lupSupplier.DisplayMember = "SupplierName";
			this.lupSupplier.Name = "lupSupplier";
			this.lupSupplier.ValueMember = "ID";
			this.colPaymentTerms.FieldName = "PaymentTerms";
			this.colPaymentTerms.Name = "colPaymentTerms";
			this.colPaymentTerms.Visible = true;
			this.colPaymentTerms.VisibleIndex = 7;
			this.colPaymentTerms.Width = 72;
			this.colFreightCost.DisplayFormat.FormatString = "c";
			this.colFreightCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
			this.colFreightCost.FieldName = "FreightCost";
			this.colFreightCost.Name = "colFreightCost";
			this.colFreightCost.Visible = true;
			this.colFreightCost.VisibleIndex = 5;
			this.colFreightCost.Width = 81;
			this.colFreightBy.ColumnEdit = this.lupCourier;
			this.colFreightBy.FieldName = "FreightBy";
			this.colFreightBy.Name = "colFreightBy";
			this.colFreightBy.Visible = true;
			this.colFreightBy.VisibleIndex = 8;
			this.colFreightBy.Width = 111;
			this.lupCourier.AutoHeight = false;
			this.lupCourier.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																				   new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupCourier.DataSource = this.bsCouriers;
			this.lupCourier.DisplayMember = "CourierName";
			this.lupCourier.Name = "lupCourier";
			this.lupCourier.ValueMember = "ID";
			this.bsCouriers.DataSource = typeof(NorlaVio.BusinessEntities.Courier);
			this.colPOCompleted.FieldName = "POCompleted";
			this.colPOCompleted.Name = "colPOCompleted";
			this.colEquipmentID.Caption = "Equipment";
			this.colEquipmentID.ColumnEdit = this.lupEquipment;
			this.colEquipmentID.FieldName = "EquipmentID";
			this.colEquipmentID.Name = "colEquipmentID";
			this.colEquipmentID.Width = 133;
			this.lupEquipment.AutoHeight = false;
			this.lupEquipment.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																					 new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupEquipment.DataSource = this.bsEquipment;
			this.lupEquipment.DisplayMember = "PlantID";
			this.lupEquipment.Name = "lupEquipment";
			this.lupEquipment.ValueMember = "ID";
			this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
			this.colCustomerID.Caption = "Customer";
			this.colCustomerID.ColumnEdit = this.lupCustomer;
			this.colCustomerID.FieldName = "CustomerID";
			this.colCustomerID.Name = "colCustomerID";
			this.colCustomerID.Width = 388;
			this.lupCustomer.AutoHeight = false;
			this.lupCustomer.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																					 new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupCustomer.DataSource = this.bsCustomer;
			this.lupCustomer.DisplayMember = "MainName";
			this.lupCustomer.Name = "lupCustomer";
			this.lupCustomer.ValueMember = "ID";
			this.bsCustomer.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
			this.colApproved.FieldName = "Approved";
			this.colApproved.Name = "colApproved";
			this.colApprovedBy.FieldName = "ApprovedBy";
			this.colApprovedBy.Name = "colApprovedBy";
			this.colPONUm.Caption = "PO Number";
			this.colPONUm.FieldName = "PONumber";
			this.colPONUm.Name = "colPONUm";
			this.colPONUm.Visible = true;
			this.colPONUm.VisibleIndex = 1;
			this.xtabSerials.Controls.Add(this.xdgSerials);
			this.xtabSerials.Name = "xtabSerials";
			this.xtabSerials.Size = new System.Drawing.Size(976, 316);
			this.xtabSerials.Text = "Serials";
			this.xdgSerials.DataSource = this.bsStockSerials;
			this.xdgSerials.Dock = System.Windows.Forms.DockStyle.Fill;
			this.xdgSerials.Location = new System.Drawing.Point(0, 0);
			this.xdgSerials.MainView = this.gvwSerials;
			this.xdgSerials.MenuManager = this.barManager;
			this.xdgSerials.Name = "xdgSerials";
			this.xdgSerials.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
																																					 this.lupTypes,
																																					 this.lupPOs,
																																					 this.lupSuppliers,
																																					 this.lupInvoice,
																																					 this.lupProject,
																																					 this.lupLocation});
			this.xdgSerials.Size = new System.Drawing.Size(976, 316);
			this.xdgSerials.TabIndex = 0;
			this.xdgSerials.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
																																			this.gvwSerials});
			this.bsStockSerials.DataSource = typeof(NorlaVio.BusinessEntities.StockSerial);
			this.gvwSerials.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwSerials.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwSerials.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwSerials.ColumnPanelRowHeight = 40;
			this.gvwSerials.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
																																				  this.colID1,
																																				  this.colStockItemID,
																																				  this.colSupplier,
																																				  this.colPurchaseOrderID,
																																				  this.colCondition,
																																				  this.colAmountUsed,
																																				  this.colSerialNumber,
																																				  this.colBatchNumber,
																																				  this.colType,
																																				  this.colInvoice,
																																				  this.colProject,
																																				  this.colLocation});
			this.gvwSerials.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwSerials.GridControl = this.xdgSerials;
			this.gvwSerials.GroupFormat = "[#image]{1} {2}";
			this.gvwSerials.Name = "gvwSerials";
			this.gvwSerials.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwSerials.OptionsBehavior.Editable = false;
			this.gvwSerials.OptionsBehavior.ReadOnly = true;
			this.gvwSerials.OptionsView.ColumnAutoWidth = false;
			this.gvwSerials.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwSerials.OptionsView.EnableAppearanceOddRow = true;
			this.gvwSerials.OptionsView.ShowFooter = true;
			this.gvwSerials.DoubleClick += new System.EventHandler(this.gvwSerials_DoubleClick);
			this.colID1.FieldName = "ID";
			this.colID1.Name = "colID1";
			this.colStockItemID.FieldName = "StockItemID";
			this.colStockItemID.Name = "colStockItemID";
			this.colSupplier.Caption = "Supplier";
			this.colSupplier.ColumnEdit = this.lupSuppliers;
			this.colSupplier.FieldName = "SupplierID";
			this.colSupplier.Name = "colSupplier";
			this.colSupplier.Visible = true;
			this.colSupplier.VisibleIndex = 0;
			this.colSupplier.Width = 106;
			this.lupSuppliers.AutoHeight = false;
			this.lupSuppliers.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																						new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupSuppliers.DataSource = this.bsSuppliers;
			this.lupSuppliers.DisplayMember = "SupplierName";
			this.lupSuppliers.Name = "lupSuppliers";
			this.lupSuppliers.NullText = "";
			this.lupSuppliers.ValueMember = "ID";
			this.colPurchaseOrderID.Caption = "PO Number";
			this.colPurchaseOrderID.ColumnEdit = this.lupPOs;
			this.colPurchaseOrderID.FieldName = "PurchaseOrderID";
			this.colPurchaseOrderID.Name = "colPurchaseOrderID";
			this.colPurchaseOrderID.Visible = true;
			this.colPurchaseOrderID.VisibleIndex = 4;
			this.colPurchaseOrderID.Width = 94;
			this.lupPOs.AutoHeight = false;
			this.lupPOs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																				 new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupPOs.DataSource = this.bsPurchaseOrders;
			this.lupPOs.DisplayMember = "PONumber";
			this.lupPOs.Name = "lupPOs";
			this.lupPOs.NullText = "";
			this.lupPOs.ValueMember = "ID";
			this.colCondition.FieldName = "Condition";
			this.colCondition.Name = "colCondition";
			this.colCondition.Visible = true;
			this.colCondition.VisibleIndex = 5;
			this.colAmountUsed.FieldName = "AmountUsed";
			this.colAmountUsed.Name = "colAmountUsed";
			this.colAmountUsed.Visible = true;
			this.colAmountUsed.VisibleIndex = 2;
			this.colSerialNumber.FieldName = "SerialNumber";
			this.colSerialNumber.Name = "colSerialNumber";
			this.colSerialNumber.Visible = true;
			this.colSerialNumber.VisibleIndex = 1;
			this.colSerialNumber.Width = 115;
			this.colBatchNumber.FieldName = "BatchNumber";
			this.colBatchNumber.Name = "colBatchNumber";
			this.colBatchNumber.Visible = true;
			this.colBatchNumber.VisibleIndex = 6;
			this.colType.Caption = "Stock Type";
			this.colType.ColumnEdit = this.lupTypes;
			this.colType.FieldName = "StockType";
			this.colType.Name = "colType";
			this.colType.Visible = true;
			this.colType.VisibleIndex = 3;
			this.lupTypes.AutoHeight = false;
			this.lupTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																					new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupTypes.DataSource = this.bsStockTypes;
			this.lupTypes.DisplayMember = "Description";
			this.lupTypes.Name = "lupTypes";
			this.lupTypes.NullText = "";
			this.lupTypes.ValueMember = "ID";
			this.bsStockTypes.DataSource = typeof(NorlaVio.BusinessEntities.StockItemType);
			this.colInvoice.Caption = "Invoice";
			this.colInvoice.ColumnEdit = this.lupInvoice;
			this.colInvoice.FieldName = "SupplierInvoiceID";
			this.colInvoice.Name = "colInvoice";
			this.colInvoice.Visible = true;
			this.colInvoice.VisibleIndex = 7;
			this.lupInvoice.AutoHeight = false;
			this.lupInvoice.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																					 new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupInvoice.DataSource = this.bsSupplierInvoice;
			this.lupInvoice.DisplayMember = "InvoiceNum";
			this.lupInvoice.Name = "lupInvoice";
			this.lupInvoice.NullText = "";
			this.lupInvoice.ValueMember = "ID";
			this.bsSupplierInvoice.DataSource = typeof(NorlaVio.BusinessEntities.SupplierInvoice);
			this.colProject.Caption = "Project";
			this.colProject.ColumnEdit = this.lupProject;
			this.colProject.FieldName = "ProjectID";
			this.colProject.Name = "colProject";
			this.colProject.Visible = true;
			this.colProject.VisibleIndex = 8;
			this.lupProject.AutoHeight = false;
			this.lupProject.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																				   new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupProject.DataSource = this.bsProject;
			this.lupProject.DisplayMember = "ProjectNum";
			this.lupProject.Name = "lupProject";
			this.lupProject.NullText = "";
			this.lupProject.ValueMember = "ID";
			this.bsProject.DataSource = typeof(NorlaVio.BusinessEntities.Project);
			this.colLocation.Caption = "Location";
			this.colLocation.ColumnEdit = this.lupLocation;
			this.colLocation.FieldName = "LocationID";
			this.colLocation.Name = "colLocation";
			this.colLocation.Visible = true;
			this.colLocation.VisibleIndex = 9;
			this.lupLocation.AutoHeight = false;
			this.lupLocation.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																					 new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupLocation.DataSource = this.bsLocations;
			this.lupLocation.DisplayMember = "Name";
			this.lupLocation.Name = "lupLocation";
			this.lupLocation.NullText = "";
			this.lupLocation.ValueMember = "ID";
			this.bsLocations.DataSource = typeof(NorlaVio.BusinessEntities.Location);



			this.xtabLocations.Controls.Add(this.labelControl9);
			this.xtabLocations.Controls.Add(this.xcbLocations);
			this.xtabLocations.Controls.Add(this.xdgStockLocations);
			this.xtabLocations.Controls.Add(this.barDockControl7);
			this.xtabLocations.Controls.Add(this.barDockControl8);
			this.xtabLocations.Controls.Add(this.barDockControl6);
			this.xtabLocations.Controls.Add(this.barDockControl5);
			this.xtabLocations.Name = "xtabLocations";
			this.xtabLocations.PageVisible = false;
			this.xtabLocations.Size = new System.Drawing.Size(976, 316);
			this.xtabLocations.Text = "Locations";
			this.labelControl9.Location = new System.Drawing.Point(5, 38);
			this.labelControl9.Name = "labelControl9";
			this.labelControl9.Size = new System.Drawing.Size(111, 13);
			this.labelControl9.TabIndex = 13;
			this.labelControl9.Text = "Default/Main Location: ";
			this.xcbLocations.EditValue = new decimal(new int[] {
																	1,
																	0,
																	0,
																	0});
			this.xcbLocations.Location = new System.Drawing.Point(122, 35);
			this.xcbLocations.MenuManager = this.barManager;
			this.xcbLocations.Name = "xcbLocations";
			this.xcbLocations.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																									new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbLocations.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
																																								   new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
																																								   new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbLocations.Properties.DataSource = this.bsLocations;
			this.xcbLocations.Properties.DisplayMember = "Name";
			this.xcbLocations.Properties.DropDownRows = 20;
			this.xcbLocations.Properties.NullText = "";
			this.xcbLocations.Properties.PopupWidth = 150;
			this.xcbLocations.Properties.ReadOnly = true;
			this.xcbLocations.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbLocations.Properties.ValueMember = "ID";
			this.xcbLocations.Size = new System.Drawing.Size(166, 20);
			this.xcbLocations.TabIndex = 14;
			this.xcbLocations.Leave += new System.EventHandler(this.xcbLocations_Leave);
			this.xdgStockLocations.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.xdgStockLocations.DataSource = this.bsStockLocations;
			this.xdgStockLocations.Location = new System.Drawing.Point(12, 89);
			this.xdgStockLocations.MainView = this.gvwStockLocations;
			this.xdgStockLocations.MenuManager = this.barManager;
			this.xdgStockLocations.Name = "xdgStockLocations";
			this.xdgStockLocations.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
																																							   this.repositoryItemLookUpEdit1,
																																							   this.repositoryItemLookUpEdit3,
																																							   this.repositoryItemLookUpEdit4,
																																							   this.repositoryItemLookUpEdit2,
																																							   this.lupLocations});
			this.xdgStockLocations.Size = new System.Drawing.Size(986, 221);
			this.xdgStockLocations.TabIndex = 3;
			this.xdgStockLocations.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
																																			 this.gvwStockLocations});
			this.xdgStockLocations.Visible = false;
			this.bsStockLocations.DataSource = typeof(NorlaVio.BusinessEntities.StockLocation);
			this.gvwStockLocations.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkTurquoise;
			this.gvwStockLocations.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(20)), ((System.Byte)(226)), ((System.Byte)(229)));
			this.gvwStockLocations.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkTurquoise;
			this.gvwStockLocations.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
			this.gvwStockLocations.Appearance.ColumnFilterButton.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
			this.gvwStockLocations.Appearance.ColumnFilterButton.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(20)), ((System.Byte)(226)), ((System.Byte)(229)));
			this.gvwStockLocations.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(75)), ((System.Byte)(235)), ((System.Byte)(239)));
			this.gvwStockLocations.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(20)), ((System.Byte)(226)), ((System.Byte)(229)));
			this.gvwStockLocations.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
			this.gvwStockLocations.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
			this.gvwStockLocations.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.Empty.BackColor = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.Empty.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.EvenRow.BackColor = System.Drawing.Color.GhostWhite;
			this.gvwStockLocations.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
			this.gvwStockLocations.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwStockLocations.Appearance.EvenRow.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.EvenRow.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(212)), ((System.Byte)(208)), ((System.Byte)(200)));
			this.gvwStockLocations.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(165)), ((System.Byte)(90)), ((System.Byte)(220)));
			this.gvwStockLocations.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(212)), ((System.Byte)(208)), ((System.Byte)(200)));
			this.gvwStockLocations.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwStockLocations.Appearance.FilterCloseButton.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.FilterCloseButton.Options.UseBorderColor = true;
			this.gvwStockLocations.Appearance.FilterCloseButton.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.FilterPanel.BackColor = System.Drawing.Color.Indigo;
			this.gvwStockLocations.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(212)), ((System.Byte)(208)), ((System.Byte)(200)));
			this.gvwStockLocations.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Cornsilk;
			this.gvwStockLocations.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwStockLocations.Appearance.FilterPanel.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.FilterPanel.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(106)), ((System.Byte)(126)), ((System.Byte)(152)));
			this.gvwStockLocations.Appearance.FixedLine.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.FocusedCell.BackColor = System.Drawing.Color.MistyRose;
			this.gvwStockLocations.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.FocusedCell.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.FocusedCell.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.FocusedRow.BackColor = System.Drawing.Color.Red;
			this.gvwStockLocations.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(100)), ((System.Byte)(100)));
			this.gvwStockLocations.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.FocusedRow.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.FocusedRow.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkTurquoise;
			this.gvwStockLocations.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkTurquoise;
			this.gvwStockLocations.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.FooterPanel.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.FooterPanel.Options.UseBorderColor = true;
			this.gvwStockLocations.Appearance.FooterPanel.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(186)), ((System.Byte)(206)), ((System.Byte)(232)));
			this.gvwStockLocations.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(186)), ((System.Byte)(206)), ((System.Byte)(232)));
			this.gvwStockLocations.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.GroupButton.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.GroupButton.Options.UseBorderColor = true;
			this.gvwStockLocations.Appearance.GroupButton.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(10)), ((System.Byte)(216)), ((System.Byte)(219)));
			this.gvwStockLocations.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(10)), ((System.Byte)(216)), ((System.Byte)(219)));
			this.gvwStockLocations.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.GroupFooter.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.GroupFooter.Options.UseBorderColor = true;
			this.gvwStockLocations.Appearance.GroupFooter.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.GroupPanel.BackColor = System.Drawing.Color.Indigo;
			this.gvwStockLocations.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Cornsilk;
			this.gvwStockLocations.Appearance.GroupPanel.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.GroupPanel.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.GroupRow.BackColor = System.Drawing.Color.LightSteelBlue;
			this.gvwStockLocations.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.GroupRow.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.GroupRow.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkTurquoise;
			this.gvwStockLocations.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkTurquoise;
			this.gvwStockLocations.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
			this.gvwStockLocations.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.HeaderPanel.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.HeaderPanel.Options.UseBorderColor = true;
			this.gvwStockLocations.Appearance.HeaderPanel.Options.UseFont = true;
			this.gvwStockLocations.Appearance.HeaderPanel.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwStockLocations.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwStockLocations.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwStockLocations.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
			this.gvwStockLocations.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((System.Byte)(212)), ((System.Byte)(208)), ((System.Byte)(200)));
			this.gvwStockLocations.Appearance.HideSelectionRow.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.HideSelectionRow.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
			this.gvwStockLocations.Appearance.HorzLine.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.OddRow.BackColor = System.Drawing.Color.Lavender;
			this.gvwStockLocations.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.OddRow.Font = new System.Drawing.Font("Microsoft Sans Serif", 7F);
			this.gvwStockLocations.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
			this.gvwStockLocations.Appearance.OddRow.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.OddRow.Options.UseFont = true;
			this.gvwStockLocations.Appearance.OddRow.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.Preview.BackColor = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.Preview.ForeColor = System.Drawing.Color.SteelBlue;
			this.gvwStockLocations.Appearance.Preview.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.Preview.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.Row.BackColor = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.Row.ForeColor = System.Drawing.Color.Black;
			this.gvwStockLocations.Appearance.Row.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.Row.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.RowSeparator.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(10)), ((System.Byte)(10)));
			this.gvwStockLocations.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
			this.gvwStockLocations.Appearance.SelectedRow.Options.UseBackColor = true;
			this.gvwStockLocations.Appearance.SelectedRow.Options.UseForeColor = true;
			this.gvwStockLocations.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
			this.gvwStockLocations.Appearance.VertLine.Options.UseBackColor = true;
			this.gvwStockLocations.ColumnPanelRowHeight = 40;
			this.gvwStockLocations.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
																																					 this.colID3,
																																					 this.colLocationID,
																																					 this.colQty});
			this.gvwStockLocations.GridControl = this.xdgStockLocations;
			this.gvwStockLocations.Name = "gvwStockLocations";
			this.gvwStockLocations.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwStockLocations.OptionsBehavior.Editable = false;
			this.gvwStockLocations.OptionsView.ColumnAutoWidth = false;
			this.gvwStockLocations.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwStockLocations.OptionsView.EnableAppearanceOddRow = true;
			this.gvwStockLocations.OptionsView.ShowGroupPanel = false;
			this.colID3.FieldName = "ID";
			this.colID3.Name = "colID3";
			this.colLocationID.Caption = "Location";
			this.colLocationID.ColumnEdit = this.lupLocations;
			this.colLocationID.FieldName = "LocationID";
			this.colLocationID.Name = "colLocationID";
			this.colLocationID.Visible = true;
			this.colLocationID.VisibleIndex = 0;
			this.colLocationID.Width = 191;
			this.lupLocations.AutoHeight = false;
			this.lupLocations.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																					 new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupLocations.DataSource = this.bsLocations;
			this.lupLocations.DisplayMember = "Name";
			this.lupLocations.Name = "lupLocations";
			this.lupLocations.NullText = "";
			this.lupLocations.ValueMember = "ID";
			this.colQty.FieldName = "Qty";
			this.colQty.Name = "colQty";
			this.colQty.Visible = true;
			this.colQty.VisibleIndex = 1;
			this.repositoryItemLookUpEdit1.AutoHeight = false;
			this.repositoryItemLookUpEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
																																						  new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.repositoryItemLookUpEdit1.DataSource = this.bsSuppliers;
			this.repositoryItemLookUpEdit1.DisplayMember = "SupplierName";
			this.repositoryItemLookUpEdit1.Name = "repositoryItemLookUpEdit1";
			this.repositoryItemLookUpEdit1.ValueMember = "ID";
		}

		#endregion



	}
}
