/*
 * Edits one task record in a form. The constructors record a task ID and optional job, equipment
 * or project IDs, and on load RefreshData fetches the task and every lookup list into the binding
 * sources. Any non-zero preset IDs are then copied onto the task before BindDataToControls fills
 * the editors. Saving runs SetEndDate and GetDataFromControls to copy the editors back into the
 * task before it is persisted, and it may also add a note to the task's job. A separate button
 * turns the task's dates into an all-day booking for its project or job.
 */
using System;
using DevExpress.XtraEditors;
using System.Windows.Forms;
using System.Collections.Generic; 
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDTask : BaseCRUD
    {
        #region Fields
        /// <summary>
        /// Preset IDs from the constructors, where zero means not supplied; CRUDTask_Load copies
        /// only the non-zero ones onto the task.
        /// </summary>
        int JobID, ProjectID, EquipID;
        Task _Task;
        /// <summary>
        /// Reading this property never yields null: if nothing was assigned, or RefreshData stored
        /// a null lookup result, the next read creates and keeps an empty Task.
        /// </summary>
        public Task Task
        {
            get
            {
                if (_Task == null)
                {
                    _Task = new Task();
                }
                return _Task;
            }

            set
            {
                _Task = value;
            }
        }
        /// <summary>
        /// Preference row 1, loaded in RefreshData; its TaskUpdatesJob flag decides whether saving
        /// also edits the task's job.
        /// </summary>
        Job_Pref jobPrefs;
        List<Job> jobs;
        List<Project> projects;
        List<Employee> employees;
        List<TaskType> taskTypes;
        List<TaskStatuses> taskStatuses;
        List<Equipment> equipments;
        List<GLAccount> glAccounts;
        List<StockItem> stocks;
        #endregion

        #region Constructors
        public CRUDTask(int id)
        {
            InitializeComponent();
            // RefreshData passes this value to Tasks.FindByID to load the task the form edits.
            u = id;
        }

        /// <summary>
        /// The job and equipment IDs are applied after RefreshData, so when non-zero they override
        /// what the stored task holds.
        /// </summary>
        public CRUDTask(int id, int jobID, int equipID)
        {
            InitializeComponent();
            u = id;
            JobID = jobID;
            EquipID = equipID;
        }

        /// <summary>
        /// Opens a new task under a project; a non-zero ProjectID also makes SetEndDate add a day
        /// rather than an hour.
        /// </summary>
        public CRUDTask(Project proj)
        {
            InitializeComponent();
            u = 0;
            ProjectID = proj.ID;
        }
        #endregion

        #region Methods
        private void CRUDTask_Load(object sender, EventArgs e)
        {
            // RefreshData must run first because it replaces Task, so presets applied before it
            // would be lost.
            RefreshData();
            if (JobID != 0)
            {
                Task.JobID = JobID;
            }


            if (ProjectID != 0)
            {
                Task.ProjectID = ProjectID;
            }

            if (EquipID != 0)
            {
                Task.EquipID = EquipID;
            }

            // Binding runs after the presets so the editors show the preset job, project and
            // equipment.
            BindDataToControls();
            ShowParts();
            //If new Task, set start date and default Task num
            if (Task.ID == 0)
            {
                if (ProjectID !=0)
                {
                    // The start starts at DateTime.MinValue so that any task's end beats it; with
                    // tasks ending on day 3 and day 5, the start becomes day 5. Each assignment
                    // fires the EditValueChanged handler, which runs SetEndDate. The task number
                    // becomes the TaskNum of whichever task comes last in the list, plus one. With
                    // no tasks, the start stays at MinValue and the number keeps its bound value.
                    List<Task> tasks = Tasks.FindBy(NorlaVio.BusinessEntities.Constants.TaskFields.ProjectID, ProjectID);
                    dateStartDateTime.DateTime = DateTime.MinValue;
                    foreach (Task t in tasks)
                    {
                        if (dateStartDateTime.DateTime < t.EndDateTime)
                        {
                            dateStartDateTime.DateTime = t.EndDateTime;
                        }
                        spinTaskNum.Value = t.TaskNum +1;
                    }
                }
                else
                {
                    dateStartDateTime.DateTime = DateTime.Now;
                }
                // Status and type ID 1 replace whatever binding put there, but only for new tasks.
                xcbTaskStatus.EditValue = 1;
                xcbTaskType.EditValue = 1; // default option
                // New tasks open with every editor writable.
                LockControls(false);
            }
            else
            {
                // Only tasks that already exist are audited on opening.
                Utils.UpdateAudit("Open CRUD Task: " + Task.Details);
            }
        }

        /// <summary>
        /// Loads the task, every lookup list, only the active stock items and preference row 1,
        /// then hands each list to its binding source so the lookup editors can turn stored IDs
        /// into display text. It replaces Task outright, so any values already copied into the old
        /// object are dropped.
        /// </summary>
        public override void RefreshData()
        {
            Task = Tasks.FindByID(u);
            jobs = Jobs.Find();
            projects = Projects.Find();
            employees = Employees.Find();
            taskTypes = TaskTypes.Find();
            taskStatuses = TaskStatus.Find();
            equipments = Equipments.Find();
            glAccounts = GLAccounts.Find();
            stocks = StockItems.FindBy(NorlaVio.BusinessEntities.Constants.StockItemFields.IsActive, "=", true);
            jobPrefs = Job_Prefs.FindByID(1);
            bsTask.DataSource = Task;
            bsJobs.DataSource = jobs;
            bsProjects.DataSource = projects;
            bsEmployee.DataSource = employees;
            bsTaskType.DataSource = taskTypes;
            bsTaskStatuses.DataSource = taskStatuses;
            bsEquipment.DataSource = equipments;
            bsGLAccounts.DataSource = glAccounts;
            bsStocks.DataSource = stocks;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.AddRecord();
            // Opens a separate form for a new task; the local named Task hides the property inside
            // this method.
            CRUDTask Task = new CRUDTask(0);
            Task.Show();
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.EditRecord();
            // The audit text uses the task's stored job and task numbers, not the editors.
            Utils.UpdateAudit("Edit Task: " + Task.JobNum + " " + Task.TaskNum);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.DeleteRecord();
            // base.DeleteRecord runs before the user confirms. After Yes, the form closes whether
            // or not the delete succeeded, but the audit is written only on success.
            if (XtraMessageBox.Show("Are you sure you want to delete this Task?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (Tasks.Delete(Task))
                {
                    Utils.UpdateAudit("DELETE Task: " + Task.JobNum + "-" +  Task.TaskNum);
                }
                base.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // SetEndDate runs first so the end the user sees is after the start before the editors
            // are copied into the task.
            SetEndDate();
            GetDataFromControls();
            // A local is needed because a property can't be passed by ref; anything Save assigns
            // stays in this local, which the rest of the method reads.
            Task task = Task;
            if (Tasks.Save(ref task))
            {
                Utils.UpdateAudit("Save task: " + task.JobNum + " " + task.TaskNum);
            }

            // This runs whether or not the task save succeeded. The IndexOf check adds "Refer
            // Tasks" to a job's notes only once, so saving again leaves the notes alone.
            if (jobPrefs.TaskUpdatesJob)
            {
                Job job = Jobs.FindByID(task.JobID);
                if (job != null)
                {
                    if (job.JobNotes.IndexOf("Refer Tasks", 0) == -1)
                    {
                        job.JobNotes = job.JobNotes + "\n Refer Tasks";
                        Jobs.Save(ref job);
                    }
                }
            }

            base.Save();
        }


        /// <summary>
        /// Every listed editor gets the same ReadOnly value, and then the base class handles its
        /// own controls.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            spinTaskNum.Properties.ReadOnly = boolLock;
            xcbJobNum.Properties.ReadOnly = boolLock;
            xcbProjects.Properties.ReadOnly = boolLock;
            txtDetails.Properties.ReadOnly = boolLock;
            dateStartDateTime.Properties.ReadOnly = boolLock;
            dateEndDateTime.Properties.ReadOnly = boolLock;
            spinDuration.Properties.ReadOnly = boolLock;
            xcbEmployee.Properties.ReadOnly = boolLock;
            xcbTaskType.Properties.ReadOnly = boolLock;
            xcbTaskStatus.Properties.ReadOnly = boolLock;
            xcbEquipment.Properties.ReadOnly = boolLock;
            txtTaskContact.Properties.ReadOnly = boolLock;
            chkPartsRequired.Properties.ReadOnly = boolLock;
            datePartsOrdered.Properties.ReadOnly = boolLock;
            datePartsReceived.Properties.ReadOnly = boolLock;
            chkCharge.Properties.ReadOnly = boolLock;
            xcbGLAccount.Properties.ReadOnly = boolLock;
            chkInvoiced.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        /// <summary>
        /// Setting chkPartsRequired.Checked fires its CheckedChanged handler, which also sets the
        /// parts group's visibility.
        /// </summary>
        protected override void BindDataToControls()
        {
            Task.ID = Task.ID;
            Task.ItemID = Task.ItemID;
            Task.JobID = Task.JobID;
            spinTaskNum.Value = Task.TaskNum;
            xcbJobNum.EditValue = Task.JobID;
            xcbProjects.EditValue = Task.ProjectID;
            txtDetails.Text = Task.Details;
            dateStartDateTime.EditValue = Task.StartDateTime;
            dateEndDateTime.EditValue = Task.EndDateTime;
            // SpinEdit.Value is decimal, hence the conversion.
            spinDuration.Value = Convert.ToDecimal(Task.Duration);
            xcbEmployee.EditValue = Task.EmpID;
            xcbTaskType.EditValue = Task.TaskType;
            xcbTaskStatus.EditValue = Task.TaskStatus;
            xcbEquipment.EditValue = Task.EquipID;
            txtTaskContact.Text = Task.TaskContact;
            chkPartsRequired.Checked = Task.PartsRequired;
            if (Task.PartsRequired)
            {
                grpParts.Visible = true;
            }
            datePartsOrdered.EditValue = Task.PartsOrdered;
            datePartsReceived.EditValue = Task.PartsReceived;
            chkCharge.Checked = Task.Charge;
            xcbGLAccount.EditValue = Task.GLAccount;
            chkInvoiced.Checked = Task.Invoiced;
            base.BindDataToControls();

        }

        /// <summary>
        /// The reverse of BindDataToControls. Convert turns a null EditValue into 0 for the ID
        /// fields and into DateTime.MinValue for the date fields, so an empty lookup or date is
        /// stored as those values.
        /// </summary>
        protected override void GetDataFromControls()
        {
            Task.TaskNum = Convert.ToInt32(spinTaskNum.Value);
            Task.JobID = Convert.ToInt32(xcbJobNum.EditValue);
            Task.ProjectID = Convert.ToInt32(xcbProjects.EditValue);
            Task.Details = txtDetails.Text;
            Task.StartDateTime = Convert.ToDateTime(dateStartDateTime.EditValue);
            Task.EndDateTime = Convert.ToDateTime(dateEndDateTime.EditValue);
            Task.Duration = Convert.ToDecimal(spinDuration.Value);
            Task.EmpID = Convert.ToInt32(xcbEmployee.EditValue);
            Task.TaskType = Convert.ToInt32(xcbTaskType.EditValue);
            Task.TaskStatus = Convert.ToInt32(xcbTaskStatus.EditValue);
            Task.EquipID = Convert.ToInt32(xcbEquipment.EditValue);
            Task.TaskContact = txtTaskContact.Text;
            Task.PartsRequired = Convert.ToBoolean(chkPartsRequired.Checked);
            Task.PartsOrdered = Convert.ToDateTime(datePartsOrdered.EditValue);
            Task.PartsReceived = Convert.ToDateTime(datePartsReceived.EditValue);
            Task.Charge = Convert.ToBoolean(chkCharge.Checked);
            Task.GLAccount = Convert.ToInt32(xcbGLAccount.EditValue);
            Task.Invoiced = Convert.ToBoolean(chkInvoiced.Checked);
            base.GetDataFromControls();
        }
       #endregion

        #region Event Handlers
        /// <summary>
        /// Keeps the parts group's visibility in step with the checkbox.
        /// </summary>
        private void chkPartsRequired_CheckedChanged(object sender, EventArgs e)
        {
            if (chkPartsRequired.Checked)
            {
                grpParts.Visible = true;
            }
            else
            {
                grpParts.Visible = false;
            }
        }

        /// <summary>
        /// The parts group is only ever shown here; when PartsRequired is false, the visibility set
        /// earlier stays as it is.
        /// </summary>
        private void ShowParts()
        {
            if (Task.PartsRequired)
            {
                chkPartsRequired.Checked = true;
                grpParts.Visible = true;
            }
        }

        private void btnScheduleTask_Click(object sender, EventArgs e)
        {
            // Both stored dates must be later than the same day three months back (for example, on
            // the 20th, the cutoff is the 20th three months earlier), and the start must not be
            // after the end. These checks read the Task object, while the booking times below come
            // from the editors.
            if (Task.StartDateTime > DateTime.Today.AddMonths(-3))
            {
                if (Task.EndDateTime > DateTime.Today.AddMonths(-3))
                {
                    if (Task.StartDateTime <= Task.EndDateTime)
                    {
                        ProjectBooking projBooking = new ProjectBooking();
                        // A project takes precedence whenever its lookup shows text; otherwise the
                        // job is used, and if no job is found the method returns after a message.
                        // EventType and Label hold 0 and 1 for projects and 1 and 2 for jobs.
                        if (!string.IsNullOrWhiteSpace(xcbProjects.Text))
                        {
                            Project proj = Projects.FindByID(Convert.ToInt32(xcbProjects.EditValue));
                            projBooking.CustomerID = proj.ClientID;
                            projBooking.Description = proj.Description;
                            projBooking.JobID = proj.ID;
                            projBooking.ResourceID = proj.ID;
                            projBooking.Subject = proj.ProjectNum;
                            projBooking.EventType = 0; //project
                            projBooking.Label = 1;
                        }
                        else
                        {
                            Job job = Jobs.FindByID(Convert.ToInt32(xcbJobNum.EditValue));
                            if (job == null)
                            {
                                XtraMessageBox.Show("This task needs a project or job to be scheduled", "Small problem");
                                return;
                            }
                            projBooking.CustomerID = job.ClientID;
                            projBooking.Description = job.Descrip;
                            projBooking.JobID = job.ID;
                            projBooking.ResourceID = job.ID;
                            projBooking.Subject = job.JobNum;
                            projBooking.EventType = 1; //job
                            projBooking.Label = 2;
                        }
                        projBooking.AllDay = true;
                        projBooking.Employee = xcbEmployee.Text.Trim();
                        // Each time is built by formatting the editor's date with
                        // ToShortDateString, appending a time string and parsing it back with
                        // Convert.ToDateTime, so both steps use the current culture. The end
                        // parses to 11:59:59 on the end day, and the start to 00:00:01 on the
                        // start day.
                        string sDate = dateEndDateTime.DateTime.Date.ToShortDateString();
                        string sString = " 11:59:59.000";
                        projBooking.EndTime = Convert.ToDateTime(sDate + sString);
                        projBooking.Location = string.Empty;
                        projBooking.RecurrenceInfo = string.Empty;
                        projBooking.ReminderInfo = string.Empty;
                        sDate = dateStartDateTime.DateTime.Date.ToShortDateString();
                        sString = " 00:00:01.000";
                        projBooking.StartTime = Convert.ToDateTime(sDate + sString);
                        projBooking.Status = 1;
                        projBooking.Updated = DateTime.Now;
                        ProjectBookings.Save(ref projBooking);
                        // The audit records the task number taken from the Task object.
                        Utils.UpdateAudit("Schedule Project: " + Task.TaskNum);
                        XtraMessageBox.Show("This task has been successfully scheduled!");
                    }
                    else
                    {
                        XtraMessageBox.Show("This task does not have suitable start/end dates to be scheduled", "Small problem");
                    }
                }
                else
                {
                    XtraMessageBox.Show("This task does not have suitable start/end dates to be scheduled", "Small problem");
                }
            }
            else
            {
                XtraMessageBox.Show("This task does not have suitable start/end dates to be scheduled", "Small problem");
            }
        }

        /// <summary>
        /// This runs each time the stock popup closes and adds the lookup's current text to the
        /// details: empty details are replaced, otherwise "Check pump" becomes "Check pump" plus a
        /// new line plus the stock description.
        /// </summary>
        private void xcbStock_Closed(object sender, DevExpress.XtraEditors.Controls.ClosedEventArgs e)
        {
            if (string.IsNullOrWhiteSpace(txtDetails.Text))
            {
                txtDetails.Text = xcbStock.Text;
            }
            else 
            {
                txtDetails.Text = txtDetails.Text + Environment.NewLine + xcbStock.Text;
            }
        }

        private void xcbProjects_Closed(object sender, DevExpress.XtraEditors.Controls.ClosedEventArgs e)
        {
            // The GL account is filled only when its lookup shows no text, using the chosen
            // project's hidden GLCode column; a null value converts to 0.
            if (string.IsNullOrWhiteSpace(xcbGLAccount.Text))
            {
                xcbGLAccount.EditValue = Convert.ToInt32(xcbProjects.GetColumnValue("GLCode"));
            }
        }

        private void dateStartDateTime_EditValueChanged(object sender, EventArgs e)
        {
            SetEndDate();
        }

        /// <summary>
        /// The end moves only when it is not after the start. Project tasks get start plus one day
        /// and other tasks start plus one hour, so a start of 9:00 with an end of 8:00 gives 10:00.
        /// An end that is already later is left as it is.
        /// </summary>
        private void SetEndDate()
        {
            if ((dateEndDateTime.DateTime <= dateStartDateTime.DateTime))
            {
                if (ProjectID > 0)
                {
                    dateEndDateTime.DateTime = dateStartDateTime.DateTime.AddDays(1);
                }
                else
                {
                    dateEndDateTime.DateTime = dateStartDateTime.DateTime.AddHours(1);
                }
            }
        }
        #endregion
    }
}
