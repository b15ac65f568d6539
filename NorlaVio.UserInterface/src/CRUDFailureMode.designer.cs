#region

using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;

#endregion

namespace NorlaVio.UserInterface
{
    partial class CRUDFailureMode
    {
        #region Private Data Members

        private IContainer components;
        private BindingSource bsFailureMode;
        private TextEdit txtFailureCode;
        private TextEdit txtDescription;
        private LabelControl lblFailureCode;
        private LabelControl lblDescription;

        #endregion

        private void InitializeComponent()
        {
            components = new Container();
            bsFailureMode = new BindingSource(components);
            txtFailureCode = new TextEdit();
            txtDescription = new TextEdit();
            lblFailureCode = new LabelControl();
            lblDescription = new LabelControl();
            ((ISupportInitialize)bsFailureMode).BeginInit();
            ((ISupportInitialize)(txtFailureCode.Properties)).BeginInit();
            ((ISupportInitialize)(txtDescription.Properties)).BeginInit();
            SuspendLayout();

            bsFailureMode.DataSource = typeof (FailureMode);

            // txtFailureCode
            // 

            txtFailureCode.EditValue = "FailureCode";
            txtFailureCode.Location = new Point(109, 55);
            txtFailureCode.MenuManager = MenuManager;
            txtFailureCode.Name = "txtFailureCode";
            txtFailureCode.Properties.ReadOnly = true;
            txtFailureCode.Size = new Size(100, 20);
            txtFailureCode.TabIndex = 1;

            // txtDescription
            // 

            txtDescription.EditValue = "Description";
            txtDescription.Location = new Point(109, 80);
            txtDescription.MenuManager = MenuManager;
            txtDescription.Name = "txtDescription";
            txtDescription.Properties.ReadOnly = true;
            txtDescription.Size = new Size(343, 20);
            txtDescription.TabIndex = 2;

            // lblFailureCode
            // 

            lblFailureCode.Location = new Point(24, 55);
            lblFailureCode.Name = "lblFailureCode";
            lblFailureCode.Size = new Size(64, 13);
            lblFailureCode.TabIndex = 2;
            lblFailureCode.Text = "FailureCode: ";

            // lblDescription
            // 

            lblDescription.Location = new Point(24, 80);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new Size(60, 13);
            lblDescription.TabIndex = 3;
            lblDescription.Text = "Description: ";
            // 
            // CRUDFailureMode
            // 

            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(470, 116);
            ControlBox = false;
            Controls.Add(txtFailureCode);
            Controls.Add(lblFailureCode);
            Controls.Add(txtDescription);
            Controls.Add(lblDescription);
            Name = "CRUDFailureMode";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Failure Mode Details";
            Load += CRUDFailureMode_Load;
            ((ISupportInitialize)bsFailureMode).EndInit();
            ((ISupportInitialize)(txtFailureCode.Properties)).EndInit();
            ((ISupportInitialize)(txtDescription.Properties)).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
