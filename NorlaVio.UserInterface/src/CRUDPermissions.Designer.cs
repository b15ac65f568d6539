namespace NorlaVio.UserInterface
{
    partial class CRUDPermissions
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.treeList = new DevExpress.XtraTreeList.TreeList();
            this.treeCol1 = new DevExpress.XtraTreeList.Columns.TreeListColumn();
            this.bsPermissions = new System.Windows.Forms.BindingSource(this.components);
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            ((System.ComponentModel.ISupportInitialize)(this.treeList)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPermissions)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            this.SuspendLayout();
            // 
            // treeList
            // 
            this.treeList.Columns.AddRange(new DevExpress.XtraTreeList.Columns.TreeListColumn[] {
            this.treeCol1});
            this.treeList.DataSource = this.bsPermissions;
            this.treeList.Location = new System.Drawing.Point(0, 396);
            this.treeList.Name = "treeList";
            this.treeList.Size = new System.Drawing.Size(829, 355);
            this.treeList.TabIndex = 0;
            // 
            // treeCol1
            // 
            this.treeCol1.Caption = "Permission";
            this.treeCol1.Name = "treeCol1";
            this.treeCol1.Visible = true;
            this.treeCol1.VisibleIndex = 0;
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsPermissions;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Top;
            this.xdg.Location = new System.Drawing.Point(0, 0);
            this.xdg.MainView = this.gvw;
            this.xdg.Name = "xdg";
            this.xdg.Size = new System.Drawing.Size(829, 390);
            this.xdg.TabIndex = 1;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.GridControl = this.xdg;
            this.gvw.Name = "gvw";
            // 
            // CRUDPermissions
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(829, 751);
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.treeList);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "CRUDPermissions";
            this.Text = "CRUDPermissions";
            this.Load += new System.EventHandler(this.CRUDPermissions_Load);
            ((System.ComponentModel.ISupportInitialize)(this.treeList)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPermissions)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraTreeList.TreeList treeList;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private System.Windows.Forms.BindingSource bsPermissions;
        private DevExpress.XtraTreeList.Columns.TreeListColumn treeCol1;
    }
}
