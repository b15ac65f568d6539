 /*
  * Detail form for one phone status record, built on BaseCRUD. The constructor stores the record
  * id, and Load first fetches the entity through the business layer and then copies its fields
  * into the editors, which the designer leaves read-only. An ID of 0 unlocks them for entry. The
  * toolbar handlers open a fresh form for a new record, unlock the editors for editing, delete
  * after confirmation and close with OK, or copy the editor values back into the entity, save it
  * and lock the editors again. Each action is written to the audit log.
  */
 using System;
 using System.ComponentModel;
 using System.Windows.Forms;
 using DevExpress.XtraEditors;
 using NorlaVio.BusinessEntities;
 using NorlaVio.BusinessLogicLayer;
 using PhoneStatus = NorlaVio.BusinessEntities.PhoneStatus;
 
 namespace NorlaVio.UserInterface
 {
     public partial class CRUDPhoneStatus : BaseCRUD
     {
         #region Private Properties
         /// <summary>
         /// Backing field for PhoneStatus; it stays null until it is assigned or first read.
         /// </summary>
         private PhoneStatus _PhoneStatus;
         #endregion
 
         #region Public Properties
         /// <summary>
         /// The getter creates an empty entity on first read, so it never returns null; if FindByID
         /// yields null, the read on the next line of RefreshData binds that fresh entity instead.
         /// </summary>
         public PhoneStatus PhoneStatus
         {
             get
             {
                 if (_PhoneStatus == null)
                 {
                     _PhoneStatus = new PhoneStatus();
                 }
                 return _PhoneStatus;
             }
             set
             {
                 _PhoneStatus = value;
             }
         }
         #endregion
 
         /// <summary>
         /// id selects the record to load, and btnAdd passes 0 for a new record.
         /// </summary>
         public CRUDPhoneStatus(int id)
         {
             InitializeComponent();
             this.id = id;
         }
 
         /// <summary>
         /// RefreshData must run before BindDataToControls, because binding copies its values from
         /// the entity that RefreshData loads.
         /// </summary>
         private void CRUDPhoneStatu_Load(object sender, EventArgs e)
         {
             RefreshData();  // Get the data from the database.
             BindDataToControls(); // Bind the data from the database.
             // Unlock the controls if adding a new record.
             if (PhoneStatus.ID == 0)
             {
                 this.LockControls(false);
             }
         }
 
         #region BaseCRUD Overrides
         public override void RefreshData()
         {
             PhoneStatus = NorlaVio.BusinessLogicLayer.PhoneStatus.FindByID(id);
             bsPhoneStatus.DataSource = PhoneStatus;
             base.RefreshData();
         }
 
         protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
         {
             this.AddRecord();
             // The new-record form is shown modally and disposed by the using block once it
             // closes.
             using (CRUDPhoneStatus f = new CRUDPhoneStatus(0))
             {
                 f.ShowDialog();
             }
         }
 
         protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
         {
             this.EditRecord();
             this.LockControls(false);
             // The audit text uses the StatusCode as it stood before any edits were made.
             Utils.UpdateAudit("Edit Phone Status: " + this.PhoneStatus.StatusCode);
         }
 
         protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
         {
             this.DeleteRecord();
             // No is the default button, so pressing Enter does not delete the record.
             if (MessageBox.Show("Are you sure you want to delete this Phone Status?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
             {
                 NorlaVio.BusinessLogicLayer.PhoneStatus.Delete(PhoneStatus);
                 Utils.UpdateAudit("Delete Phone Status: " + this.PhoneStatus.StatusCode);
                 // Setting DialogResult to OK lets whoever opened this form see that the record
                 // was removed.
                 this.DialogResult = DialogResult.OK;
                 this.Close();
             }
         }
 
         protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
         {
             this.GetDataFromControls();
             // A local copy is needed because a property cannot be passed by ref; the audit line
             // then reads the entity that Save leaves in this local.
             PhoneStatus PhoneStatus = this.PhoneStatus;
             NorlaVio.BusinessLogicLayer.PhoneStatus.Save(ref PhoneStatus);
             Utils.UpdateAudit("Save Phone Status: " + PhoneStatus.StatusCode);
             // The editors are made read-only again once the save has gone through.
             this.LockControls(true);
             this.Save();
         }
 
         protected override void LockControls(bool boolLock)
         {
             // true makes all three editors read-only and false makes them editable, the ID spin
             // edit included.
             this.spinID.Properties.ReadOnly = boolLock;
             this.txtStatusCode.Properties.ReadOnly = boolLock;
             this.txtDescription.Properties.ReadOnly = boolLock;
             base.LockControls(boolLock);
         }
         #endregion
 
         #region DataBiding
         protected override void BindDataToControls()
         {
             this.spinID.EditValue = this.PhoneStatus.ID;
             this.txtStatusCode.Text = this.PhoneStatus.StatusCode;
             this.txtDescription.Text = this.PhoneStatus.Description;
             base.BindDataToControls();
         }
 
         protected override void GetDataFromControls()
         {
             // The spin edit holds a decimal, so for example 5m is converted to int 5;
             // IsFloatValue is off in the designer, so no fractional part is entered.
             this.PhoneStatus.ID = Convert.ToInt32(this.spinID.EditValue);
             this.PhoneStatus.StatusCode = this.txtStatusCode.Text;
             this.PhoneStatus.Description = this.txtDescription.Text;
             base.GetDataFromControls();
         }
         #endregion
 
     }
 }
