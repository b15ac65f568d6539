using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;  //Accessing Entity namespace
using NorlaVio.BusinessLogicLayer;  //Accessing BLL namespace
using NorlaVio.UserInterface.Properties;

namespace NorlaVio.UserInterface
{
    public partial class CRUDGroup : BaseCRUD
    {
        //object declaration
        private Group _Group;

        //accessor
        public Group Group
        {
            get
            {
                // Lazy creation means this property never returns null, so binding and the audit
                // text always have an object to read. Assigning null only makes the next read
                // create an empty one.
                if (_Group == null)
                {
                    _Group = new Group();
                }

                return _Group;

            }
            set
            {
                _Group = value;
            }
        }

        // constructor
        public CRUDGroup(int id)
        {
            InitializeComponent();

            u = id;
        }

        private void CRUDGroup_Load(object sender, EventArgs e)
        {
            LoadForm(); //call load form to load form
        }

        public override void RefreshData()
        {

            // This replaces the whole entity, so unsaved edits held in the previous object are
            // dropped.
            Group = Groups.FindByID(u); //set entity object to conect BLL
            bsGroup.DataSource = Group; //identify datasource for form
        }

        /// <summary>
        /// This is an event handler of Add Buttono in the ToolBar
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {

            // A new group is entered in a separate modal dialog built with 0. This form's record
            // is left as it was, and the dialog is disposed when it closes.
            AddRecord(); //call add record

            //Creat another instance of CRUD form to handler adding new record.
            using (CRUDGroup f = new CRUDGroup(0))
            {
                f.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord(); //call edit record
            // The audit entry is written when edit mode starts, before anything is saved.
            Utils.UpdateAudit("Edit Group: " + Group.GroupDesc);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // This runs before the prompt. The prompt defaults to No, so pressing Enter keeps the
            // group.
            DeleteRecord(); //call delete record

            // prompt deleting
            if (XtraMessageBox.Show("Are you sure you want to delete this Group?", "Are you sure",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                //call delete method in BLL by pass entity object
                if (Groups.Delete(Group))
                {

                    // The audit entry is written only when the delete reports success.
                    Utils.UpdateAudit("Delete Group: " + Group.GroupDesc);

                }
                // After a Yes answer the form closes whether or not the delete succeeded.
                CloseForm(); //close the form
            }

        }

        /// <summary>
        /// This is an event handler for save button in the
	/// ToolBar.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // This must come first so the entity holds the edited values before it is passed to
            // the save.
            GetDataFromControls(); //get some data from control before save

            Group p = Group;

            //call save method in BLL by pass entity object
            if (Groups.Save(ref p))
            {
                //update audit
                Utils.UpdateAudit("Save Group: " + Group.GroupDesc);
            }
            // This runs whether or not the save reported success.
            Save(); // call custom save method
        }


        /// <summary>
        /// This is a custom lock control method.
        /// </summary>
        /// <param name="boolLock">Send true to prevent changes</param>
        protected override void LockControls(bool boolLock)
        {
            // Both editors start read-only in the designer and stay locked until this is called
            // with false.
            txtGroupDesc.Properties.ReadOnly = boolLock;
            colorGroupColour.Properties.ReadOnly = boolLock;


            base.LockControls(boolLock); //call base method
        }

        /// <summary>
        /// This is a custom method to do data binding
        /// </summary>
        protected override void BindDataToControls()
        {
            txtGroupDesc.Text = Group.GroupDesc;
            colorGroupColour.Text = Group.GroupColour;


            base.BindDataToControls(); //call base method
        }

        /// <summary>
        /// This is a custom method to get data from controls before save.
        /// </summary>
        protected override void GetDataFromControls()
        {

            Group.GroupDesc = txtGroupDesc.Text;
            // The colour is stored as the editor's text, not as a colour value.
            Group.GroupColour = colorGroupColour.Text;


            base.GetDataFromControls(); //call base method
        }

    }
}
