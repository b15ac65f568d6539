namespace NorlaVio.UserInterface
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Timers;
    using System.Windows.Forms;
    using DevExpress.LookAndFeel;
    using DevExpress.Utils;
    using DevExpress.Utils.Menu;
    using DevExpress.XtraBars;
    using DevExpress.XtraEditors;
    using DevExpress.XtraEditors.Controls;
    using DevExpress.XtraEditors.Repository;
    using DevExpress.XtraGrid;
    using DevExpress.XtraGrid.Columns;
    using DevExpress.XtraGrid.Views.Base;
    using DevExpress.XtraGrid.Views.BandedGrid;
    using DevExpress.XtraGrid.Views.Grid;
    using DevExpress.XtraTab;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;

    public partial class BaseJob : XtraForm
    {
        private void InitializeComponentPart5()
        {
            StyleFormatCondition styleFormatCondition1 = new StyleFormatCondition();

            this.xdgPurchaseOrders.ViewCollection.AddRange(new BaseView[] { this.gvwPurchaseOrders });
            // 
            // bsPurchaseOrders
            // 
            this.bsPurchaseOrders.DataSource = typeof(PurchaseOrder);
            // 
            // gvwPurchaseOrders
            // 
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.BackColor = Color.FromArgb(82, 139, 48);
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.BorderColor = Color.FromArgb(82, 139, 48);
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.ForeColor = Color.White;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.BackColor = Color.FromArgb(98, 166, 57);
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.BorderColor = Color.FromArgb(98, 166, 57);
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.ForeColor = Color.White;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.Empty.BackColor = Color.FromArgb(209, 231, 177);
            this.gvwPurchaseOrders.Appearance.Empty.BackColor2 = Color.White;
            this.gvwPurchaseOrders.Appearance.Empty.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.EvenRow.BackColor = Color.FromArgb(209, 231, 177);
            this.gvwPurchaseOrders.Appearance.EvenRow.ForeColor = Color.Black;
            this.gvwPurchaseOrders.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.BackColor = Color.FromArgb(82, 139, 48);
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.BorderColor = Color.FromArgb(82, 139, 48);
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.ForeColor = Color.White;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FilterPanel.BackColor = Color.FromArgb(209, 231, 177);
            this.gvwPurchaseOrders.Appearance.FilterPanel.BorderColor = Color.FromArgb(209, 231, 177);
            this.gvwPurchaseOrders.Appearance.FilterPanel.ForeColor = Color.Black;
            this.gvwPurchaseOrders.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FilterPanel.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FixedLine.BackColor = Color.FromArgb(98, 166, 37);
            this.gvwPurchaseOrders.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FocusedCell.BackColor = Color.White;
            this.gvwPurchaseOrders.Appearance.FocusedCell.ForeColor = Color.Black;
            this.gvwPurchaseOrders.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FocusedRow.BackColor = Color.FromArgb(82, 114, 50);
            this.gvwPurchaseOrders.Appearance.FocusedRow.BorderColor = Color.FromArgb(82, 114, 50);
            this.gvwPurchaseOrders.Appearance.FocusedRow.ForeColor = Color.White;
            this.gvwPurchaseOrders.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FocusedRow.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FooterPanel.BackColor = Color.FromArgb(82, 139, 48);
            this.gvwPurchaseOrders.Appearance.FooterPanel.BorderColor = Color.FromArgb(82, 139, 48);
            this.gvwPurchaseOrders.Appearance.FooterPanel.ForeColor = Color.White;
            this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.GroupButton.BackColor = Color.FromArgb(82, 139, 48);
            this.gvwPurchaseOrders.Appearance.GroupButton.BorderColor = Color.FromArgb(82, 139, 48);
            this.gvwPurchaseOrders.Appearance.GroupButton.ForeColor = Color.White;
            this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.GroupFooter.BackColor = Color.FromArgb(138, 193, 55);
            this.gvwPurchaseOrders.Appearance.GroupFooter.BorderColor = Color.FromArgb(138, 193, 55);
            this.gvwPurchaseOrders.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.GroupPanel.BackColor = Color.FromArgb(209, 231, 177);
            this.gvwPurchaseOrders.Appearance.GroupPanel.BackColor2 = Color.White;
            this.gvwPurchaseOrders.Appearance.GroupPanel.ForeColor = Color.Black;
            this.gvwPurchaseOrders.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.GroupRow.BackColor = Color.FromArgb(138, 193, 55);
            this.gvwPurchaseOrders.Appearance.GroupRow.BorderColor = Color.FromArgb(138, 193, 55);
            this.gvwPurchaseOrders.Appearance.GroupRow.ForeColor = Color.White;
            this.gvwPurchaseOrders.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.BackColor = Color.FromArgb(98, 166, 57);
            this.gvwPurchaseOrders.Appearance.HeaderPanel.BorderColor = Color.FromArgb(98, 166, 57);
            this.gvwPurchaseOrders.Appearance.HeaderPanel.ForeColor = Color.Black;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.Wrap;
            this.gvwPurchaseOrders.Appearance.HideSelectionRow.BackColor = Color.FromArgb(93, 158, 64);
            this.gvwPurchaseOrders.Appearance.HideSelectionRow.ForeColor = Color.FromArgb(209, 231, 177);
            this.gvwPurchaseOrders.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.HorzLine.BackColor = Color.FromArgb(98, 166, 37);
            this.gvwPurchaseOrders.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.OddRow.BackColor = Color.FromArgb(238, 247, 230);
            this.gvwPurchaseOrders.Appearance.OddRow.ForeColor = Color.Black;
            this.gvwPurchaseOrders.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.Preview.BackColor = Color.FromArgb(250, 253, 246);
            this.gvwPurchaseOrders.Appearance.Preview.Font = new Font("Verdana", 7.5F);
            this.gvwPurchaseOrders.Appearance.Preview.ForeColor = Color.FromArgb(82, 114, 50);
            this.gvwPurchaseOrders.Appearance.Preview.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.Preview.Options.UseFont = true;
            this.gvwPurchaseOrders.Appearance.Preview.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.Row.BackColor = Color.FromArgb(238, 247, 230);
            this.gvwPurchaseOrders.Appearance.Row.ForeColor = Color.Black;
            this.gvwPurchaseOrders.Appearance.Row.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.Row.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.RowSeparator.BackColor = Color.FromArgb(209, 231, 177);
            this.gvwPurchaseOrders.Appearance.RowSeparator.BackColor2 = Color.White;
            this.gvwPurchaseOrders.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.SelectedRow.BackColor = Color.FromArgb(71, 139, 41);
            this.gvwPurchaseOrders.Appearance.SelectedRow.BorderColor = Color.FromArgb(71, 139, 41);
            this.gvwPurchaseOrders.Appearance.SelectedRow.ForeColor = Color.White;
            this.gvwPurchaseOrders.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.SelectedRow.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.TopNewRow.BackColor = Color.White;
            this.gvwPurchaseOrders.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.VertLine.BackColor = Color.FromArgb(98, 166, 37);
            this.gvwPurchaseOrders.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwPurchaseOrders.ColumnPanelRowHeight = 35;
            this.gvwPurchaseOrders.Columns.AddRange(new GridColumn[] { this.colID3, this.colPONumber, this.colOrderDate, this.colOrderTotal, this.colOrderGST, this.colDeliveryDate, this.colSupplierID, this.colPaymentTerms, this.colFreightCost, this.colFreightBy, this.colPOCompleted, this.colPrinted, this.colEquipmentID1, this.colCustomerID2, this.colApproved, this.colApprovedBy });
            this.gvwPurchaseOrders.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            this.gvwPurchaseOrders.GridControl = this.xdgPurchaseOrders;
            this.gvwPurchaseOrders.GroupFormat = "[#image]{1} {2}";
            this.gvwPurchaseOrders.Name = "gvwPurchaseOrders";
            this.gvwPurchaseOrders.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwPurchaseOrders.OptionsBehavior.Editable = false;
            this.gvwPurchaseOrders.OptionsView.ColumnAutoWidth = false;
            this.gvwPurchaseOrders.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwPurchaseOrders.OptionsView.EnableAppearanceOddRow = true;
            this.gvwPurchaseOrders.OptionsView.ShowFooter = true;
            this.gvwPurchaseOrders.SortInfo.AddRange(
                new GridColumnSortInfo[] {
                    new GridColumnSortInfo(this.colOrderDate, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwPurchaseOrders.DoubleClick += new EventHandler(this.gvwPurchaseOrders_DoubleClick);
            // 
            // colID3
            // 
            this.colID3.FieldName = "ID";
            this.colID3.Name = "colID3";
            // 
            // colPONumber
            // 
            this.colPONumber.FieldName = "PONumber";
            this.colPONumber.Name = "colPONumber";
            this.colPONumber.Visible = true;
            this.colPONumber.VisibleIndex = 0;
            // 
            // colOrderDate
            // 
            this.colOrderDate.DisplayFormat.FormatString = "d";
            this.colOrderDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colOrderDate.FieldName = "OrderDate";
            this.colOrderDate.Name = "colOrderDate";
            this.colOrderDate.Visible = true;
            this.colOrderDate.VisibleIndex = 1;
            // 
            // colOrderTotal
            // 
            this.colOrderTotal.DisplayFormat.FormatString = "c";
            this.colOrderTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colOrderTotal.FieldName = "OrderTotal";
            this.colOrderTotal.Name = "colOrderTotal";
            this.colOrderTotal.Visible = true;
            this.colOrderTotal.VisibleIndex = 3;
            // 
            // colOrderGST
            // 
            this.colOrderGST.DisplayFormat.FormatString = "c";
            this.colOrderGST.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colOrderGST.FieldName = "OrderGST";
            this.colOrderGST.Name = "colOrderGST";
            this.colOrderGST.Visible = true;
            this.colOrderGST.VisibleIndex = 4;
            // 
            // colDeliveryDate
            // 
            this.colDeliveryDate.DisplayFormat.FormatString = "d";
            this.colDeliveryDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colDeliveryDate.FieldName = "DeliveryDate";
            this.colDeliveryDate.Name = "colDeliveryDate";
            this.colDeliveryDate.Visible = true;
            this.colDeliveryDate.VisibleIndex = 5;
            // 
            // colSupplierID
            // 
            this.colSupplierID.Caption = "Supplier";
            this.colSupplierID.ColumnEdit = this.lupSupplier;
            this.colSupplierID.FieldName = "SupplierID";
            this.colSupplierID.Name = "colSupplierID";
            this.colSupplierID.Visible = true;
            this.colSupplierID.VisibleIndex = 2;
            this.colSupplierID.Width = 238;
            // 
            // lupSupplier
            // 
            this.lupSupplier.AutoHeight = false;
            this.lupSupplier.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo)});
            this.lupSupplier.DataSource = this.bsSuppliers;
            this.lupSupplier.DisplayMember = "SupplierName";
            this.lupSupplier.Name = "lupSupplier";
            this.lupSupplier.NullText = "";
            this.lupSupplier.ValueMember = "ID";
            // 
            // bsSuppliers
            // 
            this.bsSuppliers.DataSource = typeof(Supplier);
            // 
            // colPaymentTerms
            // 
            this.colPaymentTerms.FieldName = "PaymentTerms";
            this.colPaymentTerms.Name = "colPaymentTerms";
            this.colPaymentTerms.Visible = true;
            this.colPaymentTerms.VisibleIndex = 6;
            this.colPaymentTerms.Width = 238;
            // 
            // colFreightCost
            // 
            this.colFreightCost.DisplayFormat.FormatString = "c";
            this.colFreightCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colFreightCost.FieldName = "FreightCost";
            this.colFreightCost.Name = "colFreightCost";
            this.colFreightCost.Visible = true;
            this.colFreightCost.VisibleIndex = 7;
            // 
            // colFreightBy
            // 
            this.colFreightBy.Caption = "Freight By";
            this.colFreightBy.ColumnEdit = this.lupFreight;
            this.colFreightBy.FieldName = "FreightBy";
            this.colFreightBy.Name = "colFreightBy";
            this.colFreightBy.Visible = true;
            this.colFreightBy.VisibleIndex = 8;
            this.colFreightBy.Width = 147;
            // 
            // lupFreight
            // 
            this.lupFreight.AutoHeight = false;
            this.lupFreight.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo)});
            this.lupFreight.DisplayMember = "CourierName";
            this.lupFreight.Name = "lupFreight";
            this.lupFreight.NullText = "";
            this.lupFreight.ValueMember = "ID";
            // 
            // colPOCompleted
            // 
            this.colPOCompleted.Caption = "Complete";
            this.colPOCompleted.FieldName = "POCompleted";
            this.colPOCompleted.Name = "colPOCompleted";
            this.colPOCompleted.Visible = true;
            this.colPOCompleted.VisibleIndex = 9;
            this.colPOCompleted.Width = 52;
            // 
            // colPrinted
            // 
            this.colPrinted.FieldName = "Printed";
            this.colPrinted.Name = "colPrinted";
            // 
            // colEquipmentID1
            // 
            this.colEquipmentID1.FieldName = "EquipmentID";
            this.colEquipmentID1.Name = "colEquipmentID1";
            // 
            // colCustomerID2
            // 
            this.colCustomerID2.FieldName = "CustomerID";
            this.colCustomerID2.Name = "colCustomerID2";
            // 
            // colApproved
            // 
            this.colApproved.FieldName = "Approved";
            this.colApproved.Name = "colApproved";
            // 
            // colApprovedBy
            // 
            this.colApprovedBy.ColumnEdit = this.lupSupplier;
            this.colApprovedBy.FieldName = "ApprovedBy";
            this.colApprovedBy.Name = "colApprovedBy";
            // 
            // repositoryItemLookUpEdit4
            // 
            this.repositoryItemLookUpEdit4.AutoHeight = false;
            this.repositoryItemLookUpEdit4.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit4.DisplayMember = "VehicleID";
            this.repositoryItemLookUpEdit4.DropDownRows = 20;
            this.repositoryItemLookUpEdit4.Name = "repositoryItemLookUpEdit4";
            this.repositoryItemLookUpEdit4.NullText = "";
            this.repositoryItemLookUpEdit4.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit3
            // 
            this.repositoryItemLookUpEdit3.AutoHeight = false;
            this.repositoryItemLookUpEdit3.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit3.DisplayMember = "Name";
            this.repositoryItemLookUpEdit3.DropDownRows = 20;
            this.repositoryItemLookUpEdit3.Name = "repositoryItemLookUpEdit3";
            this.repositoryItemLookUpEdit3.NullText = "";
            this.repositoryItemLookUpEdit3.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit1
            // 
            this.repositoryItemLookUpEdit1.AutoHeight = false;
            this.repositoryItemLookUpEdit1.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit1.DisplayMember = "Description";
            this.repositoryItemLookUpEdit1.Name = "repositoryItemLookUpEdit1";
            this.repositoryItemLookUpEdit1.NullText = "";
            this.repositoryItemLookUpEdit1.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit2
            // 
            this.repositoryItemLookUpEdit2.AutoHeight = false;
            this.repositoryItemLookUpEdit2.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit2.DisplayMember = "SerialNumber";
            this.repositoryItemLookUpEdit2.Name = "repositoryItemLookUpEdit2";
            this.repositoryItemLookUpEdit2.NullText = "";
            this.repositoryItemLookUpEdit2.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit5
            // 
            this.repositoryItemLookUpEdit5.AutoHeight = false;
            this.repositoryItemLookUpEdit5.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit5.Name = "repositoryItemLookUpEdit5";

            this.xTabJobInvoices.AutoScroll = true;
            this.xTabJobInvoices.Controls.Add(this.xdgJobInvoices);
            this.xTabJobInvoices.Name = "xTabJobInvoices";
            this.xTabJobInvoices.PageVisible = false;
            this.xTabJobInvoices.Size = new Size(1154, 303);
            this.xTabJobInvoices.Text = "Invoices";
            // 
            // xdgJobInvoices
            // 
            this.xdgJobInvoices.DataSource = this.bsInvoices;
            this.xdgJobInvoices.Dock = DockStyle.Fill;
            this.xdgJobInvoices.Location = new Point(0, 0);
            this.xdgJobInvoices.LookAndFeel.Style = LookAndFeelStyle.UltraFlat;
            this.xdgJobInvoices.LookAndFeel.UseDefaultLookAndFeel = false;
            this.xdgJobInvoices.MainView = this.gvwJobInvoices;
            this.xdgJobInvoices.Name = "xdgJobInvoices";
            this.xdgJobInvoices.RepositoryItems.AddRange(new RepositoryItem[] { this.lupInvPO});
            this.xdgJobInvoices.Size = new Size(1154, 303);
            this.xdgJobInvoices.TabIndex = 0;
            this.xdgJobInvoices.ViewCollection.AddRange(new BaseView[] { this.gvwJobInvoices });
            // 
            // bsInvoices
            // 
            this.bsInvoices.DataSource = typeof(InvoiceHeader);
            // 
            // gvwJobInvoices
            // 
            this.gvwJobInvoices.Appearance.ColumnFilterButton.BackColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.ColumnFilterButton.BorderColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.ColumnFilterButton.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwJobInvoices.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.ColumnFilterButtonActive.BackColor = Color.FromArgb(81, 109, 158);
            this.gvwJobInvoices.Appearance.ColumnFilterButtonActive.BorderColor = Color.FromArgb(81, 109, 158);
            this.gvwJobInvoices.Appearance.ColumnFilterButtonActive.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwJobInvoices.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.Empty.BackColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.Empty.BackColor2 = Color.White;
            this.gvwJobInvoices.Appearance.Empty.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.EvenRow.BackColor = Color.FromArgb(229, 234, 237);
            this.gvwJobInvoices.Appearance.EvenRow.ForeColor = Color.Black;
            this.gvwJobInvoices.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.FilterCloseButton.BackColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.FilterCloseButton.BorderColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.FilterCloseButton.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwJobInvoices.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.FilterPanel.BackColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.FilterPanel.BackColor2 = Color.White;
            this.gvwJobInvoices.Appearance.FilterPanel.ForeColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.FixedLine.BackColor = Color.FromArgb(167, 178, 185);
            this.gvwJobInvoices.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.FocusedCell.BackColor = Color.White;
            this.gvwJobInvoices.Appearance.FocusedCell.ForeColor = Color.Black;
            this.gvwJobInvoices.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.FocusedRow.BackColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.FocusedRow.ForeColor = Color.White;
            this.gvwJobInvoices.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.FooterPanel.BackColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.FooterPanel.BorderColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.FooterPanel.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwJobInvoices.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.GroupButton.BackColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.GroupButton.BorderColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.GroupButton.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwJobInvoices.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.GroupFooter.BackColor = Color.FromArgb(81, 109, 158);
            this.gvwJobInvoices.Appearance.GroupFooter.BorderColor = Color.FromArgb(81, 109, 158);
            this.gvwJobInvoices.Appearance.GroupFooter.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwJobInvoices.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.GroupPanel.BackColor = Color.White;
            this.gvwJobInvoices.Appearance.GroupPanel.BackColor2 = Color.Tomato;
            this.gvwJobInvoices.Appearance.GroupPanel.ForeColor = Color.Black;
            this.gvwJobInvoices.Appearance.GroupPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwJobInvoices.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.GroupRow.BackColor = Color.FromArgb(81, 109, 158);
            this.gvwJobInvoices.Appearance.GroupRow.BorderColor = Color.FromArgb(81, 109, 158);
            this.gvwJobInvoices.Appearance.GroupRow.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwJobInvoices.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.HeaderPanel.BackColor = Color.FromArgb(255, 224, 192);
            this.gvwJobInvoices.Appearance.HeaderPanel.BorderColor = Color.FromArgb(81, 109, 158);
            this.gvwJobInvoices.Appearance.HeaderPanel.ForeColor = Color.Black;
            this.gvwJobInvoices.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwJobInvoices.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwJobInvoices.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            this.gvwJobInvoices.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.Wrap;
            this.gvwJobInvoices.Appearance.HideSelectionRow.BackColor = Color.FromArgb(128, 153, 195);
            this.gvwJobInvoices.Appearance.HideSelectionRow.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.HorzLine.BackColor = Color.FromArgb(167, 178, 185);
            this.gvwJobInvoices.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.OddRow.BackColor = Color.FromArgb(249, 251, 252);
            this.gvwJobInvoices.Appearance.OddRow.ForeColor = Color.Black;
            this.gvwJobInvoices.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.Preview.BackColor = Color.FromArgb(251, 250, 248);
            this.gvwJobInvoices.Appearance.Preview.Font = new Font("Verdana", 7.5F);
            this.gvwJobInvoices.Appearance.Preview.ForeColor = Color.FromArgb(57, 87, 138);
            this.gvwJobInvoices.Appearance.Preview.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.Preview.Options.UseFont = true;
            this.gvwJobInvoices.Appearance.Preview.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.Row.BackColor = Color.FromArgb(249, 251, 252);
            this.gvwJobInvoices.Appearance.Row.ForeColor = Color.Black;
            this.gvwJobInvoices.Appearance.Row.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.Row.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.RowSeparator.BackColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.RowSeparator.BackColor2 = Color.White;
            this.gvwJobInvoices.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.SelectedRow.BackColor = Color.FromArgb(107, 133, 179);
            this.gvwJobInvoices.Appearance.SelectedRow.ForeColor = Color.FromArgb(239, 235, 220);
            this.gvwJobInvoices.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwJobInvoices.Appearance.TopNewRow.BackColor = Color.White;
            this.gvwJobInvoices.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwJobInvoices.Appearance.VertLine.BackColor = Color.FromArgb(167, 178, 185);
            this.gvwJobInvoices.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwJobInvoices.ColumnPanelRowHeight = 35;
            this.gvwJobInvoices.Columns.AddRange(new GridColumn[] { this.colInvoiceNum, this.colCreditNote, this.colInvDate, this.colOrderNum1, this.colInvTotal, this.colInvStatus, this.colPaid, this.colBalanceOwing, this.colRaisedBy });
            this.gvwJobInvoices.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            styleFormatCondition1.Appearance.BackColor = Color.FromArgb(255, 192, 192);
            styleFormatCondition1.Appearance.BackColor2 = Color.Red;
            styleFormatCondition1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            styleFormatCondition1.Appearance.Options.UseBackColor = true;
            styleFormatCondition1.ApplyToRow = true;
            styleFormatCondition1.Column = this.colPaid;
            styleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal;
            styleFormatCondition1.Expression = "False";
            this.gvwJobInvoices.FormatConditions.AddRange(new StyleFormatCondition[] { styleFormatCondition1 });
            this.gvwJobInvoices.GridControl = this.xdgJobInvoices;
            this.gvwJobInvoices.Name = "gvwJobInvoices";
            this.gvwJobInvoices.OptionsBehavior.Editable = false;
            this.gvwJobInvoices.OptionsView.ColumnAutoWidth = false;
            this.gvwJobInvoices.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwJobInvoices.OptionsView.EnableAppearanceOddRow = true;
            this.gvwJobInvoices.OptionsView.ShowFooter = true;
            this.gvwJobInvoices.SortInfo.AddRange(
                new GridColumnSortInfo[] {
                    new GridColumnSortInfo(this.colInvDate, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwJobInvoices.DoubleClick += new EventHandler(this.gvwJobInvoices_DoubleClick);
            // 
            // colInvoiceNum
            // 
            this.colInvoiceNum.Caption = "Invoice #";
            this.colInvoiceNum.FieldName = "InvoiceNum";
            this.colInvoiceNum.Name = "colInvoiceNum";
            this.colInvoiceNum.Visible = true;
            this.colInvoiceNum.VisibleIndex = 1;
            // 
            // colCreditNote
            // 
            this.colCreditNote.Caption = "Credit Note";
            this.colCreditNote.FieldName = "CreditNote";
            this.colCreditNote.Name = "colCreditNote";
            this.colCreditNote.Visible = true;
            this.colCreditNote.VisibleIndex = 3;
            // 
            // colInvDate
            // 
            this.colInvDate.Caption = "Invoice Date";
            this.colInvDate.FieldName = "InvDate";
            this.colInvDate.Name = "colInvDate";
            this.colInvDate.Visible = true;
            this.colInvDate.VisibleIndex = 0;
            this.colInvDate.Width = 86;
            // 
            // colOrderNum1
            // 
            this.colOrderNum1.Caption = "Order #";
            this.colOrderNum1.ColumnEdit = this.lupInvPO;
            this.colOrderNum1.FieldName = "OrderNum";
            this.colOrderNum1.Name = "colOrderNum1";
            this.colOrderNum1.Visible = true;
            this.colOrderNum1.VisibleIndex = 7;
            // 
            // lupInvPO
            // 
            this.lupInvPO.AutoHeight = false;
            this.lupInvPO.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo)});
            this.lupInvPO.DataSource = this.bsPurchaseOrders;
            this.lupInvPO.DisplayMember = "PONumber";
            this.lupInvPO.Name = "lupInvPO";
            this.lupInvPO.NullText = "";
            this.lupInvPO.ValueMember = "ID";
            // 
            // colInvTotal
            // 
            this.colInvTotal.Caption = "Total";
            this.colInvTotal.DisplayFormat.FormatString = "{0:c}";
            this.colInvTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colInvTotal.FieldName = "InvTotal";
            this.colInvTotal.Name = "colInvTotal";
            this.colInvTotal.Summary.AddRange(new GridSummaryItem[] {
                new GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "InvTotal", "SUM     ={0:#.##}")});
            this.colInvTotal.Visible = true;
            this.colInvTotal.VisibleIndex = 4;
            this.colInvTotal.Width = 85;
            // 
            // colInvStatus
            // 
            this.colInvStatus.Caption = "Status";
            this.colInvStatus.FieldName = "InvStatus";
            this.colInvStatus.Name = "colInvStatus";
            this.colInvStatus.Visible = true;
            this.colInvStatus.VisibleIndex = 2;
            this.colInvStatus.Width = 58;
            // 
            // colBalanceOwing
            // 
            this.colBalanceOwing.Caption = "Balance";
            this.colBalanceOwing.DisplayFormat.FormatString = "{0:c}";
            this.colBalanceOwing.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colBalanceOwing.FieldName = "BalanceOwing";
            this.colBalanceOwing.Name = "colBalanceOwing";
            this.colBalanceOwing.Summary.AddRange(new GridSummaryItem[] {
                new GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "BalanceOwing", "SUM ={0:#.##}")});
            this.colBalanceOwing.Visible = true;
            this.colBalanceOwing.VisibleIndex = 6;
            this.colBalanceOwing.Width = 83;
            // 
            // colRaisedBy
            // 
            this.colRaisedBy.Caption = "Raised By";
            this.colRaisedBy.FieldName = "RaisedBy";
            this.colRaisedBy.Name = "colRaisedBy";
            this.colRaisedBy.Visible = true;
            this.colRaisedBy.VisibleIndex = 8;
            this.colRaisedBy.Width = 107;

            this.xTabJobsDocs.Controls.Add(this.btnDeleteDoc);
            this.xTabJobsDocs.Controls.Add(this.btnAddDocFile);
            this.xTabJobsDocs.Controls.Add(this.xdgJobDocs);
            this.xTabJobsDocs.Name = "xTabJobsDocs";
            this.xTabJobsDocs.Size = new Size(1154, 303);
            this.xTabJobsDocs.Text = "Docs";
            // 
            // btnDeleteDoc
            // 
            this.btnDeleteDoc.Appearance.BackColor = Color.White;
            this.btnDeleteDoc.Appearance.BackColor2 = SystemColors.GradientActiveCaption;
            this.btnDeleteDoc.Appearance.Options.UseBackColor = true;
            this.btnDeleteDoc.Location = new Point(730, 6);
            this.btnDeleteDoc.LookAndFeel.Style = LookAndFeelStyle.Office2003;
            this.btnDeleteDoc.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnDeleteDoc.Name = "btnDeleteDoc";
            this.btnDeleteDoc.Size = new Size(75, 25);
            this.btnDeleteDoc.TabIndex = 2;
            this.btnDeleteDoc.Text = "Delete Doc";
            this.btnDeleteDoc.Click += new EventHandler(this.btnDeleteDoc_Click);
            // 
            // btnAddDocFile
            // 
            this.btnAddDocFile.Appearance.BackColor = Color.White;
            this.btnAddDocFile.Appearance.BackColor2 = SystemColors.GradientActiveCaption;
            this.btnAddDocFile.Appearance.Options.UseBackColor = true;
            this.btnAddDocFile.Location = new Point(811, 6);
            this.btnAddDocFile.LookAndFeel.Style = LookAndFeelStyle.Office2003;
            this.btnAddDocFile.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnAddDocFile.Name = "btnAddDocFile";
            this.btnAddDocFile.Size = new Size(75, 25);
            this.btnAddDocFile.TabIndex = 1;
            this.btnAddDocFile.Text = "Add Doc";
            this.btnAddDocFile.Click += new EventHandler(this.btnAddDocFile_Click);
            // 
            // xdgJobDocs
            // 
            this.xdgJobDocs.DataSource = this.bsDocs;
            this.xdgJobDocs.Dock = DockStyle.Fill;
            this.xdgJobDocs.Location = new Point(0, 0);
            this.xdgJobDocs.LookAndFeel.Style = LookAndFeelStyle.Flat;
            this.xdgJobDocs.LookAndFeel.UseDefaultLookAndFeel = false;
            this.xdgJobDocs.MainView = this.gvwJobDocs;
            this.xdgJobDocs.Name = "xdgJobDocs";
            this.xdgJobDocs.RepositoryItems.AddRange(new RepositoryItem[] { this.lupEquipTypes, this.lupDocType, this.lupDocCategory, this.lupDocGroup, this.lupDocEmps, this.lupDocPO});
            this.xdgJobDocs.Size = new Size(1154, 303);
            this.xdgJobDocs.TabIndex = 0;
            this.xdgJobDocs.ViewCollection.AddRange(new BaseView[] { this.gvwJobDocs });

            this.gvwJobDocs.Appearance.ColumnFilterButton.BackColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.ColumnFilterButton.BorderColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.ColumnFilterButton.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.ColumnFilterButtonActive.BackColor = Color.FromArgb(221, 231, 234);
            this.gvwJobDocs.Appearance.ColumnFilterButtonActive.BorderColor = Color.FromArgb(221, 231, 234);
            this.gvwJobDocs.Appearance.ColumnFilterButtonActive.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.Empty.BackColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.Empty.BackColor2 = Color.White;
            this.gvwJobDocs.Appearance.Empty.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.EvenRow.BackColor = Color.NavajoWhite;
            this.gvwJobDocs.Appearance.EvenRow.BorderColor = Color.FromArgb(221, 231, 234);
            this.gvwJobDocs.Appearance.EvenRow.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.EvenRow.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.FilterCloseButton.BackColor = Color.FromArgb(216, 209, 179);
            this.gvwJobDocs.Appearance.FilterCloseButton.BorderColor = Color.FromArgb(216, 209, 179);
            this.gvwJobDocs.Appearance.FilterCloseButton.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.FilterPanel.BackColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.FilterPanel.BackColor2 = Color.White;
            this.gvwJobDocs.Appearance.FilterPanel.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.FixedLine.BackColor = Color.FromArgb(122, 114, 113);
            this.gvwJobDocs.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.FocusedCell.BackColor = Color.Yellow;
            this.gvwJobDocs.Appearance.FocusedCell.Font = new Font("Tahoma", 8.25F, FontStyle.Bold);
            this.gvwJobDocs.Appearance.FocusedCell.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.FocusedCell.Options.UseFont = true;
            this.gvwJobDocs.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.FocusedRow.BackColor = Color.Red;
            this.gvwJobDocs.Appearance.FocusedRow.BackColor2 = Color.Yellow;
            this.gvwJobDocs.Appearance.FocusedRow.BorderColor = Color.FromArgb(226, 219, 188);
            this.gvwJobDocs.Appearance.FocusedRow.Font = new Font("Tahoma", 8.25F, FontStyle.Bold);
            this.gvwJobDocs.Appearance.FocusedRow.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.FocusedRow.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.FocusedRow.Options.UseFont = true;
            this.gvwJobDocs.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.FooterPanel.BackColor = Color.FromArgb(216, 209, 170);
            this.gvwJobDocs.Appearance.FooterPanel.BorderColor = Color.FromArgb(216, 209, 170);
            this.gvwJobDocs.Appearance.FooterPanel.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.GroupButton.BackColor = Color.FromArgb(216, 209, 179);
            this.gvwJobDocs.Appearance.GroupButton.BorderColor = Color.FromArgb(216, 209, 179);
            this.gvwJobDocs.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.GroupFooter.BackColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.GroupFooter.BorderColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.GroupFooter.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.GroupPanel.BackColor = Color.White;
            this.gvwJobDocs.Appearance.GroupPanel.BackColor2 = Color.Peru;
            this.gvwJobDocs.Appearance.GroupPanel.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.GroupPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwJobDocs.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.GroupRow.BackColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.GroupRow.BorderColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.GroupRow.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.HeaderPanel.BackColor = Color.FromArgb(216, 209, 170);
            this.gvwJobDocs.Appearance.HeaderPanel.BorderColor = Color.FromArgb(216, 209, 170);
            this.gvwJobDocs.Appearance.HeaderPanel.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwJobDocs.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            this.gvwJobDocs.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.Wrap;
            this.gvwJobDocs.Appearance.HideSelectionRow.BackColor = Color.FromArgb(237, 230, 203);
            this.gvwJobDocs.Appearance.HideSelectionRow.BorderColor = Color.FromArgb(237, 230, 203);
            this.gvwJobDocs.Appearance.HideSelectionRow.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.HideSelectionRow.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.HorzLine.BackColor = Color.FromArgb(216, 209, 170);
            this.gvwJobDocs.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.OddRow.BackColor = Color.FromArgb(242, 244, 236);
            this.gvwJobDocs.Appearance.OddRow.BorderColor = Color.FromArgb(242, 244, 236);
            this.gvwJobDocs.Appearance.OddRow.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.OddRow.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.Preview.BackColor = Color.FromArgb(251, 252, 247);
            this.gvwJobDocs.Appearance.Preview.Font = new Font("Verdana", 7.5F);
            this.gvwJobDocs.Appearance.Preview.ForeColor = Color.FromArgb(148, 148, 148);
            this.gvwJobDocs.Appearance.Preview.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.Preview.Options.UseFont = true;
            this.gvwJobDocs.Appearance.Preview.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.Row.BackColor = Color.FromArgb(242, 244, 236);
            this.gvwJobDocs.Appearance.Row.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.Row.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.Row.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.RowSeparator.BackColor = Color.FromArgb(236, 232, 201);
            this.gvwJobDocs.Appearance.RowSeparator.BackColor2 = Color.White;
            this.gvwJobDocs.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.SelectedRow.BackColor = Color.FromArgb(221, 215, 188);
            this.gvwJobDocs.Appearance.SelectedRow.BorderColor = Color.FromArgb(237, 230, 203);
            this.gvwJobDocs.Appearance.SelectedRow.ForeColor = Color.Black;
            this.gvwJobDocs.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.SelectedRow.Options.UseBorderColor = true;
            this.gvwJobDocs.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwJobDocs.Appearance.TopNewRow.BackColor = Color.White;
            this.gvwJobDocs.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwJobDocs.Appearance.VertLine.BackColor = Color.FromArgb(216, 209, 170);
            this.gvwJobDocs.Appearance.VertLine.Options.UseBackColor = true;
        }
    }
}
