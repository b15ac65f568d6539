/*
 * Loads the data behind each tab of an equipment form and binds each result to its binding source.
 * Most Get…Data methods check their own flag, query the business layer once and then set the flag,
 * so later calls reuse the loaded lists. GetActivityData has no flag and queries again on every
 * call. Loading jobs also builds grid colour rules from the job statuses. Two Leave handlers
 * recompute the warranty expiry date while in edit mode, and Dispose releases the designer
 * components and the held equipment entity.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
	public partial class CRUDEquipment : DevExpress.XtraEditors.XtraForm
	{
        private void GetServiceData()
        {
            // The flag matters here for more than saving a query: each load adds three format
            // conditions to gvwService, so a second pass would query again and add them again.
            if (!boolServices)
            {
                services = EquipmentServices.FindBy(Constants.EquipmentServiceFields.EquipID, Equipment.ID);
                bsServices.DataSource = services;
                boolServices = true;

                serviceFormatCondition1.Appearance.BackColor = Color.Yellow;
                serviceFormatCondition1.Appearance.BackColor2 = Color.Yellow;
                serviceFormatCondition1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
                serviceFormatCondition1.Appearance.Options.UseBackColor = true;
                this.serviceFormatCondition1.ApplyToRow = false;
                this.serviceFormatCondition1.Column = this.colServiceHours;
                this.serviceFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
                // The yellow band runs from 80% of the due hours up to the due hours, where due
                // hours are the last serviced hours plus the maintenance interval. The 0.8 scales
                // the whole sum, not just the interval. Example: last serviced 1000 with a 250
                // interval gives 1250 due, so the band covers 1000 to 1250.
                this.serviceFormatCondition1.Value1 = (Equipment.LastServicedHours + (Decimal)Equipment.MaintIntervalHours) * (Decimal)0.8;
                this.serviceFormatCondition1.Value2 = Equipment.LastServicedHours + (Decimal)Equipment.MaintIntervalHours;

                serviceFormatCondition2.Appearance.BackColor = Color.Coral;
                serviceFormatCondition2.Appearance.BackColor2 = Color.OrangeRed;
                serviceFormatCondition2.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
                serviceFormatCondition2.Appearance.Options.UseBackColor = true;
                this.serviceFormatCondition2.ApplyToRow = false;
                this.serviceFormatCondition2.Column = this.colServiceHours;
                this.serviceFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Between;
                // The orange band uses 90% of the same figure, so with the numbers above it covers
                // 1125 to 1250. It lies inside the yellow band.
                this.serviceFormatCondition2.Value1 = (Equipment.LastServicedHours + (Decimal)Equipment.MaintIntervalHours) * (Decimal)0.9;
                this.serviceFormatCondition2.Value2 = Equipment.LastServicedHours + (Decimal)Equipment.MaintIntervalHours;

                serviceFormatCondition3.Appearance.BackColor = Color.Crimson;
                serviceFormatCondition3.Appearance.BackColor2 = Color.Red;
                serviceFormatCondition3.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
                serviceFormatCondition3.Appearance.Options.UseBackColor = true;
                this.serviceFormatCondition3.ApplyToRow = false;
                this.serviceFormatCondition3.Column = this.colServiceHours;
                this.serviceFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.GreaterOrEqual;
                // The red condition applies at the due hours and above, which is 1250 or more in
                // the example.
                this.serviceFormatCondition3.Value1 = Equipment.LastServicedHours + (Decimal)Equipment.MaintIntervalHours;

                gvwService.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] { serviceFormatCondition1, serviceFormatCondition2, serviceFormatCondition3 });

            }
        }

        private void GetFuelData()
        {
            if (!boolFuel)
            {
                fuelTrans = VehicleTransactions.FindBy(Constants.VehicleTransactionFields.VehicleID, Equipment.ID);
                bsFuel.DataSource = fuelTrans;
                boolFuel = true;
            }
        }

        private void GetPhotoData()
        {
            if (!boolPhotos)
            {
                photos = EquipmentPhotos.FindBy(Constants.EquipmentPhotoFields.EquipmentID, Equipment.ID);
                bsEquipPics.DataSource = photos;
                boolPhotos = true;
            }
        }

		private void GetJobData()
		{
            if (!boolJobs)
            {
                // Jobs are matched where their SerialNum field equals the equipment's ID.
                jobs = Jobs.FindBy(Constants.JobFields.SerialNum, Equipment.ID);
                jobStatus = BusinessLogicLayer.JobStatuses.Find();
                jobTypes = JobTypes.Find();

                bsJobs.DataSource = jobs;
                bsJobStatus.DataSource = jobStatus;
                bsJobTypes.DataSource = jobTypes;

                // This must run after jobStatus is assigned above, because SetGridStyleConditions
                // builds one rule per item in that list.
                SetGridStyleConditions();
                boolJobs = true;
            }
		}

        private void GetIncidentData()
        {
            if (!boolIncidents)
            {
                incidents = Incidents.FindBy(Constants.IncidentFields.AssetID, Equipment.ID);
                incidentCats = IncidentCategories.Find();
                incidentStatus = IncidentStatuses.Find();
                incidentTypes = IncidentTypes.Find();
                damageTypes = DamageTypes.Find();
                damageResponses = DamageResponses.Find();

                bsIncidents.DataSource = incidents;
                bsIncidentCategory.DataSource = incidentCats;
                bsIncidentStatus.DataSource = incidentStatus;
                bsIncidentType.DataSource = incidentTypes;
                bsDamageResponse.DataSource = damageResponses;
                bsDamageType.DataSource = damageTypes;

                boolIncidents = true;
            }
        }

		private void GetActivityData()
		{
			// There is no loaded flag here, so every call queries the activities again. The lookup
			// uses intID rather than Equipment.ID.
			activities = Activitys.FindBy(Constants.ActivityFields.EquipID, intID);
			bsActivities.DataSource=activities;
		}

        private void GetApprovedPartsData()
        {
            if (!boolParts)
            {
                approvedParts = ApprovedParts.FindBy(Constants.ApprovedPartFields.EquipmentID, intID);
                bsApprovedParts.DataSource = approvedParts;
                // Stock items load only when intID is positive and at least one approved part was
                // found. Otherwise bsStockItems keeps whatever data source it already had.
                if (intID > 0 && approvedParts.Count>0)
                {
                    stockItems = StockItems.Find();
                    bsStockItems.DataSource = stockItems;
                }
                boolParts = true;
            }
        }

        private void GetChildrenData()
        {
            if (!boolChildren)
            {
                children = Equipments.FindBy(Constants.EquipmentFields.ParentID, intID);
                bsChildren.DataSource = children;
                boolChildren = true;
            }
        }

        private void SetGridStyleConditions()
        {
            // Each job status adds one rule to gvwJobs. The rule colours the colJobStatus2 cell
            // whose value equals that status's ID. The colours are resolved by name from the
            // status record, and the font family also comes from the record at a fixed size of
            // 8.25.
            foreach (BusinessEntities.JobStatuses jobstat in jobStatus)
            {
                DevExpress.XtraGrid.StyleFormatCondition styleJob = new DevExpress.XtraGrid.StyleFormatCondition();
                styleJob.Appearance.BackColor = Color.FromName(jobstat.BackColor1);
                styleJob.Appearance.BackColor2 = Color.FromName(jobstat.BackColor2);
                styleJob.Appearance.ForeColor = Color.FromName(jobstat.ForeColor);
                styleJob.Appearance.Font = new Font(jobstat.Font, 8.25F, System.Drawing.FontStyle.Regular);
                styleJob.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
                styleJob.Appearance.Options.UseBackColor = true;
                styleJob.Appearance.Options.UseFont = true;
                styleJob.ApplyToRow = false;
                styleJob.Column = this.colJobStatus2;
                styleJob.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal;
                styleJob.Value1 = jobstat.ID;
                gvwJobs.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] { styleJob });
            }
            // The certification grid's four conditions are attached here, so they appear only once
            // job data has been loaded. Calling this method again would add them a second time.
            gvwCertifications.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] { styleFormatCondition1, styleFormatCondition2, styleFormatCondition3, styleFormatCondition4 });
        }

        private void dteAcquired_Leave(object sender, EventArgs e)
        {
            int months;
            // The warranty length must parse as a whole number of months greater than zero. Text
            // that does not parse, or a value of zero or less, leaves the expiry date unchanged.
            if (boolEditMode && int.TryParse(txtWarrantyDuration.Text, out months) && months > 0)
            {
                // The expiry is recomputed only when the acquisition date is less than 20 years
                // before today. An older date leaves the expiry as it was.
                if (dteAcquired.DateTime > DateTime.Today.AddYears(-20))
                {
                    // AddMonths keeps the day of the month and clamps it to the month's end when
                    // needed. For example, the 31st of a month plus 1 month gives the last day of
                    // the following month, and the 15th plus 24 months gives the 15th two years
                    // later.
                    dteWarrantyExpires.DateTime = dteAcquired.DateTime.Date.AddMonths(Convert.ToInt32(txtWarrantyDuration.Text));
                }
            }
        }

        /// <summary>
        /// This repeats the calculation in dteAcquired_Leave, so leaving either the acquisition
        /// date or the duration field refreshes the warranty expiry date.
        /// </summary>
        private void txtWarrantyDuration_Leave(object sender, EventArgs e)
        {
            int months;
            if (boolEditMode && int.TryParse(txtWarrantyDuration.Text, out months) && months > 0)
            {
                if (dteAcquired.DateTime > DateTime.Today.AddYears(-20))
                {
                    dteWarrantyExpires.DateTime = dteAcquired.DateTime.Date.AddMonths(Convert.ToInt32(txtWarrantyDuration.Text));
                }
            }
        }


        /// <summary>
        /// When disposing, this releases the designer components and the equipment entity, and
        /// clears _Equipment so no later code reaches the disposed entity. The base form is
        /// disposed last.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }

                if (_Equipment != null)
                {
                    _Equipment.Dispose();
                    _Equipment = null;
                }
            }
            base.Dispose(disposing);
        }
		
	}
}
