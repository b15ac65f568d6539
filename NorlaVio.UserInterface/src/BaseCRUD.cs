/*
 * Base editor form for a single record. On load it checks the user's read permission, then
 * LoadForm picks new or existing mode from recordId, calls the RefreshData and BindDataToControls
 * hooks in that order, and sets the toolbar. Toolbar clicks go to virtual methods that derived
 * forms override. LockControls switches the toolbar between a browse set (New, Copy, Edit, Delete,
 * Add Document) and an edit set (Save, Save and New). The state these methods share is recordId,
 * boolNew and the three permission fields.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;

using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
	public partial class BaseCRUD : DevExpress.XtraEditors.XtraForm
	{
		#region "Members"

		/// <summary>
		/// A value of zero or below makes LoadForm treat the form as a new record.
		/// </summary>
		protected int recordId;
		// The editors read and write the record id under these names; each is recordId.
		protected int u { get { return recordId; } set { recordId = value; } }
		protected int recordID { get { return recordId; } set { recordId = value; } }
		protected int RecordID { get { return recordId; } set { recordId = value; } }
		protected int id { get { return recordId; } set { recordId = value; } }
		protected int ID { get { return recordId; } set { recordId = value; } }
		protected int intID { get { return recordId; } set { recordId = value; } }
		protected int u_ID { get { return recordId; } set { recordId = value; } }
		protected int KeyFieldValue { get { return recordId; } set { recordId = value; } }
		protected int uID { get { return recordId; } set { recordId = value; } }
		protected int Id { get { return recordId; } set { recordId = value; } }
		// The editors' designer code names the bar manager of this form in these ways; each is barManager.
		protected DevExpress.XtraBars.BarManager v { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager barManager1 { get { return barManager; } set { barManager = value; } }
		protected DevExpress.XtraBars.BarManager barManagerMain { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager menuManager1 { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager MenuManager { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager ribbonControl1 { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager DXMenu { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager DocumentMenu { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager bsiMenu { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager mnuMain { get { return barManager; } }
		protected DevExpress.XtraBars.BarManager defaultLookAndFeel1 { get { return barManager; } }
		// CRUDDoc hides its own add-document item as "ac".
		protected DevExpress.XtraBars.BarButtonItem ac { get { return btnAddDoc; } }
		/// <summary>
		/// These defaults stay unless the three-permission constructor replaces them. Each
		/// permission check reads them when it runs, so a change after load affects only later
		/// checks.
		/// </summary>
		protected BusinessEntities.Constants.Permissions readPermission = BusinessEntities.Constants.Permissions.Read;
		protected BusinessEntities.Constants.Permissions editPermission = BusinessEntities.Constants.Permissions.Update;
		protected BusinessEntities.Constants.Permissions delPermission = BusinessEntities.Constants.Permissions.Delete;

		/// <summary>
		/// Only LoadForm sets this, from recordId; LoadForm's last step reads it to choose the
		/// toolbar mode.
		/// </summary>
		protected bool boolNew;

		#endregion

		#region "Constructors"

		public BaseCRUD()
		{	
			InitializeComponent();
		}

		/// <summary>
		/// A positive id makes the form open on an existing record with its toolbar in browse mode.
		/// </summary>
		public BaseCRUD(int id)
		{	
			InitializeComponent();

			this.recordId = id;
		}

		/// <summary>
		/// recordId stays 0 here, so a form built this way always opens as a new record.
		/// </summary>
		public BaseCRUD(BusinessEntities.Constants.Permissions lookPermission, BusinessEntities.Constants.Permissions updatePermission, BusinessEntities.Constants.Permissions deletePermission)
		{
			InitializeComponent();

			this.readPermission = lookPermission;
			this.editPermission = updatePermission;
			this.delPermission = deletePermission;
		}

		#endregion

		#region "Methods"

		#region "Load, Refresh and Close"
		
		/// <summary>
		/// Permission is checked before any data is loaded. A denied user gets the message and the
		/// form closes without running LoadForm.
		/// </summary>
		protected virtual void BaseCRUD_Load(object sender, EventArgs e)
		{
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, this.readPermission))
			{
				LoadForm();
			}
			else
			{
				XtraMessageBox.Show(string.Format("You do not have permission to view this information.{0}Please contact your system administrator", Environment.NewLine), "Small problem");
                this.CloseForm();
			}
		}

		protected virtual void LoadForm()
		{
			// For example, recordId 0 gives boolNew true and ends in LockControls(false), the edit
			// toolbar; recordId 42 gives false and ends in LockControls(true), the browse toolbar.
			if (this.recordId <= 0)
				this.boolNew = true;
			else
				this.boolNew = false;

			// An override of RefreshData runs before BindDataToControls, so data loaded there is
			// in place before the binding step.
			this.RefreshData();

			this.BindDataToControls();

			// These visibilities are provisional: the LockControls call at the end overwrites Add,
			// Edit and Delete again.
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, this.editPermission))
			{
				this.btnAdd.Visibility = BarItemVisibility.Always;
			}
			else
			{
				this.btnAdd.Visibility = BarItemVisibility.Never;
			}

			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, this.editPermission))
			{
				this.btnEdit.Visibility = BarItemVisibility.Always;
			}
			else
			{
				this.btnEdit.Visibility = BarItemVisibility.Never;
			}

			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, this.delPermission))
			{
				this.btnDelete.Visibility = BarItemVisibility.Always;
			}
			else
			{
				this.btnDelete.Visibility = BarItemVisibility.Never;
			}

			if (this.boolNew)
				LockControls(false);
			else
				LockControls(true);
		}
		
		virtual public void RefreshData()
		{
		}
		
		#endregion

		#region "View events"

		protected virtual void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
		{
			AddRecord();
		}

		protected virtual void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
		{
			EditRecord();
		}

		protected virtual void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
		{
			DeleteRecord();
		}

		protected virtual void btnCopy_ItemClick(object sender, ItemClickEventArgs e)
		{
		}

		protected virtual void btnSave_ItemClick(object sender, ItemClickEventArgs e)
		{
			Save();
		}

		protected virtual void btnSaveAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			SaveAdd();
		}

		protected virtual void btnClose_ItemClick(object sender, ItemClickEventArgs e)
		{
			CloseForm();
		}
		#endregion

		#region "View methods"

		/// <summary>
		/// This only switches the toolbar to edit mode; it does not reset recordId, boolNew or any
		/// bound data.
		/// </summary>
		protected virtual void AddRecord()
		{
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, this.editPermission))
			{
                LockControls(false);	
			}
			else
			{
				XtraMessageBox.Show("You do not have permission to add a new record", "Small problem");
			}			
		}

		protected virtual void EditRecord()
		{
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, this.editPermission))
			{
                LockControls(false);	
			}
			else
			{
				XtraMessageBox.Show("You do not have permission to edit this item", "Small problem");
			}			
		}

		protected virtual void DeleteRecord()
		{
            // An authorised user gets an immediate return from this base version. A user without
            // delete permission sees the message and the form closes.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, this.delPermission))
            {
				return;
            }
            else
			{
				XtraMessageBox.Show(string.Format("You do not have permission to do this.{0}Please contact your system administrator", Environment.NewLine), "Small problem");
                this.CloseForm();
			}
		}

		protected virtual void Save()
		{
			// This base version writes nothing; it only closes the form.
			this.CloseForm();
		}

		protected virtual void SaveAdd()
		{
            // Save and New here only re-runs AddRecord, so the toolbar stays in edit mode after
            // the click.
            AddRecord();
		}

		protected virtual void CloseForm()
		{
			// DialogResult is set before Close, so a caller of ShowDialog receives Cancel.
			this.DialogResult = DialogResult.Cancel;
			this.Close();
			this.Dispose(true);
		}

		protected virtual void LockControls(bool boolLock)
		{
			// Without edit permission, a request to lock does nothing and a request to unlock is
			// refused.
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, this.editPermission))
			{
				if (boolLock)
				{
					btnAdd.Visibility = BarItemVisibility.Always;
					btnCopy.Visibility = BarItemVisibility.Always;
					btnEdit.Visibility = BarItemVisibility.Always;
					// Delete needs its own permission, so a user who may edit but not delete gets
					// no Delete button in browse mode.
					btnDelete.Visibility = Employees.Authorise(GlobalVars.gcEffectivePermissions, this.delPermission) ? BarItemVisibility.Always : BarItemVisibility.Never;
					btnSaveAdd.Visibility = BarItemVisibility.Never;
					btnSave.Visibility = BarItemVisibility.Never;
					btnAddDoc.Visibility = BarItemVisibility.Always;
				}
				else
				{
					btnAdd.Visibility = BarItemVisibility.Never;
					btnCopy.Visibility = BarItemVisibility.Never;
					btnEdit.Visibility = BarItemVisibility.Never;
					btnDelete.Visibility = BarItemVisibility.Never;
					btnSaveAdd.Visibility = BarItemVisibility.Always;
					btnSave.Visibility = BarItemVisibility.Always;
					btnAddDoc.Visibility = BarItemVisibility.Never;
				}
			}
			else if (!boolLock)
			{
                XtraMessageBox.Show("You do not have permission to edit. Please see your supervisor", "Small problem");
                // This recursion stops after one level: the inner call has boolLock true and no
                // edit permission, so it changes nothing.
                LockControls(true);	
			}		
		}

		#endregion

		#region "Controller methods"

		protected virtual void BindDataToControls()
		{
		}

		protected virtual void GetDataFromControls()
		{
		}

		#endregion

		#region "Transfer methods"

		protected virtual void btnAddDoc_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			// The document editor is shown modally with 0, and the using block disposes it after
			// the dialog returns.
			using (CRUDDoc CR = new CRUDDoc(0))
			{
				CR.ShowDialog();
			}
		}

		#endregion

		#region "Print methods"

		protected virtual void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
		}

		#endregion

		#endregion

		protected override void Dispose(bool disposing)
		{
			// The components container holds the bar manager and binding source created in
			// InitializeComponent, so disposing it releases them before the base form is disposed.
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
    }
}
