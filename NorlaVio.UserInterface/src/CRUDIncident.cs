/*
 * Backs the incident detail form whose editors are laid out in the designer part. It loads one
 * incident and its lookup lists, moves values between the incident object and the editors, and
 * handles the toolbar actions of its BaseCRUD base. RefreshData fetches the incident through the
 * id given to the constructor and fills the binding sources that the lookup editors read by ID.
 * BindDataToControls copies the incident into the editors, LockControls toggles their read-only
 * state, and GetDataFromControls copies edits back before a save. The state shared by these
 * methods is the Incident property plus the list fields; six person lookups share one employee
 * list and two asset lookups share one equipment list.
 */
#region Using System;
using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;
using System.Data.SqlClient;
using DevExpress.Utils.Menu;
using DevExpress.XtraPrinting;
using DevExpress.XtraReports.UI;
using DevExpress.XtraTab;
using DevExpress.XtraTreeList.Nodes;
#endregion

namespace NorlaVio.UserInterface
{
    public partial class CRUDIncident : NorlaVio.UserInterface.BaseCRUD
    {
        private NorlaVio.BusinessEntities.Incident _Incident;
        /// <summary>
        /// Never returns null. The getter creates an empty incident whenever the backing field is
        /// unset, including after RefreshData stores a null result from FindByID.
        /// </summary>
        public NorlaVio.BusinessEntities.Incident Incident
        {
            get
            {
                if (_Incident == null) { _Incident = new NorlaVio.BusinessEntities.Incident { }; }
                return _Incident;
            }
            set { _Incident = value; }
        }

        /// <summary>
        /// Lookup lists filled by RefreshData. Each list is handed to a binding source so the
        /// matching lookup editor can map a stored ID to its display column.
        /// </summary>
        private List<IncidentCategory> incidentCategories;
        private List<IncidentStatus> incidentStatus;
        private List<IncidentType> incidentTypes;

        private List<InjuryBodyPart> bodyParts;
        private List<InjuryResponse> injuryResponses;
        private List<InjuryType> injuryTypes;

        private List<Employee> employees;
        private List<Equipment> assets;
        private List<Shift> shifts;
        private List<Crew> crews;
        private List<Location> locations;
        private List<Department> departments;
        private List<DamageResponse> damageResponses;
        private List<DamageType> damageTypes;
        private List<Customer> clients;
        private List<NorlaVio.BusinessEntities.CorrectiveActionType> actionTypes; 
        private List<NorlaVio.BusinessEntities.SafetyControlHierarchy> controlTypes;

        /// <summary>
        /// Keeps the incident id in u, which RefreshData later passes to Incidents.FindByID.
        /// btnAdd_ItemClick builds a new form with 0.
        /// </summary>
        public CRUDIncident(int id)
        {
            InitializeComponent();
            u = id;
        }

        private void CRUDIncident_Load(object sender, EventArgs e)
        {
            LoadForm();
            // The code treats ID 0 as an incident with no saved record. For that case the date
            // defaults to today and the reporter defaults to the employee id held in
            // GlobalVars.gintEmpID.
            if (this.Incident.ID == 0)
            {
                dteIncidentDate.DateTime = DateTime.Today;
                xcbReportedBy.EditValue = GlobalVars.gintEmpID;
            }
        }

