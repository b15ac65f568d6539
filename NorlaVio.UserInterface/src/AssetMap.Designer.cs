 namespace NorlaVio.UserInterface
 {
     partial class AssetMap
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
             DevExpress.XtraMap.ImageTilesLayer imageTilesLayer3 = new DevExpress.XtraMap.ImageTilesLayer();
             DevExpress.XtraMap.OpenStreetMapDataProvider openStreetMapDataProvider4 = new DevExpress.XtraMap.OpenStreetMapDataProvider();
             this.mapControl = new DevExpress.XtraMap.MapControl();
             ((System.ComponentModel.ISupportInitialize)(this.mapControl)).BeginInit();
             this.SuspendLayout();
             // 
             // mapControl
             // 
             this.mapControl.Dock = System.Windows.Forms.DockStyle.Fill;
             imageTilesLayer3.DataProvider = openStreetMapDataProvider4;
             this.mapControl.Layers.Add(imageTilesLayer3);
             this.mapControl.Location = new System.Drawing.Point(0, 0);
             this.mapControl.Name = "mapControl";
             this.mapControl.NavigationPanelOptions.Height = 60;
             this.mapControl.NavigationPanelOptions.ShowMilesScale = false;
             this.mapControl.Size = new System.Drawing.Size(990, 702);
             this.mapControl.TabIndex = 0;
             this.mapControl.ZoomLevel = 10D;
             this.mapControl.MouseDoubleClick += new System.Windows.Forms.MouseEventHandler(this.mapControl_MouseDoubleClick);
             // 
             // AssetMap
             // 
             this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
             this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
             this.ClientSize = new System.Drawing.Size(990, 702);
             this.Controls.Add(this.mapControl);
             this.HelpButton = true;
             this.Name = "AssetMap";
             this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
             this.Text = "AssetMap";
             this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
             this.Load += new System.EventHandler(this.AssetMap_Load);
             ((System.ComponentModel.ISupportInitialize)(this.mapControl)).EndInit();
             this.ResumeLayout(false);
 
         }
 
         #endregion
 
         private DevExpress.XtraMap.MapControl mapControl;
     }
 }
