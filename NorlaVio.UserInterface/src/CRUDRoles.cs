/*
 * Shows one Role record as a form where its description and its permission flags can be viewed and
 * edited. On load it builds one permission group per PermissionModule name plus "Other", and one
 * editor entry per Permissions name, filed under the first group whose name prefixes it. It then
 * ticks each entry whose bits are all present in Role.Permissions. Saving first copies the text
 * box and the OR of all ticked flag values onto Role before calling Roles.Save. Edit, delete and
 * save each write an audit line that uses Role.Description.
 */
using System;
using System.Collections.Generic;
using DevExpress.XtraBars;
using NorlaVio.BusinessEntities;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities.Constants;
using System.Linq;
using NorlaVio.BusinessLogicLayer;
namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Create/Read/Update/Delete : Role
    /// </summary>
    public class CRUDRoles : BaseCRUD
    {
        #region PUBLIC METHODS

        #region CONSTRUCTOR
        /// <summary>
        /// The id is kept in ID for RefreshData to look up later; the add button passes 0. It is
        /// assigned after InitializeComponent, so it is not set while the designer controls are
        /// being built.
        /// </summary>
        public CRUDRoles(int id)
            : base()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();

            this.ID = id;
        }
        #endregion

        #region REFRESH
        /// <summary>
        /// (Re)loads data from database.
        /// </summary>
        public override void RefreshData()
        {
            // If FindByID returns null, the Role getter later hands back a fresh empty Role
            // instead of null.
            Role = Roles.FindByID(ID);
            this.bsRole.DataSource = this.Role;
        }

        #endregion

        #region BUTTONS

        /// <summary>
        /// Create new Role.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The new form gets ID 0 and runs modally; the using disposes it once the dialog
            // closes. This form's own Role is left as it was.
            base.AddRecord();

            //Open Form
            using (CRUDRoles f = new CRUDRoles(0))
            {
                f.ShowDialog();
            }
        }

        /// <summary>
        /// Turns on Controls for editing
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The audit text uses the description held before any edit is made.
            base.EditRecord();

            // Save the Audit for this transaction
            Utils.UpdateAudit("Edit Role: " + Role.Description);
        }

        /// <summary>
        /// Deletes Role
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.DeleteRecord();

            // Ask user if they really want to delete
            DialogResult msg = XtraMessageBox.Show("Are you sure you want to delete this Role?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
            // Button2 makes No the default answer. The audit is written only when Roles.Delete
            // reports success, but the form closes after any Yes.
            if (msg == System.Windows.Forms.DialogResult.Yes)
            {
                // Delete Role
                if (Roles.Delete(this.Role)) // Save the Audit for this transaction
                    Utils.UpdateAudit("Delete Role: " + Role.Description);

                // Close Form
                CloseForm();
            }
        }

        /// <summary>
        /// Saves Role
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // This must come first so that Role holds the typed description and the ticked
            // permissions before it is saved.
            GetDataFromControls();

            // A property cannot be passed by ref, so Role is copied into a local for Roles.Save.
            Role wrk = this.Role;

            if (Roles.Save(ref wrk)) // Save the Audit for this transaction
                Utils.UpdateAudit("Save Role: " + Role.Description);
            
            // This runs whether Roles.Save succeeded or not.
            base.Save();
        }

        #endregion

        #endregion

        #region PROTECTED METHODS

        /// <summary>
        /// Lock Controls
        /// </summary>
        /// <param name="boolLock"></param>
        protected override void LockControls(bool boolLock)
        {
            // The description is editable exactly when the controls are unlocked; the designer
            // starts it read-only.
            this.txtDescription.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        /// <summary>
        /// Binds data to controls
        /// </summary>
        protected override void BindDataToControls()
        {
            txtDescription.Text = Role.Description;

            base.BindDataToControls();
        }

        /// <summary>
        /// Gets data from controls
        /// </summary>
        protected override void GetDataFromControls()
        {
            // The flag set is rebuilt from the editor's ticks, so flags that have no editor entry
            // are not kept.
            Role.Permissions = GetPermissions();
            Role.Description = txtDescription.Text;

            base.GetDataFromControls();
        }

        #endregion

        #region PRIVATE CRUD
        private void CRUDRoles_Load(object sender, System.EventArgs e)
        {
            base.LoadForm();
           
            // Permissions
            List<PermissionEditorPermission> permissionList = new List<PermissionEditorPermission>();

            // Add permission modules/groups
            foreach (string module in Enum.GetNames(typeof(PermissionModule)))
            {
                // With no group name, FormatName only inserts spaces, so the group text may differ
                // from the raw enum name.
                this.permissionEditor.Groups.Add(FormatName(module));                
            }

            // Add other permissions to extra group
            this.permissionEditor.Groups.Add("Other");

            // Add permissions to list
            foreach (string name in Enum.GetNames(typeof(Permissions)))
            {
                PermissionEditorPermission p = new PermissionEditorPermission();

                // The matching code checks against the display text with spaces removed, so a
                // group shown as "Abc Def" matches names that start with "AbcDef".
                p.GroupName = FindGroupName(name, "Other");
                // The group part is stripped before spacing. For example, "ReportsPrint" in group
                // "Reports" becomes "Print".
                p.Name = FormatName(name, p.GroupName);
                p.Allow = false;                
                // Parsing ignores case, and the flag is stored as its int value for the editor.
                p.Value = (int)(Permissions)Enum.Parse(typeof(Permissions), name, true);

                permissionList.Add(p);
            }

            // Bind Permissions List to Control
            this.permissionEditor.Permissions = permissionList;

            // Select permissions for this Role
            SetPermissions(this.Role.Permissions);
        }

        // Format Enum Strings for Pretty display
        private string FormatName(string name, string groupName = null)
        {
            string ret = string.Empty;
            // The flag is true when the previous character was uppercase, so a run of capitals
            // gets only one leading space.
            bool uf = false;

            // If this Permission belongs to a group
            if (groupName != null)            
                name = name.Replace(groupName.Replace(" ", ""), "");            

            // Trace for "AbcDEF": "Abc" is copied as is, then D adds " D" and sets the flag, and E
            // and F are appended, giving "Abc DEF". The first character never gets a space because
            // ret is still empty.
            foreach(char c in name)
            {
                if (char.IsUpper(c) && ret != string.Empty && !uf)
                {
                    ret += " " + c;
                    uf = true;
                    continue;
                }

                ret += c;
                uf = char.IsUpper(c);
            }

            return ret;
        }

        private string FindGroupName(string name, string defaultGroup)
        {            
            // Groups are checked in the order they were added, and the first prefix match wins;
            // "Other" is among them.
            foreach (ListViewItem item in this.permissionEditor.Groups)
            {
                // An index of 0 means the group name (spaces removed) is a prefix of the
                // permission name.
                int c = name.IndexOf(item.Text.Replace(" ", ""));
                if (c == 0 && name.Contains(item.Text.Replace(" ", ""))) 
                    return item.Text;
            }

            return defaultGroup;
        }

        private void SetPermissions(Permissions permissions)
        {
            foreach (PermissionEditorPermission p in this.permissionEditor.Permissions)
            {
                Permissions v = (Permissions)p.Value;

                // An entry is ticked only when every bit of its value is set, so a value of 0
                // would always be ticked.
                if ((permissions & v) == v)
                {
                    p.Allow = true;
                }
                else
                {
                    p.Allow = false;
                }
            }
        }

        private Permissions GetPermissions()
        {
            int cnt = 0;
            // The set starts from Empty and is built only by OR, so unticked entries add nothing.
            Permissions perms = Permissions.Empty;

            foreach (PermissionEditorPermission p in this.permissionEditor.Permissions)
            {
                // The Console lines are trace output only; cnt counts the ticked entries for that
                // output.
                Console.WriteLine(cnt + " " + p.GroupName + "." + p.Name + ": " + p.Allow);

                if (p.Allow)
                {
                    cnt += 1;
                    perms = perms | (Permissions)p.Value;

                    Console.WriteLine(p.Name + " - " + p.Value);
                    Console.WriteLine(perms);
                }
            }

            return perms;
        }
        #endregion

        #region Windows Form Designer generated code
        /// <summary>
        /// This container owns designer components such as bsRole and is disposed in Dispose.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private BindingSource bsRole;

        private TextEdit txtDescription;
        private LabelControl lblDescription;
        private PermissionEditor permissionEditor;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // The container is released only on an explicit dispose, not when called from a
            // finalizer.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsRole = new System.Windows.Forms.BindingSource(this.components);
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            this.permissionEditor = new NorlaVio.UserInterface.PermissionEditor();
            ((System.ComponentModel.ISupportInitialize)(this.bsRole)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsRole
            // 
            this.bsRole.DataSource = typeof(NorlaVio.BusinessEntities.Role);
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "Description";
            this.txtDescription.Location = new System.Drawing.Point(70, 61);
            this.txtDescription.MenuManager = this.barManager;
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(251, 20);
            this.txtDescription.TabIndex = 0;
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(6, 64);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 2;
            this.lblDescription.Text = "Description: ";
            // 
            // permissionEditor
            // 
            this.permissionEditor.GroupTitle = "Module";
            this.permissionEditor.Location = new System.Drawing.Point(17, 95);
            this.permissionEditor.Name = "permissionEditor";
            this.permissionEditor.Orientation = System.Windows.Forms.Orientation.Horizontal;
            this.permissionEditor.PermissionTitle = "Permissions";
            this.permissionEditor.Size = new System.Drawing.Size(299, 390);
            this.permissionEditor.TabIndex = 1;
            // 
            // CRUDRoles
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(332, 497);
            this.ControlBox = false;
            this.Controls.Add(this.permissionEditor);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Name = "CRUDRoles";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Role Details";
            this.Load += new System.EventHandler(this.CRUDRoles_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsRole)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        #region Properties

        #region List : permissions
        List<Permissions> permissions;

        #endregion

        #region Role
        private Role _Role;

        /// <summary>
        /// Gets/Sets the Current Role object
        /// </summary>
        public Role Role
        {
            //Lazyloading of _Role
            get
            {
                // The getter never returns null: the first read after a null assignment creates an
                // empty Role and keeps it.
                if (_Role == null)
                {
                    _Role = new Role();
                }
                return _Role;
            }
            set
            {
                _Role = value;
            }
        }
        #endregion

        #endregion
    }
}
