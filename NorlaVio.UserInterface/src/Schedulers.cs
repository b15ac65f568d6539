/*
 * Shows bookings on a read-only timeline grouped by resource. The base form owns the scheduler,
 * its storage and two binding sources. A subclass maps its own field names in its constructor and
 * overrides the two Find methods. On Load, the base fills both binding sources through those
 * overrides, opens the timeline at today and writes an audit entry.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;

using DevExpress.XtraScheduler;

using BLL = NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Timeline of bookings grouped by resource, as in the work scheduler: a subclass supplies
    /// the resources, the appointments and the field names they map from.
    /// </summary>
    public class BookingScheduler : DevExpress.XtraEditors.XtraForm
    {
        protected SchedulerControl schedulerControl;
        protected SchedulerStorage schedulerStorage;
        /// <summary>
        /// The storage is bound to these once, in the constructor; RefreshData only swaps their
        /// DataSource, so no rebinding is needed.
        /// </summary>
        protected BindingSource bsAppointments = new BindingSource();
        protected BindingSource bsResources = new BindingSource();

        public BookingScheduler()
        {
            this.schedulerStorage = new SchedulerStorage();
            this.schedulerControl = new SchedulerControl();
            this.schedulerControl.Dock = DockStyle.Fill;
            this.schedulerControl.Storage = this.schedulerStorage;
            this.schedulerControl.GroupType = SchedulerGroupType.Resource;
            // A view of the bookings the job, task and project editors make: nothing is entered, moved or changed here.
            var allow = this.schedulerControl.OptionsCustomization;
            allow.AllowAppointmentCreate = allow.AllowAppointmentEdit = allow.AllowAppointmentDelete = allow.AllowAppointmentDrag = allow.AllowAppointmentResize = UsedAppointmentType.None;
            this.schedulerStorage.Appointments.DataSource = bsAppointments;
            this.schedulerStorage.Resources.DataSource = bsResources;
            this.Controls.Add(this.schedulerControl);
            this.ClientSize = new Size(1000, 700);
            // Data is loaded at Load and not in the constructor, because a subclass's
            // MapAppointments and MapResources calls run only after this base constructor returns.
            this.Load += delegate
            {
                RefreshData();
                schedulerControl.Start = DateTime.Today;
                schedulerControl.ActiveViewType = SchedulerViewType.Timeline;
                BLL.Utils.UpdateAudit("Open " + this.Text);
            };
        }

        /// <summary>
        /// Each argument names a property on the objects FindAppointments returns. resourceID must
        /// hold values matching the property mapped as the resource Id.
        /// </summary>
        protected void MapAppointments(string id, string start, string end, string subject, string description, string resourceID)
        {
            var m = this.schedulerStorage.Appointments.Mappings;
            m.AppointmentId = id;
            m.Start = start;
            m.End = end;
            m.Subject = subject;
            m.Description = description;
            m.ResourceId = resourceID;
        }

        protected void MapResources(string id, string caption)
        {
            this.schedulerStorage.Resources.Mappings.Id = id;
            this.schedulerStorage.Resources.Mappings.Caption = caption;
        }

        /// <summary>
        /// Defaults to an empty list, so a scheduler without overrides opens an empty timeline.
        /// </summary>
        protected virtual IList FindAppointments()
        {
            return new ArrayList();
        }

        protected virtual IList FindResources()
        {
            return new ArrayList();
        }

        /// <summary>
        /// Replaces both lists with fresh results, resources first, then the appointments that
        /// refer to them by ID. It can be called again to reload.
        /// </summary>
        public void RefreshData()
        {
            bsResources.DataSource = FindResources();
            bsAppointments.DataSource = FindAppointments();
        }
    }

    /// <summary>Assets and the job tasks booked on them, each shown by its details (the task editor sets no JobNum).</summary>
    public class AssetScheduler : BookingScheduler
    {
        public AssetScheduler()
        {
            this.Text = "Asset Scheduler";
            // Details serves as both subject and description. Tasks link to equipment through
            // EquipID, and each equipment row is captioned by PlantID.
            MapAppointments("ID", "StartDateTime", "EndDateTime", "Details", "Details", "EquipID");
            MapResources("ID", "PlantID");
        }

        protected override IList FindResources()
        {
            return BLL.Equipments.FindBy(EquipmentFields.Active, true);
        }

        protected override IList FindAppointments()
        {
            // Only tasks with an EquipID above zero are shown, and rows come only from equipment
            // whose Active field is true.
            return BLL.Tasks.FindBy(TaskFields.EquipID, ">", (object)0);
        }
    }

    /// <summary>Projects and their bookings (the project editor books each on the project's own ID).</summary>
    public class ProjectScheduler : BookingScheduler
    {
        public ProjectScheduler()
        {
            this.Text = "Project Scheduler";
            // Project bookings use their own field names and also map Location and AllDay, which
            // the asset view leaves unmapped.
            MapAppointments("ScheduleID", "StartTime", "EndTime", "Subject", "Description", "ResourceID");
            this.schedulerStorage.Appointments.Mappings.Location = "Location";
            this.schedulerStorage.Appointments.Mappings.AllDay = "AllDay";
            MapResources("ID", "ProjectNum");
        }

        protected override IList FindResources()
        {
            return BLL.Projects.Find();
        }

        protected override IList FindAppointments()
        {
            return BLL.ProjectBookings.Find();
        }
    }
}