        /// <summary>
        /// Reloads the incident for u and every lookup list. Categories, statuses, incident types,
        /// injury responses, injury types, body parts, equipment and shifts are filtered to active
        /// rows; the other lists are fetched in full. A stored ID that points to a row left out by
        /// these filters has no row to match in its lookup.
        /// </summary>
        public override void RefreshData()
        {
            this.Incident = NorlaVio.BusinessLogicLayer.Incidents.FindByID(u);

            incidentCategories = NorlaVio.BusinessLogicLayer.IncidentCategories.FindBy(NorlaVio.BusinessEntities.Constants.IncidentCategoryFields.IsActive, true);
            incidentStatus = NorlaVio.BusinessLogicLayer.IncidentStatuses.FindBy(NorlaVio.BusinessEntities.Constants.IncidentStatusFields.IsActive, true);
            incidentTypes = NorlaVio.BusinessLogicLayer.IncidentTypes.FindBy(NorlaVio.BusinessEntities.Constants.IncidentTypeFields.IsActive, true);

            injuryResponses = NorlaVio.BusinessLogicLayer.InjuryResponses.FindBy(NorlaVio.BusinessEntities.Constants.InjuryResponseFields.IsActive, true);
            injuryTypes = NorlaVio.BusinessLogicLayer.InjuryTypes.FindBy(NorlaVio.BusinessEntities.Constants.InjuryTypeFields.IsActive, true);
            bodyParts = NorlaVio.BusinessLogicLayer.InjuryBodyParts.FindBy(NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields.IsActive, true);

            damageResponses = NorlaVio.BusinessLogicLayer.DamageResponses.Find();
            damageTypes = NorlaVio.BusinessLogicLayer.DamageTypes.Find();

            employees = NorlaVio.BusinessLogicLayer.Employees.Find();
            assets = NorlaVio.BusinessLogicLayer.Equipments.FindBy(NorlaVio.BusinessEntities.Constants.EquipmentFields.Active, true);
            shifts = NorlaVio.BusinessLogicLayer.Shifts.FindBy(NorlaVio.BusinessEntities.Constants.ShiftFields.Active, true);
            crews = NorlaVio.BusinessLogicLayer.Crews.Find();
            locations = NorlaVio.BusinessLogicLayer.Locations.Find();
            departments = NorlaVio.BusinessLogicLayer.Departments.Find();
            clients = NorlaVio.BusinessLogicLayer.Customers.Find();

            actionTypes = NorlaVio.BusinessLogicLayer.CorrectiveActionType.Find();
            controlTypes = NorlaVio.BusinessLogicLayer.SafetyControlHierarchy.Find();

            // Binding sources are assigned only after all fetches are done. This is where each
            // lookup switches from the design-time type set in the designer to its runtime list.
            // bsPeople feeds six person lookups and bsAssets feeds both asset lookups.
            bsIncident.DataSource = Incident;
            bsIncidentCategories.DataSource = incidentCategories;
            bsIncidentStatus.DataSource = incidentStatus;
            bsIncidentTypes.DataSource = incidentTypes;

            bsInjuryTypes.DataSource = injuryTypes;
            bsInjuryResponses.DataSource = injuryResponses;

            bsPeople.DataSource = employees;
            bsAssets.DataSource = assets;
            bsShifts.DataSource = shifts;
            bsCrews.DataSource = crews;
            bsLocations.DataSource = locations;
            bsDepartments.DataSource = departments;
            bsDamageResponses.DataSource = damageResponses;
            bsDamageTypes.DataSource = damageTypes;
            bsClients.DataSource = clients;
            bsCorrectiveActions.DataSource = actionTypes;
            bsSafetyControls.DataSource = controlTypes;
        }

        #region Form Management

        // new button
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The base runs its own add step first. Then a second, independent incident form is
            // opened non-modally with id 0, and this form stays as it was.
            base.AddRecord();

            CRUDIncident c = new CRUDIncident(0);
            c.Show();
        }

