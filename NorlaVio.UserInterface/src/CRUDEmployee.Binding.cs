/*
 * Lets a user view, edit, create and delete one employee record in a form. RefreshData loads the
 * employee chosen by the id in u, plus that employee's related records and the lookup lists, and
 * hands them to the form's binding sources. BindDataToControls copies the employee's fields into
 * the editors and LockControls switches editing on or off. On Save, GetDataFromControls copies the
 * editors back into the shared Employee object before it is persisted. Delete runs a chain of
 * checks before it removes the record, and other buttons open notification dialogs or shell links
 * to contact the employee.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Drawing2D;

using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.UserInterface;
using DevExpress.XtraEditors;

namespace NorlaVio
{
    public partial class CRUDEmployee : BaseCRUD
    {

        #region User methods

        /// <summary>
        /// Reloads every field the form binds to, then points each binding source at the fresh
        /// lists. Employee, Training and Licenses are looked up by the id in u. The later
        /// per-employee queries use Employee.ID, so the employee lookup has to come first. The
        /// lookup lists (crews, departments and the others) are loaded in full with no filter.
        /// </summary>
        public override void RefreshData()
        {
            //Refresh local variables
            Employee = Employees.FindByID(u);
            // Training is filtered on TrainingFields.EmpID using the employee id u.
            Training = Trainings.FindBy(TrainingFields.EmpID, u);
            Licenses = NorlaVio.BusinessLogicLayer.Licenses.FindBy(LicensesFields.EmpID, u);
            // These per-employee queries read Employee.ID from the record loaded above rather than
            // from u.
            certifications = Certifications.FindBy(CertificationFields.EmployeeID, Employee.ID);
            timesheets = TimeSheets.FindBy(TimeSheetFields.EmployeeID, Employee.ID);
            docs = BusinessLogicLayer.DocManagement.ShortFindBy(DocManagementFields.EmployeeID, Employee.ID);
            rosters = Rosters.FindBy(RosterFields.EmployeeID, Employee.ID);
            // Notifications are matched on the employee's FullName text, not on an id, so a
            // renamed employee no longer matches earlier notifications stored under the old name.
            notifications = Notifications.FindBy(NotificationFields.NotificationTo, Employee.FullName);
            incidents = Incidents.FindBy(IncidentFields.PersonID, Employee.ID);
            // Each Find() call from here on returns the whole table. These lists feed the combo
            // boxes and lookups, not the employee's own rows.
            crews = NorlaVio.BusinessLogicLayer.Crews.Find();
            departments = Departments.Find();
            suppliers = Suppliers.Find();
            sops = SOPs.Find();
            roles = Roles.Find();
            // The supervisor list is every employee, so an employee can be picked as their own
            // supervisor.
            supervisors = Employees.Find();
            jobs = Jobs.Find();
            equipment = Equipments.Find();
            projects = Projects.Find();
            docTypes = DocTypes.Find();
            docCategories = DocCategorys.Find();
            // empChargeRates is kept so BindDataToControls can name the rate labels from it. Its
            // order decides which rate label each name lands on.
            empChargeRates = EmployeeChargeRates.Find();
            shifts = Shifts.Find();
            certGroups = CertificationGroups.Find();
            certTypes = CertificationTypes.Find();
            certCats = CertificationCategorys.Find();
            incidentCats = IncidentCategories.Find();
            incidentStatus = IncidentStatuses.Find();
            incidentTypes = IncidentTypes.Find();
            injuryTypes = InjuryTypes.Find();
            injuryResponses = InjuryResponses.Find();
            injuryBodyParts = InjuryBodyParts.Find();

            //Update binding datasources
            bsEmployee.DataSource = Employee;
            // Binding sources are reassigned after all queries finish, so the grids never show a
            // mix of old and new data.
            bsTraining.DataSource = Training;
            bsIncidents.DataSource = incidents;
            bsLicenses.DataSource = Licenses;
            bsSupervisors.DataSource = supervisors;
            bsCrews.DataSource = crews;
            bsDepartments.DataSource = departments;
            bsSuppliers.DataSource = suppliers;
            bsSOPs.DataSource = sops;
            bsRoles.DataSource = roles;
            bsJobs.DataSource = jobs;
            bsEquipment.DataSource = equipment;
            bsTimesheets.DataSource = timesheets;
            bsDocs.DataSource = docs;
            bsProjects.DataSource = projects;
            bsDocType.DataSource = docTypes;
            bsDocCategory.DataSource = docCategories;
            bsRosters.DataSource = rosters;
            bsShifts.DataSource = shifts;
            bsNotifications.DataSource = notifications;
            bsCertifications.DataSource = certifications;
            bsCertGroups.DataSource = certGroups;
            bsCertTypes.DataSource = certTypes;
            bsCertCats.DataSource = certCats;

            // The incident and injury lookup lists bind to their own sources, separate from
            // bsIncidents, which holds this employee's incidents.
            bsIncidentCategory.DataSource = incidentCats;
            bsIncidentStatus.DataSource = incidentStatus;
            bsIncidentType.DataSource = incidentTypes;
            bsInjuryType.DataSource = injuryTypes;
            bsInjuryResponse.DataSource = injuryResponses;
            bsBodyParts.DataSource = injuryBodyParts;
        }

        #endregion 

        #region Overridden base methods

        /// <summary>
        /// Add Button Clicked
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Runs the base add logic, then opens a second, non-modal CRUDEmployee built with 0.
            // This form stays open beside it.
            base.AddRecord();

            CRUDEmployee frmCRUDEmployee = new CRUDEmployee(0);
            frmCRUDEmployee.Show();

        }

        /// <summary>
        /// Edit Button Clicked
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The audit entry uses the AKA already loaded, because edits have not been read from
            // the controls yet.
            base.EditRecord();
            Utils.UpdateAudit("Edit Employee " + Employee.AKA);
        }

        /// <summary>
        /// Delete Button Clicked
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The base delete logic runs before any check below. After it, deletion goes ahead
            // only if the employee has no timesheets and no licences, is not the protected record,
            // and the user answers Yes.
            base.DeleteRecord();
            List<NorlaVio.BusinessEntities.TimeSheet> items = new List<NorlaVio.BusinessEntities.TimeSheet>();
            // Timesheets and licences are queried fresh from the store by u, not taken from the
            // lists loaded in RefreshData.
            items = NorlaVio.BusinessLogicLayer.TimeSheets.FindBy(NorlaVio.BusinessEntities.Constants.TimeSheetFields.EmployeeID, u);

            if (items.Count <= 0)
            {
                List<NorlaVio.BusinessEntities.Licenses> licenses = new List<NorlaVio.BusinessEntities.Licenses>();
                licenses = NorlaVio.BusinessLogicLayer.Licenses.FindBy(NorlaVio.BusinessEntities.Constants.LicensesFields.EmpID, u);
                if (licenses.Count <= 0)
                {
                    NorlaVio.BusinessEntities.Employee env = NorlaVio.BusinessLogicLayer.Employees.FindByID(u);
                    // A record whose EmpCode equals this literal is refused with a message. The
                    // existing comment marks it as the system administrator.
                    if (env.EmpCode != "ABC")//system administrator
                    {
                        // Button2 (No) is the default, so pressing Enter cancels. Answering No
                        // leaves the method and keeps the form open.
                        if (XtraMessageBox.Show("Are you sure you want to delete this Employee?",
                                       "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                        {
                            // The audit entry is written only when Delete reports success. The
                            // form closes whether or not the delete worked.
                            bool blnRes = NorlaVio.BusinessLogicLayer.Employees.Delete(env);
                            if (blnRes == true)
                            { NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("DELETE Employee: " + env.AKA); }
                            this.CloseForm();
                            return;
                        }
                    }
                    else { XtraMessageBox.Show("You cannot delete the system administrator record", "Invalid Action"); return; }
                }
                else
                {
                    XtraMessageBox.Show("Licenses exist! You cannot delete this employee", "Invalid Action");
                    return;
                }
            }
            else
            {
                // Timesheets are checked before licences, so an employee with both sees only this
                // message.
                XtraMessageBox.Show("Timesheets exist! You cannot delete this employee", "Invalid Action");

            }
        }

        /// <summary>
        /// Save Button Clicked
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Nothing is read or saved unless a role and a gender are chosen. This also ensures
            // grpSex.EditValue is set before GetDataFromControls calls ToString on it.
            if (CheckMandatory())
            {

                // Controls are copied into Employee first. That means a blank code box has already
                // cleared EmpCode, and CreateEmpCode then works from the updated employee fields.
                GetDataFromControls();
                if (string.IsNullOrWhiteSpace(txtEmpCode.Text))
                {
                    Employee.EmpCode = NorlaVio.BusinessLogicLayer.Employees.CreateEmpCode(Employee);
                }
                // Save takes the employee by ref, so it goes through a local copy of the
                // reference. Only a successful save writes the audit entry, and the form closes
                // whether or not the save succeeded.
                NorlaVio.BusinessEntities.Employee employeeToSave = Employee;
                if (Employees.Save(ref employeeToSave))
                {
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Saved  Employee: " + Employee.AKA);
                }
                this.CloseForm();
            }
        }

        /// <summary>
        /// Lock/Unlock data capture controls
        /// </summary>
        /// <param name="boolLock"></param>
        protected override void LockControls(bool boolLock)
        {

            // Passing true makes the editors read-only and passing false allows editing. The group
            // boxes below use Enabled = !boolLock instead, which locks every control inside them
            // at once.
            txtEmpCode.Properties.ReadOnly = boolLock;
            txtSurname.Properties.ReadOnly = boolLock;
            txtFirstNames.Properties.ReadOnly = boolLock;
            txtAKA.Properties.ReadOnly = boolLock;
            txtEmail.Properties.ReadOnly = boolLock;
            txtMobile.Properties.ReadOnly = boolLock;
            txtHome.Properties.ReadOnly = boolLock;
            txtFax.Properties.ReadOnly = boolLock;
            picPhoto.Properties.ReadOnly = boolLock;
            chkActive.Properties.ReadOnly = boolLock;

            txtSkype.Properties.ReadOnly = boolLock;
            txtTwitter.Properties.ReadOnly = boolLock;
            txtFacebook.Properties.ReadOnly = boolLock;
            txtLinkedIn.Properties.ReadOnly = boolLock;


            grpSex.Properties.ReadOnly = boolLock;
            dateDoB.Properties.ReadOnly = boolLock;
            dateStartDate.Properties.ReadOnly = boolLock;
            dateEndDate.Properties.ReadOnly = boolLock;
            txtPassword.Properties.ReadOnly = boolLock;
            spinSecurityLevel.Properties.ReadOnly = boolLock;

            xcbDepartments.Properties.ReadOnly = boolLock;
            xcbSupervisors.Properties.ReadOnly = boolLock;
            xcbEmployers.Properties.ReadOnly = boolLock;
            xcbCrews.Properties.ReadOnly = boolLock;
            xcbRole.Properties.ReadOnly = boolLock;

            txtAddress.Properties.ReadOnly = boolLock;
            txtSuburb.Properties.ReadOnly = boolLock;
            txtPostCode.Properties.ReadOnly = boolLock;

            txtPostalAddress.Properties.ReadOnly = boolLock;
            txtPostalSuburb.Properties.ReadOnly = boolLock;
            txtPostalPostCode.Properties.ReadOnly = boolLock;

            // Accomodataion
            grpAccomodation.Enabled = !boolLock;

            // Company Vehicle / Mobile Alowance
            grpMV.Enabled = !boolLock;
            // List of Accomodation & Vehicles
            chkCarHire.Properties.ReadOnly = boolLock;
            // These benefit check boxes are locked one by one, in addition to the groups disabled
            // above.
            chkCleaner.Properties.ReadOnly = boolLock;
            chkElectricity.Properties.ReadOnly = boolLock;
            chkFuelCard.Properties.ReadOnly = boolLock;
            chkGardener.Properties.ReadOnly = boolLock;
            chkLaptop.Properties.ReadOnly = boolLock;
            chkMobile.Properties.ReadOnly = boolLock;
            chkOther.Properties.ReadOnly = boolLock;
            chkRent.Properties.ReadOnly = boolLock;
            chkWater.Properties.ReadOnly = boolLock;
            // Other benefit
            txtOtherBenefit.Properties.ReadOnly = boolLock;
            // Rates
            txtChargeRate1.Properties.ReadOnly = boolLock;
            // The eight charge rates and the cost rate are locked together. btnGetChargeRates is
            // hidden below so rates cannot be refilled while locked.
            txtChargeRate2.Properties.ReadOnly = boolLock;
            txtChargeRate3.Properties.ReadOnly = boolLock;
            txtChargeRate4.Properties.ReadOnly = boolLock;
            txtChargeRate5.Properties.ReadOnly = boolLock;
            txtChargeRate6.Properties.ReadOnly = boolLock;
            txtChargeRate7.Properties.ReadOnly = boolLock;
            txtChargeRate8.Properties.ReadOnly = boolLock;
            txtCostRate.Properties.ReadOnly = boolLock;
            // Health & Next of Kin
            grpKin.Enabled = !boolLock;
            memoAllergies.Properties.ReadOnly = boolLock;
            memoMeds.Properties.ReadOnly = boolLock;

            // When locked, the action buttons are hidden rather than disabled.
            btnGetChargeRates.Visible = !boolLock;
            btnAddTraining.Visible = !boolLock;
            btnAddLicense.Visible = !boolLock;

            // The base call runs last so the shared toolbar state is set after this form's
            // editors.
            base.LockControls(boolLock);
        }

        /* Bind Data To Controls
         * 
         * */
        protected override void BindDataToControls()
        {
            // Copies each Employee field into its editor. GetDataFromControls reads the same
            // editors back, so a field added here usually needs a matching line there.
            txtEmpCode.Text = Employee.EmpCode;
            txtSurname.Text = Employee.Surname;
            txtFirstNames.Text = Employee.FirstNames;
            txtAKA.Text = Employee.AKA;
            chkActive.Checked = Employee.Active;
            txtEmail.Text = Employee.Email;
            txtMobile.Text = Employee.Mobile;
            txtHome.Text = Employee.Home;
            txtSkype.Text = Employee.Skype;
            txtFacebook.Text = Employee.Facebook;
            txtTwitter.Text = Employee.Twitter;
            txtLinkedIn.Text = Employee.LinkedIn;

            // Picture of employee
            picPhoto.Image = Employee.Photo;

            // The radio group's EditValue is the stored Sex value, and CheckMandatory later tests
            // its SelectedIndex.
            grpSex.EditValue = Employee.Sex;
            dateDoB.EditValue = Employee.DoB;
            dateStartDate.EditValue = Employee.StartDate;
            dateEndDate.EditValue = Employee.EndDate;
            txtTerminationReason.Text = Employee.TerminationReason;
            txtPassword.Text = Employee.Password;
            spinSecurityLevel.EditValue = Employee.SecurityLevel;

            // Department, supervisor, crew and role are assigned by id value. The combo boxes
            // resolve these against the lookup lists bound in RefreshData.
            xcbDepartments.EditValue = Employee.Department;
            xcbSupervisors.EditValue = Employee.Supervisor;
            xcbCrews.EditValue = Employee.Crew;
            xcbRole.EditValue = Employee.RoleID;



            txtAddress.Text = Employee.Address;
            txtPostCode.Text = Employee.PostCode;
            txtSuburb.Text = Employee.Suburb;
            txtPostalAddress.Text = Employee.PostalAddress;
            txtPostalPostCode.Text = Employee.PostalPostCode;
            txtPostalSuburb.Text = Employee.PostalSuburb;

            #region Benefits
            // Rates are written with the current culture's ToString. ParseRate reads them back
            // with the same culture, so the text round-trips.
            txtChargeRate1.Text = Employee.ChargeRate1.ToString();
            txtChargeRate2.Text = Employee.ChargeRate2.ToString();
            txtChargeRate3.Text = Employee.ChargeRate3.ToString();
            txtChargeRate4.Text = Employee.ChargeRate4.ToString();
            txtChargeRate5.Text = Employee.ChargeRate5.ToString();
            txtChargeRate6.Text = Employee.ChargeRate6.ToString();
            txtChargeRate7.Text = Employee.ChargeRate7.ToString();
            txtChargeRate8.Text = Employee.ChargeRate8.ToString();
            txtCostRate.Text = Employee.CostRate.ToString();
            //show the charge rate names in the rate labels

            for (int intRow = 0; intRow < empChargeRates.Count; intRow++)
            {
                // Looks up labels named lblChargeRate1, lblChargeRate2 and so on through all
                // nested controls, and labels each with the charge name plus a colon. For example,
                // with rates named A and B, lblChargeRate1 shows "A:" and lblChargeRate2 shows
                // "B:". A missing label is skipped without error.
                Control[] ctrl = this.Controls.Find("lblChargeRate" + (intRow + 1), true);
                if (ctrl != null && ctrl.Length > 0)
                {
                    ctrl[0].Text = empChargeRates[intRow].ChargeName + ":";
                }
                // The exit test comes after the label is set, so the loop stops once intRow passes
                // 7.
                if (intRow > 7)
                { break; }
            }
            #endregion

            #region Kin
            // Next-of-kin and health fields are bound here but are not listed one by one in
            // LockControls.
            txtNextofKin.Text = Employee.NextOfKin;
            txtKinAddress.Text = Employee.KinAddress;
            txtKinHome.Text = Employee.KinHome;
            txtKinMobile.Text = Employee.KinMobile;
            txtKinWork.Text = Employee.KinWork;
            txtRelationship.Text = Employee.KinRelationship;
            #endregion

            #region Health
            txtDoctor.Text = Employee.Doctor;
            txtDentist.Text = Employee.Dentist;
            txtInsurance.Text = Employee.HealthInsurance;

            memoAllergies.Text = Employee.Allergies;
            memoMeds.Text = Employee.Medications;
            #endregion

            base.BindDataToControls();
        }

        /* Get Data From Controls
         * 
         * */
        protected override void GetDataFromControls()
        {
            // Unlike most fields below, code, surname, first names, email and phone numbers are
            // copied without trimming.
            Employee.EmpCode = txtEmpCode.Text;
            Employee.Surname = txtSurname.Text;
            Employee.FirstNames = txtFirstNames.Text;
            Employee.AKA = txtAKA.Text.Trim();
            // This throws if no gender is selected. btnSave_ItemClick guards against that by
            // calling CheckMandatory first.
            Employee.Sex = grpSex.EditValue.ToString();
            // Date of birth drops its time part, while the start and end dates keep whatever time
            // the editor holds.
            Employee.DoB = dateDoB.DateTime.Date;
            Employee.StartDate = dateStartDate.DateTime;
            Employee.EndDate = dateEndDate.DateTime;
            Employee.Active = Convert.ToBoolean(chkActive.Checked);
            Employee.Password = txtPassword.Text;
            Employee.SecurityLevel = Convert.ToInt32(spinSecurityLevel.Value);
            // Convert.ToInt32 turns a null EditValue into 0, so an empty crew, department or
            // supervisor is stored as 0.
            Employee.Crew = Convert.ToInt32(xcbCrews.EditValue);
            Employee.Department = Convert.ToInt32(xcbDepartments.EditValue);
            Employee.Supervisor = Convert.ToInt32(xcbSupervisors.EditValue);
            Employee.RoleID = Convert.ToInt32(xcbRole.EditValue);

            Employee.Email = txtEmail.Text;
            Employee.Mobile = txtMobile.Text;
            Employee.Home = txtHome.Text;
            Employee.Skype = txtSkype.Text.Trim();
            Employee.Facebook = txtFacebook.Text.Trim();
            Employee.Twitter = txtTwitter.Text.Trim();
            Employee.LinkedIn = txtLinkedIn.Text.Trim();
            Employee.Address = txtAddress.Text.Trim();
            Employee.PostCode = txtPostCode.Text.Trim();
            Employee.Suburb = txtSuburb.Text.Trim();
            Employee.PostalAddress = txtPostalAddress.Text.Trim();
            Employee.PostalSuburb = txtPostalSuburb.Text.Trim();
            Employee.PostalPostCode = txtPostalPostCode.Text.Trim();

            Employee.TerminationReason = txtTerminationReason.Text.Trim();
            Employee.NextOfKin = txtNextofKin.Text.Trim();
            Employee.KinAddress = txtKinAddress.Text.Trim();
            Employee.KinHome = txtKinHome.Text.Trim();
            Employee.KinMobile = txtKinMobile.Text.Trim();
            Employee.KinRelationship = txtRelationship.Text.Trim();
            Employee.KinWork = txtKinWork.Text.Trim();

            Employee.HealthInsurance = txtInsurance.Text.Trim();
            Employee.Doctor = txtDoctor.Text.Trim();
            Employee.Dentist = txtDentist.Text.Trim();

            Employee.Medications = memoMeds.Text.Trim();
            Employee.Allergies = memoAllergies.Text.Trim();

            // A rate box holding empty or non-numeric text keeps the employee's current rate.
            Employee.ChargeRate1 = ParseRate(txtChargeRate1.Text, Employee.ChargeRate1);
            Employee.ChargeRate2 = ParseRate(txtChargeRate2.Text, Employee.ChargeRate2);
            Employee.ChargeRate3 = ParseRate(txtChargeRate3.Text, Employee.ChargeRate3);
            Employee.ChargeRate4 = ParseRate(txtChargeRate4.Text, Employee.ChargeRate4);
            Employee.ChargeRate5 = ParseRate(txtChargeRate5.Text, Employee.ChargeRate5);
            Employee.ChargeRate6 = ParseRate(txtChargeRate6.Text, Employee.ChargeRate6);
            Employee.ChargeRate7 = ParseRate(txtChargeRate7.Text, Employee.ChargeRate7);
            Employee.ChargeRate8 = ParseRate(txtChargeRate8.Text, Employee.ChargeRate8);
            Employee.CostRate = ParseRate(txtCostRate.Text, Employee.CostRate);

            // Stamped with local machine time on every read from the controls, not only when
            // something changed.
            Employee.Updated = DateTime.Now;

            //Permissions: Get vaLues
            Employee.Permissions = GetPermissions();

            // Get Picture of employee - resize

            if (picPhoto.Image != null)
            {
                // The size test reads the picture edit control's dimensions, not the image's. When
                // either one exceeds 103, the image is converted to optimised bytes and back, and
                // the result replaces the displayed image before it is stored.
                if (picPhoto.Size.Height > 103 || picPhoto.Size.Width > 103)
                {
                    byte[] imgBytes = BrideRa.BusinessTier.BusinessLogicLayer.Utils.OptimiseImageToBytes(picPhoto.Image);
                    picPhoto.Image = BrideRa.BusinessTier.BusinessLogicLayer.Utils.byteArrayToImage(imgBytes);
                } 
            }
            // The photo is assigned even when it is null, which clears any stored picture.
            Employee.Photo = picPhoto.Image;

            // The base class finishes after every employee field is set.
            base.GetDataFromControls();
        }

        /// <summary>
        /// Returns the parsed value, or current when the text is not a valid decimal in the current
        /// culture. For example, "12.50" gives 12.50, while "" or "n/a" gives current unchanged.
        /// </summary>
        private static decimal ParseRate(string text, decimal current)
        {
            decimal value;
            return decimal.TryParse(text, out value) ? value : current;
        }

        /// <summary>
        /// Checks the role first and then the gender. At the first failure it shows a message,
        /// moves focus to that control and returns false. It returns true only when both are set.
        /// </summary>
        private bool CheckMandatory()
        {
            if (string.IsNullOrEmpty(xcbRole.Text))
            {
                XtraMessageBox.Show("Please select a Role", "Small problem");
                xcbRole.Focus();
                return false;
            }
            // A SelectedIndex below zero means no radio item is chosen.
            if (grpSex.SelectedIndex < 0)
            {
                XtraMessageBox.Show("Please select a gender", "Small problem");
                grpSex.Focus();
                return false;
            }
            return true;
        }

        #endregion Overridden methods

        #region Events

        /* Build the employee's display name when they have left the control
		 *
		 */
        private void txtFirstNames_Leave(object sender, EventArgs e)
        {
            // Rebuilds AKA as first names, a space, then surname, both trimmed. For example, " Ann
            // " and "Lee" give "Ann Lee". Nothing changes while either box is blank, and any
            // hand-typed AKA is overwritten.
            if (txtFirstNames.Text.Trim() != string.Empty & txtSurname.Text.Trim() != string.Empty)
            {
                txtAKA.Text = string.Format("{0} {1}", txtFirstNames.Text.Trim(), txtSurname.Text.Trim());
            }
        }

        /* Build the employee's display name when they have left the control
		 *
		 */
        private void txtSurname_Leave(object sender, EventArgs e)
        {
            // Mirrors txtFirstNames_Leave, so leaving either box rebuilds AKA once both are
            // filled.
            if (txtFirstNames.Text.Trim() != string.Empty & txtSurname.Text.Trim() != string.Empty)
            {
                txtAKA.Text = string.Format("{0} {1}", txtFirstNames.Text.Trim(), txtSurname.Text.Trim());
            }
        }

        /* Send EMAIL to Employee Email Address
		 * 
		 * 
		 */
        private void btnEmail_Click(object sender, EventArgs e)
        {
            // Opens a modal notification form with the employee's name and email address filled
            // in, and disposes of it once it closes.
            using (CRUDNotification frmNotification = new CRUDNotification(0, 0, "EMAIL", "Email content here...", Employee.AKA, Employee.Email))
            {
                frmNotification.ShowDialog();
            }
        }

        /* Send SMS to Employee Mobile Number
		 * 
		 * 
		 */
        private void btnSMS_Click(object sender, EventArgs e)
        {
            // Same as the email dialog, but with type "SMS" and the mobile number as the
            // destination.
            using (CRUDNotification frmNotification = new CRUDNotification(0, 0, "SMS", "Text message here...", Employee.AKA, Employee.Mobile))
            {
                frmNotification.ShowDialog();
            }
        }

        /* Skype call to the employee
		 */
        private void btnSkype_Click(object sender, EventArgs e)
        {
            // Starts the skype: call URI through the shell, using the Skype text currently in the
            // box. The activity log uses Employee.Skype, the value last bound or saved, and these
            // can differ if the box was edited.
            System.Diagnostics.Process.Start(string.Format("skype:{0}?call", txtSkype.Text));
            Activitys.UpdateActivity(ActivityTypes.USER, NorlaVio.BusinessLogicLayer.GlobalVars.gintUserID, "Skype call to " + Employee.Skype, 0, 0, 0);
        }

        /* Twitter
		 * 
		 */
        private void btnTwitter_Click(object sender, EventArgs e)
        {
            // Launches a twitter: send URI through the shell and logs the activity the same way as
            // the Skype call.
            System.Diagnostics.Process.Start(string.Format("twitter:{0}?send", txtTwitter.Text));
            Activitys.UpdateActivity(ActivityTypes.USER, NorlaVio.BusinessLogicLayer.GlobalVars.gintUserID, "Tweet sent " + Employee.Twitter, 0, 0, 0);
        }

        /* Facebook
		 * 
		 * 
		 */
        private void btnFacebook_Click(object sender, EventArgs e)
        {
        }

        /* Linked-In
		 * 
		 * 
		 */
        private void btnLinkedIn_Click(object sender, EventArgs e)
        {
        }

        /* Reset the charge rates for this employee,
         * based on the employeechargerates table.
         * If there are rates already present the first rate must be zeroed first
         * 
         */
        private void btnGetChargeRates_Click(object sender, EventArgs e)
        {
            // Text that does not parse leaves testRate at 0, so the fill proceeds unless the first
            // rate is a positive number.
            decimal testRate;
            decimal.TryParse(txtChargeRate1.Text, out testRate);
            if (testRate > 0.00M)
            {
                XtraMessageBox.Show("There appear to be rates already entered. Please zero the first rate and re-try", "Small problem");
                return;
            }

            //get the empcharges in grps
            List<BusinessEntities.EmployeeChargeRate> empRates = EmployeeChargeRates.Find();
            // intRow counts from 1 and picks the text box for each rate in list order. For
            // example, with three rates, boxes 1 to 3 are filled and boxes 4 to 8 keep their text.
            short intRow = 1;
            foreach (BusinessEntities.EmployeeChargeRate rate in empRates)
            {
                switch (intRow)
                {
                    case 1:
                        txtChargeRate1.Text = rate.ChargingRate.ToString();
                        break;
                    case 2:
                        txtChargeRate2.Text = rate.ChargingRate.ToString();
                        break;
                    case 3:
                        txtChargeRate3.Text = rate.ChargingRate.ToString();
                        break;
                    case 4:
                        txtChargeRate4.Text = rate.ChargingRate.ToString();
                        break;
                    case 5:
                        txtChargeRate5.Text = rate.ChargingRate.ToString();
                        break;
                    case 6:
                        txtChargeRate6.Text = rate.ChargingRate.ToString();
                        break;
                    case 7:
                        txtChargeRate7.Text = rate.ChargingRate.ToString();
                        break;
                    case 8:
                        txtChargeRate8.Text = rate.ChargingRate.ToString();
                        break;
                    // Rates after the eighth fall through here and are ignored.
                    default:
                        break;
                }
                intRow++;
            }
        }
        #endregion Events

    }
}
