/*
 * Shows one audit log entry in read-only form. The constructor keeps the record id, and Load calls
 * the inherited LoadForm, then hides the add, edit, delete and save bar buttons. RefreshData and
 * BindDataToControls override BaseCRUD members: the first fetches the entry by that id along with
 * the employee list, and the second copies the entry's fields into the editors.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    public partial class CRUDAuditLog : BaseCRUD
    {
        private AuditLog _AuditLog;
        private List<Employee> employees;
        
        public AuditLog AuditLog
        {
            get {
                // If FindByID ever stores null here, readers get a new empty entry instead, so
                // BindDataToControls never dereferences null.
                if (_AuditLog == null) { _AuditLog = new AuditLog(); }
                return _AuditLog;
            }
            set { _AuditLog = value; }
        }

        public CRUDAuditLog(int id)
        {
            InitializeComponent();
            // recordID is inherited and is the key RefreshData passes to AuditLogs.FindByID.
            this.recordID = id;
        }

        private void CRUDAuditLog_Load(object sender, EventArgs e)
        {
            LoadForm();
            btnAdd.Visibility = BarItemVisibility.Never;
            btnEdit.Visibility = BarItemVisibility.Never;
            btnDelete.Visibility = BarItemVisibility.Never;
            btnSave.Visibility = BarItemVisibility.Never;
        }

        public override void RefreshData()
        {
            AuditLog = AuditLogs.FindByID(recordID);
            employees = Employees.Find();
            bsAuditLog.DataSource = AuditLog;
            bsEmployees.DataSource = employees;
        }

        protected override void BindDataToControls()
        {
            spinID.EditValue = AuditLog.ID;
            dateActivityDate.EditValue = AuditLog.ActivityDate;
            // The same ActivityDate value feeds both editors; timeActivity's "t" format shows only
            // its time part.
            timeActivity.EditValue = AuditLog.ActivityDate;
            txtActivityType.Text = AuditLog.ActivityType;
            // The lookup matches EmpID against the employees' ID column to display their AKA, so
            // it stays blank until bsEmployees holds the employee list.
            xcbEmployees.EditValue = AuditLog.EmpID;
            spinWSID.EditValue = AuditLog.WSID;

            base.BindDataToControls();
        }


    }
}