        // edit button
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.EditRecord();
            // The audit line uses the title currently held in the Incident object. That title
            // reflects the last bind or save, not anything typed since.
            Utils.UpdateAudit("Edit Incident: " + this.Incident.IncidentTitle);
        }

        // delete button
        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // base.DeleteRecord runs before the confirmation box appears. The box defaults to No
            // (Button2), so pressing Enter cancels the delete.
            base.DeleteRecord();
            if (MessageBox.Show("Are you sure you want to delete this Incident?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // Only a true result from Incidents.Delete writes the audit entry. CloseForm runs
                // whenever the user answered Yes, whatever Delete returned.
                if (NorlaVio.BusinessLogicLayer.Incidents.Delete(this.Incident))
                {
                    Utils.UpdateAudit("Delete Incident: " + this.Incident.IncidentTitle);
                }

                CloseForm();
            }
        }

        // save button
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Editors are copied into Incident first so that the save works on what is on screen.
            GetDataFromControls();
            // A property can't be passed by ref, so the incident goes through this local variable,
            // and Incidents.Save receives the local.
            NorlaVio.BusinessEntities.Incident incident = this.Incident;
            
            if (NorlaVio.BusinessLogicLayer.Incidents.Save(ref incident))
            {
                Utils.UpdateAudit("Save Incident: " + this.Incident.IncidentTitle);
            }

            // The base Save step runs whether or not Incidents.Save returned true; only the audit
            // entry depends on that result.
            Save();
        }

        /// <summary>
        /// Sets every listed editor to the lock state, then lets the base finish. xcbInjuredPerson
        /// and xcbDamagedAsset are not in this list, so they keep the read-only setting from the
        /// designer and change only through the xcbPerson and xcbAsset handlers.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            txtIncidentNum.Properties.ReadOnly = boolLock;
            txtIncidentTitle.Properties.ReadOnly = boolLock;
            xcbIncidentType.Properties.ReadOnly = boolLock;
            dteIncidentDate.Properties.ReadOnly = boolLock;
            txtIncidentLocation.Properties.ReadOnly = boolLock;
            xcbIncidentStatus.Properties.ReadOnly = boolLock;
            xcbIncidentCategory.Properties.ReadOnly = boolLock;
            xcbReportedBy.Properties.ReadOnly = boolLock;
            xcbSupervisor.Properties.ReadOnly = boolLock;
            dteIncidentReviewed.Properties.ReadOnly = boolLock;
            xcbShift.Properties.ReadOnly = boolLock;
            xcbPerson.Properties.ReadOnly = boolLock;
            xcbClient.Properties.ReadOnly = boolLock;
            xcbAsset.Properties.ReadOnly = boolLock;
            xcbDepartment.Properties.ReadOnly = boolLock;
            xcbLocation.Properties.ReadOnly = boolLock;
            xcbCrew.Properties.ReadOnly = boolLock;
            xcbJob.Properties.ReadOnly = boolLock;
            xcbProject.Properties.ReadOnly = boolLock;
            
            memoInjuryDescription.Properties.ReadOnly = boolLock;
            xcbInjuryResponse.Properties.ReadOnly = boolLock;

            memoSiteExperience.Properties.ReadOnly = boolLock;
            memoIndustryExperience.Properties.ReadOnly = boolLock;
            xcbReportedTo.Properties.ReadOnly = boolLock;
            xcbWitness.Properties.ReadOnly = boolLock;
            memoWitnessStatement.Properties.ReadOnly = boolLock;
            txtOtherWitness.Properties.ReadOnly = boolLock;
            memoOtherWitnessStatement.Properties.ReadOnly = boolLock;

            chkDrugTest.Properties.ReadOnly = boolLock;
            spinDrugTestResult.Properties.ReadOnly = boolLock;
            chkAlcoholTest.Properties.ReadOnly = boolLock;
            spinAlcoholTestResult.Properties.ReadOnly = boolLock;

            xcbInjuryType.Properties.ReadOnly = boolLock;
            txtBodyLocation.Properties.ReadOnly = boolLock;

            memoAssetDamage.Properties.ReadOnly = boolLock;
            xcbDamageType.Properties.ReadOnly = boolLock;
            xcbDamageResponse.Properties.ReadOnly = boolLock;

            memoIncidentComments.Properties.ReadOnly = boolLock;

            chkFollowUpRequired.Properties.ReadOnly = boolLock;
            xcbActionTypes.Properties.ReadOnly = boolLock;
            xcbControlTypes.Properties.ReadOnly = boolLock;
            memoFollowUp.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        /// <summary>
        /// Pushes each incident field into its editor, then calls the base. Setting a lookup's
        /// EditValue selects the row whose ID matches that value. Order matters because some
        /// assignments fire the change handlers further down the class.
        /// </summary>
        protected override void BindDataToControls()
        {
            txtIncidentNum.Text = this.Incident.IncidentNum;
            txtIncidentTitle.Text = this.Incident.IncidentTitle;
            xcbIncidentType.EditValue = this.Incident.IncidentType;
            dteIncidentDate.EditValue = this.Incident.IncidentDateTime;
            txtIncidentLocation.Text = this.Incident.IncidentLocation;
            xcbIncidentStatus.EditValue = this.Incident.IncidentStatus;
            xcbIncidentCategory.EditValue = this.Incident.IncidentCategory;
            xcbReportedBy.EditValue = this.Incident.PersonReportingIncident;
            xcbSupervisor.EditValue = this.Incident.Supervisor;
            dteIncidentReviewed.EditValue = this.Incident.IncidentReviewed;
            xcbShift.EditValue = this.Incident.Shift;
            // Setting xcbPerson also sets xcbInjuredPerson through its change handler, as long as
            // the lookup then shows text.
            xcbPerson.EditValue = this.Incident.PersonID;
            xcbClient.EditValue = this.Incident.ClientID;
            // Setting xcbAsset copies the asset into xcbDamagedAsset the same way.
            xcbAsset.EditValue = this.Incident.AssetID;
            xcbDepartment.EditValue = this.Incident.DepartmentID;
            xcbLocation.EditValue = this.Incident.LocationID;
            xcbCrew.EditValue = this.Incident.CrewID;
            xcbJob.EditValue = this.Incident.JobID;
            xcbProject.EditValue = this.Incident.ProjectID;
            
            memoInjuryDescription.Text = this.Incident.InjuryDescription;
            xcbInjuryResponse.EditValue = this.Incident.InjuryResponse;

            memoSiteExperience.Text = this.Incident.SiteExperience;
            memoIndustryExperience.Text = this.Incident.IndustryExperience;
            xcbReportedTo.EditValue = this.Incident.ReportedTo;
            // Setting xcbWitness fires its handler while the statement memo may still be blank, so
            // a "Witness Statement by" heading can be written. The WitnessStatement assignment
            // just below then replaces it with the stored text, even when that text is empty.
            xcbWitness.EditValue = this.Incident.Witness;
            memoWitnessStatement.Text = this.Incident.WitnessStatement;
            txtOtherWitness.Text = this.Incident.OtherWitness;
            memoOtherWitnessStatement.Text = this.Incident.OtherWitnessStatement;

            chkDrugTest.Checked = this.Incident.DrugTest;
            spinDrugTestResult.EditValue = this.Incident.DrugTestResult;
            chkAlcoholTest.Checked = this.Incident.AlcoholTest;
            spinAlcoholTestResult.EditValue = this.Incident.AlcoholTestResult;

            xcbInjuryType.EditValue = this.Incident.InjuryType;
            txtBodyLocation.Text = this.Incident.BodyLocation;

            memoAssetDamage.Text = this.Incident.AssetDamage;
            xcbDamageType.EditValue = this.Incident.DamageType;
            xcbDamageResponse.EditValue = this.Incident.DamageResponse;

            memoIncidentComments.Text = this.Incident.IncidentComments;
            
            chkFollowUpRequired.Checked = this.Incident.FollowUpRequired;
            xcbActionTypes.EditValue = this.Incident.ActionType;
            xcbControlTypes.EditValue = this.Incident.SafetyControlType;
            memoFollowUp.EditValue = this.Incident.FollowUpDetails;

            base.BindDataToControls();
        }

        /// <summary>
        /// Copies every editor back into Incident before the base step. Lookup values go through
        /// Convert.ToInt32, so a lookup with a null EditValue is stored as 0. An empty date goes
        /// through Convert.ToDateTime and becomes DateTime.MinValue.
        /// </summary>
        protected override void GetDataFromControls()
        {
            this.Incident.IncidentNum = txtIncidentNum.Text;
            this.Incident.IncidentTitle = txtIncidentTitle.Text;
            this.Incident.IncidentType = Convert.ToInt32(xcbIncidentType.EditValue);
            this.Incident.IncidentDateTime = Convert.ToDateTime(dteIncidentDate.EditValue);
            this.Incident.IncidentLocation = txtIncidentLocation.Text;
            this.Incident.IncidentStatus = Convert.ToInt32(xcbIncidentStatus.EditValue);
            this.Incident.IncidentCategory = Convert.ToInt32(xcbIncidentCategory.EditValue);
            this.Incident.PersonReportingIncident = Convert.ToInt32(xcbReportedBy.EditValue);
            this.Incident.Supervisor = Convert.ToInt32(xcbSupervisor.EditValue);
            this.Incident.IncidentReviewed = Convert.ToDateTime(dteIncidentReviewed.EditValue);
            this.Incident.Shift = Convert.ToInt32(xcbShift.EditValue);
            
            // The injured-person and damaged-asset lookups are never read here. The saved person
            // and asset come only from xcbPerson and xcbAsset.
            this.Incident.PersonID = Convert.ToInt32(xcbPerson.EditValue);
            this.Incident.ClientID = Convert.ToInt32(xcbClient.EditValue);
            this.Incident.AssetID = Convert.ToInt32(xcbAsset.EditValue);
            this.Incident.DepartmentID = Convert.ToInt32(xcbDepartment.EditValue);
            this.Incident.LocationID = Convert.ToInt32(xcbLocation.EditValue);
            this.Incident.CrewID = Convert.ToInt32(xcbCrew.EditValue);
            this.Incident.InjuryResponse = Convert.ToInt32(xcbInjuryResponse.EditValue);
            this.Incident.JobID = Convert.ToInt32(xcbJob.EditValue);
            this.Incident.ProjectID = Convert.ToInt32(xcbProject.EditValue);
            // InjuryNature has no editor on this form and is always saved as 0.
            this.Incident.InjuryNature = 0;
            this.Incident.ReportedTo = Convert.ToInt32(xcbReportedTo.EditValue);
            this.Incident.Witness = Convert.ToInt32(xcbWitness.EditValue);

            this.Incident.DrugTest = Convert.ToBoolean(chkDrugTest.Checked);
            this.Incident.DrugTestResult = Convert.ToInt32(spinDrugTestResult.EditValue);
            this.Incident.AlcoholTest = Convert.ToBoolean(chkAlcoholTest.Checked);
            this.Incident.AlcoholTestResult = Convert.ToInt32(spinAlcoholTestResult.EditValue);

            this.Incident.InjuryType = Convert.ToInt32(xcbInjuryType.EditValue);

            this.Incident.DamageType = Convert.ToInt32(xcbDamageType.EditValue);
            this.Incident.DamageResponse = Convert.ToInt32(xcbDamageResponse.EditValue);

            this.Incident.FollowUpRequired = Convert.ToBoolean(chkFollowUpRequired.Checked);
            
            this.Incident.InjuryDescription = memoInjuryDescription.Text;
            this.Incident.SiteExperience = memoSiteExperience.Text;
            this.Incident.IndustryExperience = memoIndustryExperience.Text;
            this.Incident.IncidentComments = memoIncidentComments.Text;
            this.Incident.WitnessStatement = memoWitnessStatement.Text;
            this.Incident.OtherWitnessStatement = memoOtherWitnessStatement.Text;
            this.Incident.OtherWitness = txtOtherWitness.Text;
            this.Incident.AssetDamage = memoAssetDamage.Text;
            this.Incident.BodyLocation = txtBodyLocation.Text;
            this.Incident.ActionType = Convert.ToInt32(xcbActionTypes.EditValue);
            this.Incident.SafetyControlType = Convert.ToInt32(xcbControlTypes.EditValue);
            // Follow-up details are trimmed of leading and trailing whitespace; the other memo and
            // text values are stored exactly as typed.
            this.Incident.FollowUpDetails = memoFollowUp.Text.Trim();

            base.GetDataFromControls();
        }
        #endregion

        /// <summary>
        /// Mirrors the involved person into the injured-person lookup on the Injury tab. The copy
        /// is skipped while the lookup's display text is blank, so clearing xcbPerson leaves the
        /// injured person unchanged.
        /// </summary>
        private void xcbPerson_EditValueChanged(object sender, EventArgs e)
        {
            if (!String.IsNullOrWhiteSpace(xcbPerson.Text))
            {
                xcbInjuredPerson.EditValue = xcbPerson.EditValue;
            }
        }

        /// <summary>
        /// Mirrors the chosen asset into the damaged-asset lookup on the Accident tab, with the
        /// same blank-text rule as the person handler.
        /// </summary>
        private void xcbAsset_EditValueChanged(object sender, EventArgs e)
        {
            if (!String.IsNullOrWhiteSpace(xcbAsset.Text))
            {
                xcbDamagedAsset.EditValue = xcbAsset.EditValue;
            }
        }

        /// <summary>
        /// Prefills a heading only while the statement memo is blank, so existing statement text is
        /// never overwritten. Picking a witness writes "Witness Statement by " followed by the
        /// displayed AKA and a newline. Choosing a different witness afterwards leaves that first
        /// heading in place, because the memo is no longer blank.
        /// </summary>
        private void xcbWitness_EditValueChanged(object sender, EventArgs e)
        {
            if (String.IsNullOrWhiteSpace(memoWitnessStatement.Text))
            {
                memoWitnessStatement.Text = "Witness Statement by " + xcbWitness.Text + Environment.NewLine;
            }
        }

        /// <summary>
        /// Builds an Incident with this form as its argument and shows it modally. This method
        /// reads nothing back after the dialog closes. txtBodyLocation is the only editor declared
        /// public in the designer part, so code holding this form can reach it.
        /// </summary>
        private void txtBodyLocation_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            Incident i = new Incident(this);
            i.ShowDialog();
        }
    }
}
