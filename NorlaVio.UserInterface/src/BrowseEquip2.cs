/*
 * Shows all equipment in a grid, colours rows by how near a date value is to today, and lets a
 * user with delete permission remove the focused asset. The constructor only records the
 * upper-cased layout group. The Load handler binds the equipment list through the binding source,
 * then builds six row-colouring rules and attaches them to the grid view. Deletion checks
 * permission, asks for confirmation, looks the asset up again by its ID and then reloads the grid.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Summary description for BrowseEquip.
    /// </summary>
    public class BrowseEquip2 : BaseBrowse
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Only the group name is stored here; no equipment data is loaded until the form's Load
        /// event fires.
        /// </summary>
        public BrowseEquip2(string layoutGroup)
        {
            // Required designer support
            InitializeComponent();

            // Get user Layout fpr the layoutGroup. If none allocated then use DEFAULT Layout
            this.layoutGroup = layoutGroup.ToUpper();
            
        }
        
        

        private void BrowseEquip_Load(object sender, System.EventArgs e)
        {
            
            base.Width = Width; base.Height = Height;
            List<Equipment> myList;
            // Equipments.Find is called without a filter, so the grid shows whatever that call
            // returns, all at once.
            myList = Equipments.Find();
            
            // Setting the type first gives the binding source the Equipment property schema, so
            // the grid gets its columns from the type even when the list that replaces it is
            // empty.
            bs.DataSource = typeof(Equipment); // Set Layout for BindingSource
            bs.DataSource = myList;


            // colour rows with current contract expiry dates

            this.styleFormatCondition1.Appearance.BackColor = Color.Yellow;
            // With both gradient colours the same, the vertical gradient draws as a solid fill.
            this.styleFormatCondition1.Appearance.BackColor2 = Color.Yellow;
            this.styleFormatCondition1.Appearance.GradientMode = ((System.Drawing.Drawing2D.LinearGradientMode)(System.Drawing.Drawing2D.LinearGradientMode.Vertical));
            // UseBackColor must be true or the grid ignores the BackColor set above and keeps its
            // default appearance.
            this.styleFormatCondition1.Appearance.Options.UseBackColor = true;
            // ApplyToRow colours the whole row, not only the cell being compared.
            this.styleFormatCondition1.ApplyToRow = true;
            this.styleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            // The bounds are computed once from DateTime.Today, so a form left open past midnight
            // keeps the previous day's ranges until it loads again.
            this.styleFormatCondition1.Value1 = DateTime.Today;
            this.styleFormatCondition1.Value2 = DateTime.Today.AddMonths(3);
            
            
            this.styleFormatCondition2.Appearance.BackColor = Color.OrangeRed;
            this.styleFormatCondition2.Appearance.BackColor2 = Color.OrangeRed;
            this.styleFormatCondition2.Appearance.GradientMode = ((System.Drawing.Drawing2D.LinearGradientMode)(System.Drawing.Drawing2D.LinearGradientMode.Vertical));
            this.styleFormatCondition2.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition2.ApplyToRow = true;
            this.styleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            this.styleFormatCondition2.Value1 = DateTime.Today;
            // This one-month range lies inside the three-month range of condition 1, so a date ten
            // days ahead meets both rules.
            this.styleFormatCondition2.Value2 = DateTime.Today.AddMonths(1);
            

            this.styleFormatCondition3.Appearance.BackColor = Color.Red;
            this.styleFormatCondition3.Appearance.BackColor2 = Color.Red;
            this.styleFormatCondition3.Appearance.GradientMode = ((System.Drawing.Drawing2D.LinearGradientMode)(System.Drawing.Drawing2D.LinearGradientMode.Vertical));    
            this.styleFormatCondition3.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition3.ApplyToRow = true;
            // LessOrEqual against today matches dates already reached or passed, such as
            // yesterday.
            this.styleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.LessOrEqual;
            this.styleFormatCondition3.Value1 = DateTime.Today;

            // Conditions 4 to 6 repeat the ranges and colours of conditions 1 to 3.
            this.styleFormatCondition4.Appearance.BackColor = Color.Yellow;
            this.styleFormatCondition4.Appearance.BackColor2 = Color.Yellow;
            this.styleFormatCondition4.Appearance.GradientMode = ((System.Drawing.Drawing2D.LinearGradientMode)(System.Drawing.Drawing2D.LinearGradientMode.Vertical));
            this.styleFormatCondition4.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition4.ApplyToRow = true;
            this.styleFormatCondition4.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            this.styleFormatCondition4.Value1 = DateTime.Today;
            this.styleFormatCondition4.Value2 = DateTime.Today.AddMonths(3);
            
            
            this.styleFormatCondition5.Appearance.BackColor = Color.OrangeRed;
            this.styleFormatCondition5.Appearance.BackColor2 = Color.OrangeRed;
            this.styleFormatCondition5.Appearance.GradientMode = ((System.Drawing.Drawing2D.LinearGradientMode)(System.Drawing.Drawing2D.LinearGradientMode.Vertical));
            this.styleFormatCondition5.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition5.ApplyToRow = true;
            this.styleFormatCondition5.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
            this.styleFormatCondition5.Value1 = DateTime.Today;
            this.styleFormatCondition5.Value2 = DateTime.Today.AddMonths(1);
            

            this.styleFormatCondition6.Appearance.BackColor = Color.Red;
            this.styleFormatCondition6.Appearance.BackColor2 = Color.Red;
            this.styleFormatCondition6.Appearance.GradientMode = ((System.Drawing.Drawing2D.LinearGradientMode)(System.Drawing.Drawing2D.LinearGradientMode.Vertical));    
            this.styleFormatCondition6.Appearance.Options.UseBackColor = true;
            this.styleFormatCondition6.ApplyToRow = true;
            this.styleFormatCondition6.Condition = DevExpress.XtraGrid.FormatConditionEnum.LessOrEqual;
            this.styleFormatCondition6.Value1 = DateTime.Today;


            // The conditions take effect only once they are attached here, after their appearances
            // and bounds have been set above.
            gvw.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
            this.styleFormatCondition1,
            this.styleFormatCondition2,
            this.styleFormatCondition3,this.styleFormatCondition4,
            this.styleFormatCondition5,
            this.styleFormatCondition6
            });

            
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // If the permission check fails, the click does nothing and shows no message.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.Delete))
            {
                // Button2 is the default, so pressing Enter answers No and nothing is deleted.
                if (XtraMessageBox.Show("Are you sure you want to delete this item?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // The focused row's asset is deleted; with no focused row the cell value is
                    // null, Convert gives 0 and no asset is found.
                    intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                    // The asset is fetched again by its ID rather than taken from the grid row,
                    // and the delete is skipped if no record is found.
                    Equipment objEquip = Equipments.FindByID(intID);
                    if (objEquip != null)
                        Equipments.Delete(objEquip);
                    // The grid reloads whether or not anything was deleted.
                    RefreshData();
                }

            }
        }

        #region Windows Form Designer generated code

        // Clean up any resources being used.
        protected override void Dispose(bool disposing)
        {
            // Components are released only when disposing is true; when it is false, the method
            // goes straight to the base.
            if (disposing)
            {
                if (components != null) components.Dispose();
            }

            base.Dispose(disposing); 
        }

		#region Component Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            this.SuspendLayout();
            // 
            // BrowseEquip2
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(810, 556);
            this.Name = "BrowseEquip2";
            this.Text = "BrowseEquip";
            this.Load += new System.EventHandler(this.BrowseEquip_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            this.ResumeLayout(false);
        }
        #endregion
        #endregion
    }
}
