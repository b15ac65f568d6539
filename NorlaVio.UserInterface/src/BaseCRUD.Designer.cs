namespace NorlaVio.UserInterface
{
	partial class BaseCRUD
	{
		private System.ComponentModel.IContainer components;

		#region Windows Form Designer generated code

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			DevExpress.Utils.SuperToolTip superToolTipAdd = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleAdd = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemAdd = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTipCopy = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleCopy = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemCopy = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorCopy = new DevExpress.Utils.ToolTipSeparatorItem();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleCopyNote = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.SuperToolTip superToolTipEdit = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleEdit = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemEdit = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTipDelete = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleDelete = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemDelete = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTipSave = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleSave = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemSave = new DevExpress.Utils.ToolTipItem();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BaseCRUD));
			DevExpress.Utils.SuperToolTip superToolTipSaveAdd = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleSaveAdd = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemSaveAdd = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTipPrint = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitlePrint = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemPrint = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTipAddDoc = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleAddDoc = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemAddDoc = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTipClose = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleClose = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItemClose = new DevExpress.Utils.ToolTipItem();
			this.barManager = new DevExpress.XtraBars.BarManager(this.components);
			this.barTools = new DevExpress.XtraBars.Bar();
			this.btnAdd = new DevExpress.XtraBars.BarButtonItem();
			this.btnCopy = new DevExpress.XtraBars.BarButtonItem();
			this.btnEdit = new DevExpress.XtraBars.BarButtonItem();
			this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
			this.btnSave = new DevExpress.XtraBars.BarButtonItem();
			this.btnSaveAdd = new DevExpress.XtraBars.BarButtonItem();
			this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
			this.mnuReports = new DevExpress.XtraBars.BarSubItem();
			this.btnAddDoc = new DevExpress.XtraBars.BarButtonItem();
			this.btnClose = new DevExpress.XtraBars.BarButtonItem();
			this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
			this.bsCRUD = new System.Windows.Forms.BindingSource(this.components);
			((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsCRUD)).BeginInit();
			this.SuspendLayout();
			// 
			// barManager
			// 
			this.barManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.barTools});
			this.barManager.DockControls.Add(this.barDockControlTop);
			this.barManager.DockControls.Add(this.barDockControlBottom);
			this.barManager.DockControls.Add(this.barDockControlLeft);
			this.barManager.DockControls.Add(this.barDockControlRight);
			this.barManager.Form = this;
			this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnAdd,
            this.btnEdit,
            this.btnDelete,
            this.btnSave,
            this.btnCopy,
            this.btnPrint,
            this.mnuReports,
            this.btnClose,
            this.btnSaveAdd,
            this.btnAddDoc});
			this.barManager.MaxItemId = 12;
			this.barManager.ShowFullMenus = true;
			// 
			// barTools
			// 
			this.barTools.BarName = "Tools";
			this.barTools.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top;
			this.barTools.DockCol = 0;
			this.barTools.DockRow = 0;
			this.barTools.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
			this.barTools.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAdd),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCopy),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEdit),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSave),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSaveAdd),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuReports),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddDoc),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
			this.barTools.OptionsBar.AllowQuickCustomization = false;
			this.barTools.OptionsBar.DrawDragBorder = false;
			this.barTools.OptionsBar.UseWholeRow = true;
			this.barTools.Text = "Tools";
			// 
			// btnAdd
			// 
			this.btnAdd.Caption = "New";
			this.btnAdd.Glyph = global::NorlaVio.UserInterface.Properties.Resources.addfile_16x16;
			this.btnAdd.Id = 0;
			this.btnAdd.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.addfile_32x32;
			this.btnAdd.Name = "btnAdd";
			toolTipTitleAdd.Text = "Add";
			toolTipItemAdd.LeftIndent = 6;
			toolTipItemAdd.Text = "Add a new record.";
			superToolTipAdd.Items.Add(toolTipTitleAdd);
			superToolTipAdd.Items.Add(toolTipItemAdd);
			this.btnAdd.SuperTip = superToolTipAdd;
			this.btnAdd.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
			// 
			// btnCopy
			// 
			this.btnCopy.Caption = "Copy";
			this.btnCopy.Glyph = global::NorlaVio.UserInterface.Properties.Resources.replace_16x16;
			this.btnCopy.Id = 5;
			this.btnCopy.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.copy_32x32;
			this.btnCopy.Name = "btnCopy";
			toolTipTitleCopy.Text = "Copy";
			toolTipItemCopy.LeftIndent = 6;
			toolTipItemCopy.Text = "Make an exact copy of the current record.";
			toolTipTitleCopyNote.LeftIndent = 6;
			toolTipTitleCopyNote.Text = "You can make changes prior to saving the new record";
			superToolTipCopy.Items.Add(toolTipTitleCopy);
			superToolTipCopy.Items.Add(toolTipItemCopy);
			superToolTipCopy.Items.Add(toolTipSeparatorCopy);
			superToolTipCopy.Items.Add(toolTipTitleCopyNote);
			this.btnCopy.SuperTip = superToolTipCopy;
			this.btnCopy.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
			this.btnCopy.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCopy_ItemClick);
			// 
			// btnEdit
			// 
			this.btnEdit.Caption = "Edit";
			this.btnEdit.Glyph = global::NorlaVio.UserInterface.Properties.Resources.edit_16x16;
			this.btnEdit.Id = 1;
			this.btnEdit.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.edit_32x32;
			this.btnEdit.Name = "btnEdit";
			toolTipTitleEdit.Text = "Edit";
			toolTipItemEdit.LeftIndent = 6;
			toolTipItemEdit.Text = "Modify the contents of the current record.";
			superToolTipEdit.Items.Add(toolTipTitleEdit);
			superToolTipEdit.Items.Add(toolTipItemEdit);
			this.btnEdit.SuperTip = superToolTipEdit;
			this.btnEdit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEdit_ItemClick);
			// 
			// btnDelete
			// 
			this.btnDelete.Caption = "Delete";
			this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.delete_16x16;
			this.btnDelete.Id = 2;
			this.btnDelete.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.delete_32x32;
			this.btnDelete.Name = "btnDelete";
			toolTipTitleDelete.Text = "Delete";
			toolTipItemDelete.LeftIndent = 6;
			toolTipItemDelete.Text = "Delete the current record.";
			superToolTipDelete.Items.Add(toolTipTitleDelete);
			superToolTipDelete.Items.Add(toolTipItemDelete);
			this.btnDelete.SuperTip = superToolTipDelete;
			this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
			// 
			// btnSave
			// 
			this.btnSave.Caption = "Save";
			this.btnSave.Glyph = global::NorlaVio.UserInterface.Properties.Resources.save_16x16;
			this.btnSave.Id = 3;
			this.btnSave.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.save_32x32;
			this.btnSave.Name = "btnSave";
			toolTipTitleSave.Text = "Save";
			toolTipItemSave.LeftIndent = 6;
			toolTipItemSave.Text = "Save any changes to the current record.";
			superToolTipSave.Items.Add(toolTipTitleSave);
			superToolTipSave.Items.Add(toolTipItemSave);
			this.btnSave.SuperTip = superToolTipSave;
			this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
			this.btnSave.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSave_ItemClick);
			// 
			// btnSaveAdd
			// 
			this.btnSaveAdd.Caption = "Save and New";
			this.btnSaveAdd.Glyph = ((System.Drawing.Image)(resources.GetObject("btnSaveAdd.Glyph")));
			this.btnSaveAdd.Id = 4;
			this.btnSaveAdd.LargeGlyph = ((System.Drawing.Image)(resources.GetObject("btnSaveAdd.LargeGlyph")));
			this.btnSaveAdd.Name = "btnSaveAdd";
			toolTipTitleSaveAdd.Text = "Save and Add";
			toolTipItemSaveAdd.LeftIndent = 6;
			toolTipItemSaveAdd.Text = "Save the current record and add another new one.";
			superToolTipSaveAdd.Items.Add(toolTipTitleSaveAdd);
			superToolTipSaveAdd.Items.Add(toolTipItemSaveAdd);
			this.btnSaveAdd.SuperTip = superToolTipSaveAdd;
			this.btnSaveAdd.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
			this.btnSaveAdd.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSaveAdd_ItemClick);
			// 
			// btnPrint
			// 
			this.btnPrint.Caption = "Print";
			this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.print_16x16;
			this.btnPrint.Id = 6;
			this.btnPrint.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.print_32x32;
			this.btnPrint.Name = "btnPrint";
			toolTipTitlePrint.Text = "Print";
			toolTipItemPrint.LeftIndent = 6;
			toolTipItemPrint.Text = "Print the current profile report.";
			superToolTipPrint.Items.Add(toolTipTitlePrint);
			superToolTipPrint.Items.Add(toolTipItemPrint);
			this.btnPrint.SuperTip = superToolTipPrint;
			this.btnPrint.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
			this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
			// 
			// mnuReports
			// 
			this.mnuReports.Caption = "Reports";
			this.mnuReports.Id = 7;
			this.mnuReports.Name = "mnuReports";
			this.mnuReports.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
			// 
			// btnAddDoc
			// 
			this.btnAddDoc.Caption = "Add Document";
			this.btnAddDoc.Glyph = ((System.Drawing.Image)(resources.GetObject("btnAddDoc.Glyph")));
			this.btnAddDoc.Id = 11;
			this.btnAddDoc.LargeGlyph = ((System.Drawing.Image)(resources.GetObject("btnAddDoc.LargeGlyph")));
			this.btnAddDoc.Name = "btnAddDoc";
			toolTipTitleAddDoc.Text = "Add Document";
			toolTipItemAddDoc.LeftIndent = 6;
			toolTipItemAddDoc.Text = "Add a document to the document management module and link it to this record.";
			superToolTipAddDoc.Items.Add(toolTipTitleAddDoc);
			superToolTipAddDoc.Items.Add(toolTipItemAddDoc);
			this.btnAddDoc.SuperTip = superToolTipAddDoc;
			this.btnAddDoc.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddDoc_ItemClick);
			// 
			// btnClose
			// 
			this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
			this.btnClose.Caption = "Close";
			this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.close_32x32;
			this.btnClose.Id = 10;
			this.btnClose.Name = "btnClose";
			toolTipTitleClose.Text = "Close";
			toolTipItemClose.LeftIndent = 6;
			toolTipItemClose.Text = "Close this form.";
			superToolTipClose.Items.Add(toolTipTitleClose);
			superToolTipClose.Items.Add(toolTipItemClose);
			this.btnClose.SuperTip = superToolTipClose;
			this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
			// 
			// barDockControlTop
			// 
			this.barDockControlTop.CausesValidation = false;
			this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
			this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
			this.barDockControlTop.Size = new System.Drawing.Size(790, 42);
			// 
			// barDockControlBottom
			// 
			this.barDockControlBottom.CausesValidation = false;
			this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.barDockControlBottom.Location = new System.Drawing.Point(0, 568);
			this.barDockControlBottom.Size = new System.Drawing.Size(790, 0);
			// 
			// barDockControlLeft
			// 
			this.barDockControlLeft.CausesValidation = false;
			this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
			this.barDockControlLeft.Location = new System.Drawing.Point(0, 42);
			this.barDockControlLeft.Size = new System.Drawing.Size(0, 526);
			// 
			// barDockControlRight
			// 
			this.barDockControlRight.CausesValidation = false;
			this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
			this.barDockControlRight.Location = new System.Drawing.Point(790, 42);
			this.barDockControlRight.Size = new System.Drawing.Size(0, 526);
			// 
			// BaseCRUD
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(790, 568);
			this.ControlBox = false;
			this.Controls.Add(this.barDockControlLeft);
			this.Controls.Add(this.barDockControlRight);
			this.Controls.Add(this.barDockControlBottom);
			this.Controls.Add(this.barDockControlTop);
			this.Name = "BaseCRUD";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Load += new System.EventHandler(this.BaseCRUD_Load);
			((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsCRUD)).EndInit();
			this.ResumeLayout(false);
		}

		#endregion

		private DevExpress.XtraBars.BarDockControl barDockControlTop;
		private DevExpress.XtraBars.BarDockControl barDockControlBottom;
		private DevExpress.XtraBars.BarDockControl barDockControlLeft;
		private DevExpress.XtraBars.BarDockControl barDockControlRight;
		protected DevExpress.XtraBars.BarManager barManager;
		protected DevExpress.XtraBars.BarSubItem mnuReports;
		protected DevExpress.XtraBars.Bar barTools;
		protected DevExpress.XtraBars.BarButtonItem btnAdd;
		protected DevExpress.XtraBars.BarButtonItem btnEdit;
		protected DevExpress.XtraBars.BarButtonItem btnDelete;
		protected DevExpress.XtraBars.BarButtonItem btnSave;
		protected DevExpress.XtraBars.BarButtonItem btnCopy;
		protected DevExpress.XtraBars.BarButtonItem btnPrint;
		protected DevExpress.XtraBars.BarButtonItem btnClose;
		protected System.Windows.Forms.BindingSource bsCRUD;
		protected DevExpress.XtraBars.BarButtonItem btnSaveAdd;
		private DevExpress.XtraBars.BarButtonItem btnAddDoc;
	}
}
