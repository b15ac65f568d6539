using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using NorlaVio.Presentation.PE;
using NorlaVio.Presentation.PL;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using DevExpress.XtraRichEdit;
using UpdateTablets;




namespace NorlaVio.UserInterface
{
    public partial class CRUDCustomer : DevExpress.XtraEditors.XtraForm
    {

         /// <summary>
         /// Closes each BeginInit and SuspendLayout with EndInit and ResumeLayout, so it must run
         /// after those calls; the client lookup shows MainName but stores the ID.
         /// </summary>
         void InitializeComponentPart6()
         {
             DevExpress.Utils.SuperToolTip superToolTip35 = new DevExpress.Utils.SuperToolTip();
             DevExpress.Utils.ToolTipTitleItem toolTipTitleItem55 = new DevExpress.Utils.ToolTipTitleItem();
             DevExpress.Utils.ToolTipItem toolTipItem10 = new DevExpress.Utils.ToolTipItem();
             DevExpress.Utils.SuperToolTip superToolTip36 = new DevExpress.Utils.SuperToolTip();
             DevExpress.Utils.ToolTipTitleItem toolTipTitleItem56 = new DevExpress.Utils.ToolTipTitleItem();
             DevExpress.Utils.ToolTipItem toolTipItem11 = new DevExpress.Utils.ToolTipItem();
             DevExpress.XtraEditors.Controls.EditorButton[] repositoryItemButtonEdit79buttonsArr = new DevExpress.XtraEditors.Controls.EditorButton[1];
             repositoryItemButtonEdit79buttonsArr[0] = new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo);
            // 
            // labelControl31
            // 
            this.labelControl31.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl31.Location = new System.Drawing.Point(175, 57);
            this.labelControl31.Name = "labelControl31";
            this.labelControl31.Size = new System.Drawing.Size(62, 13);
            this.labelControl31.TabIndex = 38;
            this.labelControl31.Text = "Client Code: ";
            this.labelControl31.Visible = false;
            // 
            // xcbClients
            // 
            this.xcbClients.Location = new System.Drawing.Point(439, 53);
            this.xcbClients.MenuManager = this.barManager;
            this.xcbClients.Name = "xcbClients";
            this.xcbClients.Properties.Buttons.AddRange(repositoryItemButtonEdit79buttonsArr);
            this.xcbClients.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AccountCode", "Account Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ClientCode", 75, "Client Code"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "Main Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Addr1", "Addr1", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Suburb", "Suburb", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("State", "State", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("WorkPhone", "Work Phone", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Email", "Email", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbClients.Properties.DataSource = this.bsClients;
            this.xcbClients.Properties.DisplayMember = "MainName";
            this.xcbClients.Properties.DropDownRows = 30;
            this.xcbClients.Properties.NullText = "";
            this.xcbClients.Properties.PopupWidth = 850;
            this.xcbClients.Properties.ReadOnly = true;
            this.xcbClients.Properties.ValueMember = "ID";
            this.xcbClients.Size = new System.Drawing.Size(270, 20);
            this.xcbClients.TabIndex = 57;
            this.xcbClients.EditValueChanged += new System.EventHandler(this.xcbClients_EditValueChanged);
            // 
            // txtWebURL
            // 
            this.txtWebURL.Location = new System.Drawing.Point(380, 349);
            this.txtWebURL.Name = "txtWebURL";
            this.txtWebURL.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtWebURL.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtWebURL.Properties.ReadOnly = true;
            this.txtWebURL.Size = new System.Drawing.Size(303, 20);
            this.txtWebURL.TabIndex = 16;
            // 
            // labelControl33
            // 
            this.labelControl33.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl33.Location = new System.Drawing.Point(345, 352);
            this.labelControl33.Name = "labelControl33";
            this.labelControl33.Size = new System.Drawing.Size(29, 13);
            this.labelControl33.TabIndex = 49;
            this.labelControl33.Text = "Web: ";
            // 
            // btnWebURL
            // 
            this.btnWebURL.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnWebURL.Enabled = false;
            this.btnWebURL.Image = global::NorlaVio.UserInterface.Properties.Resources.www16;
            this.btnWebURL.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnWebURL.Location = new System.Drawing.Point(688, 350);
            this.btnWebURL.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnWebURL.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnWebURL.Name = "btnWebURL";
            this.btnWebURL.Size = new System.Drawing.Size(16, 16);
            this.btnWebURL.TabIndex = 19;
            this.btnWebURL.Text = "T&witter";
            this.btnWebURL.Click += new System.EventHandler(this.btnWebURL_Click);
            // 
            // btnEmail
            // 
            this.btnEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEmail.Enabled = false;
            this.btnEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.mail_16x16;
            this.btnEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnEmail.Location = new System.Drawing.Point(687, 281);
            this.btnEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEmail.Name = "btnEmail";
            this.btnEmail.Size = new System.Drawing.Size(18, 16);
            toolTipTitleItem55.Text = "Email";
            toolTipItem10.LeftIndent = 6;
            toolTipItem10.Text = "Email this Customer";
            superToolTip35.Items.Add(toolTipTitleItem55);
            superToolTip35.Items.Add(toolTipItem10);
            this.btnEmail.SuperTip = superToolTip35;
            this.btnEmail.TabIndex = 62;
            this.btnEmail.Click += new System.EventHandler(this.btnEmail_Click);
            // 
            // btnSkype
            // 
            this.btnSkype.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnSkype.Enabled = false;
            this.btnSkype.Image = global::NorlaVio.UserInterface.Properties.Resources.Skype_Small;
            this.btnSkype.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnSkype.Location = new System.Drawing.Point(688, 306);
            this.btnSkype.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnSkype.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSkype.Name = "btnSkype";
            this.btnSkype.Size = new System.Drawing.Size(16, 16);
            toolTipTitleItem56.Text = "Skype";
            toolTipItem11.LeftIndent = 6;
            toolTipItem11.Text = "Call this Customer on Skype";
            superToolTip36.Items.Add(toolTipTitleItem56);
            superToolTip36.Items.Add(toolTipItem11);
            this.btnSkype.SuperTip = superToolTip36;
            this.btnSkype.TabIndex = 63;
            this.btnSkype.Click += new System.EventHandler(this.btnSkype_Click);
            // 
            // btnSynopsis
            // 
            this.btnSynopsis.Location = new System.Drawing.Point(352, 219);
            this.btnSynopsis.Name = "btnSynopsis";
            this.btnSynopsis.Size = new System.Drawing.Size(57, 23);
            this.btnSynopsis.TabIndex = 68;
            this.btnSynopsis.Text = "Synopsis";
            this.btnSynopsis.Click += new System.EventHandler(this.btnSynopsis_Click);
            // 
            // btnMap
            // 
            this.btnMap.Appearance.BackColor = System.Drawing.Color.Green;
            this.btnMap.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.btnMap.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnMap.Appearance.ForeColor = System.Drawing.Color.White;
            this.btnMap.Appearance.Options.UseBackColor = true;
            this.btnMap.Appearance.Options.UseFont = true;
            this.btnMap.Appearance.Options.UseForeColor = true;
            this.btnMap.Location = new System.Drawing.Point(352, 244);
            this.btnMap.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnMap.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnMap.Name = "btnMap";
            this.btnMap.Size = new System.Drawing.Size(57, 23);
            this.btnMap.TabIndex = 73;
            this.btnMap.Text = "Map";
            this.btnMap.Click += new System.EventHandler(this.btnMap_Click);
            // 
            // CRUDCustomer
            // 
            this.Appearance.BackColor = System.Drawing.Color.LightCyan;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(713, 703);
            this.ControlBox = false;
            this.Controls.Add(this.btnMap);
            this.Controls.Add(this.btnSynopsis);
            this.Controls.Add(this.btnSkype);
            this.Controls.Add(this.btnEmail);
            this.Controls.Add(this.xcbClients);
            this.Controls.Add(this.labelControl30);
            this.Controls.Add(this.labelControl29);
            this.Controls.Add(this.grpAddress);
            this.Controls.Add(this.btnWebURL);
            this.Controls.Add(this.btnTwitter);
            this.Controls.Add(this.labelControl33);
            this.Controls.Add(this.labelControl24);
            this.Controls.Add(this.labelControl23);
            this.Controls.Add(this.labelControl16);
            this.Controls.Add(this.txtWebURL);
            this.Controls.Add(this.txtTwitter);
            this.Controls.Add(this.txtSkype);
            this.Controls.Add(this.txtEmail);
            this.Controls.Add(this.groupControl1);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl28);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl31);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.xTabCustomers);
            this.Controls.Add(this.txtCustCode);
            this.Controls.Add(this.txtClientCode);
            this.Controls.Add(this.txtAccountCode);
            this.Controls.Add(this.txtMainName);
            this.Controls.Add(this.txtCompany);
            this.Controls.Add(this.txtSurname);
            this.Controls.Add(this.txtFirstNames);
            this.Controls.Add(this.txtInitial);
            this.Controls.Add(this.txtTitle);
            this.Controls.Add(this.chkAccount);
            this.Controls.Add(this.chkCredit);
            this.Controls.Add(this.chkAccountOnHold);
            this.Controls.Add(this.chkActive);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "CRUDCustomer";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Customer Details";
            this.Load += new System.EventHandler(this.CRUDCustomer_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomer)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccountCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMainName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCompany.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSurname.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFirstNames.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInitial.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAccount.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCredit.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAccountOnHold.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xTabCustomers)).EndInit();
            this.xTabCustomers.ResumeLayout(false);
            this.xtabEquipment.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipStatus)).EndInit();
            this.xtabActivities.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgActivities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsActivities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwActivities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupActJob)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobStatus)).EndInit();
            this.xtabContacts.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgContacts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsContacts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwContacts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CustomerLUP)).EndInit();
            this.xtabDocs.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquip)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJob)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).EndInit();
            this.xtabInvoices.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgInvoices)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInvoices)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwInvoices)).EndInit();
            this.xtabJobs.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit8)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.JobStatusLUP)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.EmployeeLUP)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCharges)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupOperators)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployer)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCrews)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupShift)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit10)).EndInit();
            this.xtabMisc.ResumeLayout(false);
            this.xtabMisc.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cbPricing.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLat.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLong.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpUpdated)).EndInit();
            this.grpUpdated.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xcbUser.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateUpdated.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateUpdated.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSiteConditions.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSiteCondition)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbMarketType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsMarketTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustCategory.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLAccount.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLCodes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPayTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPayTypes)).EndInit();
            this.xtabNotes.ResumeLayout(false);
            this.xtabNotes.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.memoComments.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoNotes.Properties)).EndInit();
            this.xtabOpportunities.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgOpportunities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsOpportunities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwOpportunities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).EndInit();
            this.xtabOrders.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomerOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProject)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJob2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit4)).EndInit();
            this.xtabCommunications.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgPhoneCalls)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPhoneCalls)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwPhoneCalls)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAnsweredBy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCallStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCallStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCallJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit9)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit6)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit5)).EndInit();
            this.xtabProjects.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupContacts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupClients)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupervisor)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).EndInit();
            this.groupControl1.ResumeLayout(false);
            this.groupControl1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtWorkPhone.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtHomePhone.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMobile.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFax.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInternational.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSkype.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitter.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpAddress)).EndInit();
            this.grpAddress.ResumeLayout(false);
            this.grpAddress.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cbState.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddr1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddr2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSuburb.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPostCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCountry.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtClientCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbClients.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtWebURL.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
