namespace NorlaVio.UserInterface
{
    partial class CRUDTemplate
    {
        private System.ComponentModel.IContainer components = null;
        private NorlaVio.BusinessEntities.DocManagement _Doc;
        private NorlaVio.BusinessEntities.DocManagement Doc
        {
            get
            {
                if (_Doc == null)
                {
                    _Doc = new NorlaVio.BusinessEntities.DocManagement();
                }
                return _Doc;
            }
            set { _Doc = value; }
        }
        private int DocID;

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.barTools = new DevExpress.XtraBars.Bar();
            this.barBtnSelectPlaceHolders = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.richEditControl = new DevExpress.XtraRichEdit.RichEditControl();
            this.xdgMap = new DevExpress.XtraGrid.GridControl();
            this.gvwMap = new DevExpress.XtraGrid.Views.Grid.GridView();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgMap)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwMap)).BeginInit();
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
            this.barBtnSelectPlaceHolders});
            this.barManager.MaxItemId = 1;
            // 
            // barTools
            // 
            this.barTools.BarName = "Tools";
            this.barTools.DockCol = 0;
            this.barTools.DockRow = 0;
            this.barTools.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.barTools.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.barBtnSelectPlaceHolders)});
            this.barTools.Text = "Tools";
            // 
            // barBtnSelectPlaceHolders
            // 
            this.barBtnSelectPlaceHolders.Caption = "Select Place Holders";
            this.barBtnSelectPlaceHolders.Id = 0;
            this.barBtnSelectPlaceHolders.Name = "barBtnSelectPlaceHolders";
            this.barBtnSelectPlaceHolders.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.barBtnSelectPlaceHolders_ItemClick);
            // 
            // bar dock controls
            // 
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            // 
            // richEditControl
            // 
            this.richEditControl.Dock = System.Windows.Forms.DockStyle.Fill;
            this.richEditControl.Name = "richEditControl";
            this.richEditControl.TabIndex = 0;
            // 
            // xdgMap
            // 
            this.xdgMap.Dock = System.Windows.Forms.DockStyle.Right;
            this.xdgMap.EmbeddedNavigator.ButtonClick += new DevExpress.XtraEditors.NavigatorButtonClickEventHandler(this.xdgMap_EmbeddedNavigator_ButtonClick);
            this.xdgMap.MainView = this.gvwMap;
            this.xdgMap.Name = "xdgMap";
            this.xdgMap.Size = new System.Drawing.Size(250, 500);
            this.xdgMap.TabIndex = 1;
            this.xdgMap.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwMap});
            // 
            // gvwMap
            // 
            this.gvwMap.GridControl = this.xdgMap;
            this.gvwMap.Name = "gvwMap";
            // 
            // CRUDTemplate
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(900, 600);
            this.Controls.Add(this.richEditControl);
            this.Controls.Add(this.xdgMap);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "CRUDTemplate";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Template";
            this.Load += new System.EventHandler(this.CRUDTemplate_Load);
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgMap)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwMap)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion

        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar barTools;
        private DevExpress.XtraBars.BarButtonItem barBtnSelectPlaceHolders;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraRichEdit.RichEditControl richEditControl;
        private DevExpress.XtraGrid.GridControl xdgMap;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwMap;
    }
}
