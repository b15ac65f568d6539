namespace NorlaVio.UserInterface
{
    partial class BrowseJobs2
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        public ucBrowseJobs ucBrowseJobs;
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
            this.ucBrowseJobs = new ucBrowseJobs();
            this.SuspendLayout();
            // 
            // ucBrowseJobs
            // 
            this.ucBrowseJobs.Dock = System.Windows.Forms.DockStyle.Fill;
            this.ucBrowseJobs.Location = new System.Drawing.Point(0, 0);
            this.ucBrowseJobs.Name = "ucBrowseJobs";
            this.ucBrowseJobs.Size = new System.Drawing.Size(1008, 730);
            this.ucBrowseJobs.TabIndex = 0;
            // 
            // BrowseJobs2
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1008, 730);
            this.ControlBox = false;
            this.Controls.Add(this.ucBrowseJobs);            
            this.Name = "BrowseJobs2";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Browse Jobs";
            this.Load += new System.EventHandler(this.BrowseJobs2_Load);
            this.ResumeLayout(false);

        }

        #endregion
    }
}
