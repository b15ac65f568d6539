namespace BrideRa.PresentationLayer.UserInterface
{
	using System;
	using System.Drawing;
	using System.ComponentModel;
	using System.Windows.Forms;

	using DevExpress.XtraEditors;

	public class Map : XtraForm
	{
		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.WebBrowser webBrowser;
		private string urlAddress = "";

		/// <summary>
		/// The address is only stored here and is opened on load, replacing the browser's initial
		/// Url.
		/// </summary>
		public Map(string url)
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// save address
			urlAddress = url;
		}

		private void Map_Load(object sender, System.EventArgs e)
		{
			webBrowser.Navigate(urlAddress);
		}
		/// <summary>
		/// Called through a Map reference, this disposes the browser and then the form itself; through
		/// a Form reference the base Dispose runs instead.
		/// </summary>
		public virtual void Dispose() 
		{
			webBrowser.Dispose();
			base.Dispose();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.webBrowser = new System.Windows.Forms.WebBrowser();
			this.SuspendLayout();
			// 
			// webBrowser
			// 
			this.webBrowser.Dock = System.Windows.Forms.DockStyle.Fill;
			this.webBrowser.Location = new System.Drawing.Point(0, 0);
			this.webBrowser.MinimumSize = new System.Drawing.Size(20, 20);
			this.webBrowser.Name = "webBrowser";
			this.webBrowser.Size = new System.Drawing.Size(1014, 736);
			this.webBrowser.TabIndex = 0;
			this.webBrowser.Url = new System.Uri("http://maps.google.com/maps?q=", System.UriKind.Absolute);
			// 
			// Map
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(1014, 736);
			this.Controls.Add(this.webBrowser);
			this.Name = "Map";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Map";
			this.Load += new System.EventHandler(this.Map_Load);
			this.ResumeLayout(false);

		}
		#endregion
	}
}
