/*
 * Shows the employees on a chosen roster, each with flags for travel, meals and accommodation
 * bookings and for whether a notification was sent. It also opens booking dialogs from the grid,
 * sends email and SMS notices for bookings not yet notified, and opens meal reports. On load,
 * RefreshData fills the roster lookup in the toolbar. Picking a roster there sets RosterName and
 * calls LoadRosters, which fills employeeRosters and the grid's binding source. SendNotifications
 * works only on that loaded list and on RosterName, so a roster must be picked before Send
 * Notification or Resend does anything. Resend differs from Send Notification only in the wording
 * of the message.
 */
namespace NorlaVio.UserInterface
{
    #region USING

    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Windows.Forms;
    using DevExpress.Data;
    using DevExpress.XtraBars;
    using DevExpress.XtraEditors;
    using DevExpress.XtraReports.UI;
    using NorlaVio.BusinessEntities;
    using BLL = NorlaVio.BusinessLogicLayer;
    using PE = NorlaVio.Presentation.PE;
    using PL = NorlaVio.Presentation.PL;

    #endregion USING

	public partial class BrowseRosters : DevExpress.XtraEditors.XtraForm
	{
		//............................................................  GLOBALS
		public string RosterName = string.Empty;
		/// <summary>
		/// Holds the ID of the row being deleted. Only btnDelete_ItemClick sets it.
		/// </summary>
		int intID;
		public string layoutFile;
        /// <summary>
        /// When true, every message starts with the "RESENT" wording. btnResend_ItemClick sets it
        /// only for the length of one SendNotifications call.
        /// </summary>
        public bool Resend;
        /// <summary>
        /// The rows last returned by LoadRosters, which are also the grid's data. It stays null
        /// until a roster has been picked, and SendNotifications returns at once while it is null.
        /// </summary>
        public List<PE.EmployeeRoster> employeeRosters;

		//.........................................................  CONSTRUCTOR
		public BrowseRosters()
		{
			// Builds the toolbar, the roster lookup and the grid, and wires every event handler
			// used below, including the Load handler.
			InitializeComponent();
		}

		//............................................................. COMMANDS
        private void BrowseRosters_Load(object sender, EventArgs e)
		{
			// The roster list is filled before the permission checks. The grid stays empty until a
			// roster is picked, because the designer leaves the lookup with no value.
			RefreshData();

			//.....Authorisations
            if (BLL.Employees.Authorise(BLL.GlobalVars.gcEffectivePermissions, Constants.Permissions.Administrator))
				btnNew.Visibility = BarItemVisibility.Always;
			else
				btnNew.Visibility = BarItemVisibility.Never;
            // The designer hides both New and Delete. Administrator permission shows New and
            // SuperUser permission shows Delete, checked separately, so a user may get either
            // button, both or neither.
            if (BLL.Employees.Authorise(BLL.GlobalVars.gcEffectivePermissions, Constants.Permissions.SuperUser))
				btnDelete.Visibility = BarItemVisibility.Always;
			else
				btnDelete.Visibility = BarItemVisibility.Never;
		}

        /// <summary>
        /// Rebuilds the toolbar lookup with one Roster record per distinct roster name found on
        /// shifts flagged OnRoster. If a roster is already picked, it then reloads the grid for
        /// that roster.
        /// </summary>
        private void RefreshData()
        {
            // rosterNames keeps names in first-seen order without repeats. Distinct removes
            // repeats within one shift, and the Contains check removes repeats across shifts.
            List<string> rosterNames = new List<string>();
            List<Roster> rosters = new List<Roster>();
            // Example: shift A has rosters named X, X and Y, and shift B has Y and Z. Distinct
            // gives X, Y for A and Y, Z for B, and the Contains check skips the second Y, leaving
            // X, Y, Z.
            List<Shift> shifts = BLL.Shifts.FindBy(Constants.ShiftFields.OnRoster, true);
            foreach (Shift s in shifts)
            {
                List<Roster> resultList = BLL.Rosters.FindBy(Constants.RosterFields.ShiftID, s.ID);
                IEnumerable<string> distinctBooks = resultList.Select(p => p.RosterName).Distinct();
                foreach (string rn in distinctBooks)
                {
                    if (!rosterNames.Contains(rn))
                    {
                        rosterNames.Add(rn);
                    }
                }
            }
            foreach (string rn in rosterNames)
            {
                // Each name is looked up again and only the first record returned is kept. The
                // lookup's ValueMember is ID, so picking a name selects that first record's ID.
                List<Roster> r = BLL.Rosters.FindBy(Constants.RosterFields.RosterName, rn);
                rosters.Add(r[0]);
            }
            // Replacing the DataSource of bsRosters rebinds barRosterMgr, the dropdown behind the
            // Roster toolbar item.
            bsRosters.DataSource = rosters;
            // GetDisplayText turns the selected ID back into its RosterName. With nothing selected
            // it gives the lookup's NullText, which is empty, so the grid is not reloaded.
            if (barRoster.Edit.GetDisplayText(barRoster.EditValue) != string.Empty)
              LoadRosters(barRoster.Edit.GetDisplayText(barRoster.EditValue));
        }

        /// <summary>
        /// Reloads only the grid, by the name last stored in RosterName. It does not rebuild the
        /// roster list the way RefreshData does.
        /// </summary>
        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
		{
			LoadRosters(RosterName);
		}

        /// <summary>
        /// Opens CRRoster without a dialog, so this form neither waits for it nor refreshes when it
        /// closes.
        /// </summary>
        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
		{
			CRRoster add = new CRRoster(0);
			add.Show();
		}

        /// <summary>
        /// The confirmation defaults to No (Button2), so pressing Enter does not delete.
        /// </summary>
        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
		{
			if (XtraMessageBox.Show("Are you sure you want to delete this RosterDay?","Are you sure",MessageBoxButtons.YesNo,MessageBoxIcon.Question,MessageBoxDefaultButton.Button2)==System.Windows.Forms.DialogResult.Yes)
			{
				// Convert.ToInt32 turns a null cell value into 0, so a missing ID reaches FindByID
				// as 0.
				intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                RosterDay rcTmp = BLL.RosterDays.FindByID(intID);
                // The audit entry is written only when Delete reports success. It reads the
                // template ID and day number from the record fetched before the delete.
                if (BLL.RosterDays.Delete(rcTmp))
                {
                    BLL.Utils.UpdateAudit(string.Format("DELETE RosterDay, Template #: {0}, DayNum: {1}", rcTmp.RosterTemplateID, rcTmp.DayNum), BLL.GlobalVars.gintUserID);
                }
				// Runs whether or not the delete succeeded.
				RefreshData();
			}
		}

        /// <summary>
        /// Sets every print option again on each click and then opens the DevExpress ribbon print
        /// preview of the grid view as currently filtered and grouped.
        /// </summary>
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
		{
			// Options
			gvw.OptionsPrint.AllowCancelPrintExport = true;
			gvw.OptionsPrint.AutoResetPrintDocument = true;
			gvw.OptionsPrint.AutoWidth = false;
			gvw.OptionsPrint.PrintDetails = true;
			gvw.OptionsPrint.PrintFilterInfo = true;
			gvw.OptionsPrint.PrintFooter = true;
			gvw.OptionsPrint.PrintGroupFooter = true;
			gvw.OptionsPrint.PrintHeader = true;
			gvw.OptionsPrint.PrintHorzLines = true;
			gvw.OptionsPrint.ShowPrintExportProgress = true;
			gvw.OptionsPrint.UsePrintStyles = true;
			gvw.ShowRibbonPrintPreview();
		}

        /// <summary>
        /// The designer turns off ControlBox, so this button is the form's visible way to close.
        /// </summary>
        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
		{
			this.Dispose(true);
			this.Close();
		}

		/// <summary>
		/// Opens a booking dialog for the focused employee row. The column the user double-clicked
		/// picks the booking type. A positive booking ID opens the browse dialog for that employee,
		/// date range and roster. Otherwise CRUDATMBooking opens with that ID. RefreshData runs
		/// after every double-click, even one on a column that opens nothing.
		/// </summary>
		private void gvw_DoubleClick(object sender, EventArgs e)
        {
            
            // The designer attaches this handler to gvw only, so sender is that view. All values
            // below are read from gvw's focused row and column.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                DevExpress.XtraGrid.Columns.GridColumn sel = gvw.FocusedColumn;
                int bookingID;
                int employeeId = Convert.ToInt32(gvw.GetFocusedRowCellValue("EmployeeID"));
                DateTime dateFrom = Convert.ToDateTime(gvw.GetFocusedRowCellValue("StartDate"));
                DateTime dateTo = Convert.ToDateTime(gvw.GetFocusedRowCellValue("EndDate"));
                // The roster name comes from the lookup's display text, the same text
                // barRosterMgr_EditValueChanged stores in RosterName.
                string rostername = barRoster.Edit.GetDisplayText(barRoster.EditValue);
                // The cases match the column captions set in the designer: "Accommodation
                // Arranged", "Travel Arranged" and "Meals Arranged". Renaming a caption means that
                // column opens nothing.
                switch (sel.Caption)
                {
                    case "Accommodation Arranged":
                        bookingID = Convert.ToInt32(gvw.GetFocusedRowCellValue("AccommodationBookingID"));
                        // Example: AccommodationBookingID 0 fails the test, so CRUDATMBooking
                        // opens with booking ID 0 for this employee and date range. An ID of 12
                        // opens BrowseATMBookings instead, and this form is passed to it.
                        if (bookingID > 0)
                        {
                            // Each dialog is modal and sits in a using block, so it is disposed as
                            // soon as ShowDialog returns.
                            using (var crudAccomodationBookings = new BrowseATMBookings(employeeId, dateFrom, dateTo, "Accommodation", rostername, this))
                            {
                                crudAccomodationBookings.ShowDialog();
                            }
                        }
                        else
                        {
                            using (var crudAccommodationBooking = new CRUDATMBooking(bookingID, "Accommodation", employeeId, dateFrom, dateTo, rostername))
                            {
                                crudAccommodationBooking.ShowDialog();
                            }
                        }
                        break;

                    case "Travel Arranged":
                        // Reads the travel booking ID by field name from the focused row. A null
                        // cell converts to 0 and sends control to the CRUDATMBooking branch.
                        bookingID = Convert.ToInt32(gvw.GetFocusedRowCellValue("TravelBookingID"));
                        if (bookingID > 0)
                        {
                            using (var browseTB = new BrowseATMBookings(employeeId, dateFrom, dateTo, "Travel", rostername, this))
                            {
                                browseTB.ShowDialog();
                            }
                        }
                        else
                        {
                            using (var crudTravelBooking = new CRUDATMBooking(bookingID, "Travel", employeeId, dateFrom, dateTo, rostername))
                            {
                                crudTravelBooking.ShowDialog();
                            }
                        }
                        break;

                    case "Meals Arranged":
                        bookingID = Convert.ToInt32(gvw.GetFocusedRowCellValue("MealsBookingID"));
                        if (bookingID > 0)
                        {
                            using (var browse = new BrowseATMBookings(employeeId, dateFrom, dateTo, "Meals", rostername, this))
                            {
                                browse.ShowDialog();
                            }
                        }
                        else
                        {
                            using (var crObj = new CRUDATMBooking(bookingID, "Meals", employeeId, dateFrom, dateTo, rostername))
                            {
                                crObj.ShowDialog();
                            }
                        }
                        break;

                    default:
                        break;
                }
                // Rebuilds the roster list and reloads the grid so the flags show what the dialog
                // changed.
                RefreshData();
            }
		}

        /// <summary>
        /// Fires whenever the toolbar lookup's value changes. The LookUpEdit's Text is the display
        /// member, RosterName, so a name rather than an ID is stored and loaded.
        /// </summary>
        private void barRosterMgr_EditValueChanged(object sender, EventArgs e)
		{
			RosterName = ((LookUpEdit)sender).Text;
			LoadRosters(RosterName);
		}

		/// <summary>
		/// Fetches the presentation rows for a roster by name. It replaces both employeeRosters and
		/// the grid's binding source, so the grid and SendNotifications always see the same list.
		/// </summary>
		private void LoadRosters(string rosterName)
		{
		    employeeRosters = PL.EmployeeRoster.GetEmployeeRosters(rosterName);
            bsEmployeeRosters.DataSource = employeeRosters;
		}

		/// <summary>
		/// Works through each loaded row whose NotificationSent is false. For each booking type
		/// (accommodation, then travel, then meals) with a positive ID on the row, it fetches that
		/// employee's bookings of that type on RosterName. It then builds an email and an SMS from
		/// the bookings not yet flagged, sends them if allowed, and saves every fetched booking's
		/// flag based on whether either send succeeded.
		/// </summary>
		private void SendNotifications()
		{
		    List<ATMBooking> bookings;
		    // noc counts the bookings added to the message being built. Each channel resets it to
		    // 0 afterwards, so a message with no new bookings is never sent.
		    int noc = 0;
		    // sm is set by the email branches and em by the SMS branches. Each one goes back to
		    // false when its send fails, and both are reset after each booking type.
		    bool sm = false;
		    bool em = false;
            // With no roster loaded this returns before the "Employees notified." message and
            // before RefreshData.
            if (employeeRosters == null)
                return;
            foreach (PE.EmployeeRoster er in employeeRosters)
            {
                // A row already flagged is skipped entirely, even when Resend is true.
                if (!er.NotificationSent)
                {
                    //send Accommodation booking SMS
                    if (er.AccommodationBookingID > 0)
                    {
                        // Matches by employee ID, by the roster name currently in RosterName and
                        // by type. Only bookings on the picked roster are included.
                        bookings = BLL.ATMBookings.FindBy(Constants.ATMBookingFields.EmployeeID, "=", er.EmployeeID,
                            Constants.ATMBookingFields.Roster, "=", RosterName,
                            Constants.ATMBookingFields.Type, "=", "Accommodation");
                        if (bookings.Count > 0)
                        {
                            // Email is tried only when the global email switch is on and the
                            // employee's address contains an '@'.
                            if (BLL.GlobalVars.gboolEmail && er.Employee.Email.Contains('@'))
                            {
                                Notification n = new Notification();
                                n.NotificationType = "EMAIL";
                                n.NotificationAddress = er.Employee.Email;
                                n.NotificationTo = er.EmployeeName;
                                if (Resend)
                                {
                                    n.Message = "Accommodation arrangements RESENT for ";
                                }
                                else
                                {

                                    n.Message = "Accommodation arranged for ";
                                }
                                foreach (ATMBooking b in bookings)
                                {
                                    // Bookings already flagged NotificationSent add nothing.
                                    // Resend changes only the opening words of the message, not
                                    // which bookings it lists.
                                    if (!b.NotificationSent)
                                    {
                                        noc++;
                                        // The supplier comes from the bed's SupplierID when the
                                        // bed is found, and otherwise from the booking's own
                                        // SupplierID.
                                        AccommodationBed bed = BLL.AccommodationBeds.FindByID(b.BedID);
                                        Supplier s;
                                        if (bed != null)
                                        {
                                            s = BLL.Suppliers.FindByID(bed.SupplierID);
                                        }
                                        else
                                        {
                                            s = BLL.Suppliers.FindByID(b.SupplierID);
                                        }
                                        // With both bed and supplier found, the text reads "
                                        // <from> - <to>: Bed# <BedNum> at <Address1> <Address2>
                                        // <Suburb>.". With only the supplier found it names the
                                        // supplier instead of the bed. With neither found the
                                        // booking is counted and flagged but adds no text.
                                        if (bed != null && s != null)
                                        {
                                            n.Message += string.Format(" {0} - {1}: Bed# {2} at {3} {4} {5}.",
                                                                    b.FromDate.ToShortDateString(),
                                                                    b.ToDate.ToShortDateString(), bed.BedNum,
                                                                    s.Address1, s.Address2, s.Suburb);
                                        }
                                        else if (s != null)
                                        {
                                            n.Message += string.Format(" {0} - {1}: {2}, {3} {4} {5}.",
                                                                    b.FromDate.ToShortDateString(),
                                                                    b.ToDate.ToShortDateString(), s.SupplierName,
                                                                    s.Address1, s.Address2, s.Suburb);
                                        }
                                        sm = true;
                                    }
                                }
                                // Only sends when at least one booking was added. The subject uses
                                // the roster row's StartDate and EndDate, not the dates of the
                                // bookings.
                                if (noc > 0)
                                {
                                    if (BLL.Notifications.SendEmail(n, string.Format("Accommodation arrangements for period {0} - {1}", er.StartDate.ToShortDateString(), er.EndDate.ToShortDateString()), null))
                                    {
                                        BLL.Utils.UpdateAudit("Notification sent to " + er.EmployeeName, BLL.GlobalVars.gintUserID);
                                    }
                                    else
                                    {
                                        // A failed email clears sm, so whether the bookings are
                                        // marked as notified now depends on the SMS branch alone.
                                        sm = false;
                                        XtraMessageBox.Show(string.Format("Accommodation email not sent for {0}. Please check email address on record and NorlaVio email settings.", er.Employee.AKA), "Notifications sent", MessageBoxButtons.OK, MessageBoxIcon.Information);
                                    }

                                }
                                noc = 0;
                            }
                            // The check reads the mobile on the employee record, while the message
                            // is addressed to the roster row's Mobile.
                            if (BLL.GlobalVars.gboolSMS && er.Employee.Mobile != string.Empty)
                            {
                                Notification n = new Notification();
                                n.NotificationType = "SMS";
                                n.NotificationAddress = er.Mobile;
                                n.NotificationTo = er.EmployeeName;
                                if (Resend)
                                {
                                    n.Message = "Accommodation arrangements RESENT for ";
                                }
                                else
                                {
                                    n.Message = "Accommodation arranged for ";
                                }
                                foreach (ATMBooking b in bookings)
                                {
                                    if (!b.NotificationSent)
                                    {
                                        noc++;
                                        AccommodationBed bed = BLL.AccommodationBeds.FindByID(b.BedID);
                                        Supplier s;
                                        if (bed != null)
                                        {
                                            s = BLL.Suppliers.FindByID(bed.SupplierID);
                                        }
                                        else
                                        {
                                            s = BLL.Suppliers.FindByID(b.SupplierID);
                                        }
                                        if (bed != null && s != null)
                                        {
                                            n.Message += string.Format(" {0} - {1}: Bed# {2} at {3} {4} {5}.",
                                                                    b.FromDate.ToShortDateString(),
                                                                    b.ToDate.ToShortDateString(), bed.BedNum,
                                                                    s.Address1, s.Address2, s.Suburb);
                                        }
                                        else if (s != null)
                                        {
                                            n.Message += string.Format(" {0} - {1}: {2}, {3} {4} {5}.",
                                                                    b.FromDate.ToShortDateString(),
                                                                    b.ToDate.ToShortDateString(), s.SupplierName,
                                                                    s.Address1, s.Address2, s.Suburb);
                                        }
                                        em = true;
                                    }
                                }
                                if (noc > 0)
                                {
                                    // Gateway URL, user, password, originator and trading name all
                                    // come from BLL.GlobalVars.
                                    if (BLL.Notifications.SendSMSViaGateway(BLL.GlobalVars.gstrSMSURL, BLL.GlobalVars.gstrSMSUser, BLL.GlobalVars.gstrSMSPassword, BLL.GlobalVars.gstrSMSOriginator, BLL.GlobalVars.gstrTradingAs, n))
                                    {
                                        BLL.Utils.UpdateAudit("Notification sent to " + er.EmployeeName, BLL.GlobalVars.gintUserID);
                                    }
                                    else
                                    {
                                        em = false;
                                        XtraMessageBox.Show(string.Format("Accommodation SMS not sent for {0}. Please check mobile number on record and NorlaVio SMS settings.", er.Employee.AKA), "Notifications sent", MessageBoxButtons.OK, MessageBoxIcon.Information);
                                    }

                                }
                                noc = 0;
                            }
                            // If either channel succeeded, every fetched booking of this type is
                            // saved as notified, including ones whose text was not added. If
                            // neither succeeded, or neither channel ran, every fetched booking is
                            // saved with the flag false, which clears flags that were already set.
                            if (em || sm)
                            {
                                foreach (ATMBooking b in bookings)
                                {
                                    b.NotificationSent = true;
                                    // A foreach variable cannot be passed by ref, so it is copied
                                    // to a local before Save.
                                    ATMBooking atmBooking = b;
                                    BLL.ATMBookings.Save(ref atmBooking);
                                }
                            }
                            else
                            {
                                foreach (ATMBooking b in bookings)
                                {
                                    b.NotificationSent = false;
                                    ATMBooking atmBooking = b;
                                    BLL.ATMBookings.Save(ref atmBooking);
                                }
                            }
                            // Cleared so the travel and meals types start with no result carried
                            // over from accommodation.
                            em = false;
                            sm = false;
                        }
                    }
                    //send travel booking SMS
                    if (er.TravelBookingID > 0)
                    {
                        // Same flow as accommodation, but the supplier is taken only from the
                        // booking's SupplierID and there is no bed lookup.
                        bookings = BLL.ATMBookings.FindBy(Constants.ATMBookingFields.EmployeeID, "=", er.EmployeeID,
                            Constants.ATMBookingFields.Roster, "=", RosterName,
                            Constants.ATMBookingFields.Type, "=", "Travel");
                        if (bookings.Count > 0)
                        {
                            if (BLL.GlobalVars.gboolEmail && er.Employee.Email.Contains('@'))
                            {
                                Notification n = new Notification();
                                n.NotificationType = "EMAIL";
                                n.NotificationAddress = er.Employee.Email;
                                n.NotificationTo = er.EmployeeName;
                                if (Resend)
                                {
                                    n.Message = "Travel arrangements RESENT for ";
                                }
                                else
                                {

                                    n.Message = "Travel arranged for ";
                                }
                                foreach (ATMBooking b in bookings)
                                {
                                    if (!b.NotificationSent)
                                    {
                                        noc++;
                                        Supplier s = BLL.Suppliers.FindByID(b.SupplierID);
                                        if (s != null)
                                        {
                                            // Here FromDate and ToDate are formatted with their
                                            // default string form, not ToShortDateString, so times
                                            // are included. Example text: " <from> - <to>:
                                            // Travelling with <SupplierName> on <FlightRegoNum>.
                                            // Booking#: <BookingNum>.".
                                            n.Message += string.Format(" {0} - {1}: Travelling with {2} on {3}.  Booking#: {4}.",
                                                                 b.FromDate, b.ToDate, s.SupplierName, b.FlightRegoNum, b.BookingNum);
                                        }
                                        sm = true;
                                    }
                                }
                                if (noc > 0)
                                {
                                    if (BLL.Notifications.SendEmail(n, string.Format("Travel arrangements for period {0} - {1}", er.StartDate.ToShortDateString(), er.EndDate.ToShortDateString()), null))
                                    {
                                        BLL.Utils.UpdateAudit("Notification sent to " + er.EmployeeName, BLL.GlobalVars.gintUserID);
                                    }
                                    else
                                    {
                                        sm = false;
                                        XtraMessageBox.Show(string.Format("Travel Bookings Email not sent for {0}. Please check email address on record and NorlaVio Email settings.", er.Employee.AKA), "Notifications sent", MessageBoxButtons.OK, MessageBoxIcon.Information);
                                    }

                                }
                                noc = 0;
                            }
                            if (BLL.GlobalVars.gboolSMS && er.Employee.Mobile != string.Empty)
                            {
                                Notification n = new Notification();
                                n.NotificationType = "SMS";
                                n.NotificationAddress = er.Mobile;
                                n.NotificationTo = er.EmployeeName;
                                if (Resend)
                                {
                                    n.Message = "Travel arrangements RESENT for ";
                                }
                                else
                                {
                                    n.Message = "Travel arranged for ";
                                }
                                foreach (ATMBooking b in bookings)
                                {
                                    if (!b.NotificationSent)
                                    {
                                        noc++;
                                        Supplier s = BLL.Suppliers.FindByID(b.SupplierID);
                                        if (s != null)
                                        {
                                            n.Message += string.Format(" {0} - {1}: Travelling with {2} on {3}.  Booking#: {4}.",
                                                                 b.FromDate, b.ToDate, s.SupplierName, b.FlightRegoNum, b.BookingNum);
                                        }
                                        em = true;
                                    }
                                }
                                if (noc > 0)
                                {
                                    if (BLL.Notifications.SendSMSViaGateway(BLL.GlobalVars.gstrSMSURL, BLL.GlobalVars.gstrSMSUser, BLL.GlobalVars.gstrSMSPassword, BLL.GlobalVars.gstrSMSOriginator, BLL.GlobalVars.gstrTradingAs, n))
                                    {
                                        BLL.Utils.UpdateAudit("Notification sent to " + er.EmployeeName, BLL.GlobalVars.gintUserID);
                                    }
                                    else
                                    {
                                        em = false;
                                        XtraMessageBox.Show(string.Format("Travel Bookings SMS not sent for {0}. Please check mobile number on record and NorlaVio SMS settings.", er.Employee.AKA), "Notifications sent", MessageBoxButtons.OK, MessageBoxIcon.Information);
                                    }

                                }
                                noc = 0;
                            }
                            // Same marking rule as for accommodation: any successful channel flags
                            // every fetched travel booking, otherwise every one is saved as false.
                            if (em || sm)
                            {
                                foreach (ATMBooking b in bookings)
                                {
                                    b.NotificationSent = true;
                                    ATMBooking atmBooking = b;
                                    BLL.ATMBookings.Save(ref atmBooking);
                                }
                            }
                            else
                            {
                                foreach (ATMBooking b in bookings)
                                {
                                    b.NotificationSent = false;
                                    ATMBooking atmBooking = b;
                                    BLL.ATMBookings.Save(ref atmBooking);
                                }
                            }
                            em = false;
                            sm = false;
                        }
                    }
                    //send meals booking SMS
                    if (er.MealsBookingID > 0)
                    {
                        // Same flow again for meals. Each booking adds the supplier name and
                        // suburb, with dates formatted by ToShortDateString.
                        bookings = BLL.ATMBookings.FindBy(Constants.ATMBookingFields.EmployeeID, "=", er.EmployeeID,
                            Constants.ATMBookingFields.Roster, "=", RosterName,
                            Constants.ATMBookingFields.Type, "=", "Meals");
                        if (bookings.Count > 0)
                        {
                            if (BLL.GlobalVars.gboolEmail && er.Employee.Email.Contains('@'))
                            {
                                Notification n = new Notification();
                                n.NotificationType = "EMAIL";
                                n.NotificationAddress = er.Employee.Email;
                                n.NotificationTo = er.EmployeeName;
                                if (Resend)
                                {
                                    n.Message = "Meals Arrangements RESENT for ";
                                }
                                else
                                {
                                    n.Message = "Meals arranged for ";
                                }
                                foreach (ATMBooking b in bookings)
                                {
                                    if (!b.NotificationSent)
                                    {
                                        noc++;
                                        Supplier s = BLL.Suppliers.FindByID(b.SupplierID);
                                        if (s != null)
                                        {
                                            n.Message += string.Format(" {0} - {1}: Meals with {2}, {3}",
                                                b.FromDate.ToShortDateString(), b.ToDate.ToShortDateString(), s.SupplierName, s.Suburb);
                                        }
                                        sm = true;
                                    }
                                }
                                if (noc > 0)
                                {
                                    if (BLL.Notifications.SendEmail(n, string.Format("Meals arrangements for period {0} - {1}", er.StartDate.ToShortDateString(), er.EndDate.ToShortDateString()), null))
                                    {
                                        BLL.Utils.UpdateAudit("Notification sent to " + er.EmployeeName, BLL.GlobalVars.gintUserID);
                                    }
                                    else
                                    {
                                        sm = false;
                                        XtraMessageBox.Show(string.Format("Meal Bookings Email not sent for {0}. Please check email address on record and NorlaVio Email settings.", er.Employee.AKA), "Notifications sent", MessageBoxButtons.OK, MessageBoxIcon.Information);
                                    }

                                }
                                noc = 0;
                            }
                            {
                                // Unlike the accommodation and travel branches, this SMS branch
                                // checks only the global SMS switch, not whether a mobile number
                                // is on record. The extra braces around it form a plain block.
                                if (BLL.GlobalVars.gboolSMS)
                                {
                                    Notification n = new Notification();
                                    n.NotificationType = "SMS";
                                    n.NotificationAddress = er.Mobile;
                                    n.NotificationTo = er.EmployeeName;
                                    if (Resend)
                                    {
                                        n.Message = "Meals Arrangements RESENT for ";
                                    }
                                    else
                                    {
                                        n.Message = "Meals arranged for ";
                                    }
                                    foreach (ATMBooking b in bookings)
                                    {
                                        if (!b.NotificationSent)
                                        {
                                            noc++;
                                            Supplier s = BLL.Suppliers.FindByID(b.SupplierID);
                                            if (s != null)
                                            {
                                                n.Message += string.Format(" {0} - {1}: Meals with {2}, {3}",
                                                    b.FromDate.ToShortDateString(), b.ToDate.ToShortDateString(), s.SupplierName, s.Suburb);
                                            }
                                            em = true;
                                        }
                                    }
                                    if (noc > 0)
                                    {
                                        if (BLL.Notifications.SendSMSViaGateway(BLL.GlobalVars.gstrSMSURL, BLL.GlobalVars.gstrSMSUser, BLL.GlobalVars.gstrSMSPassword, BLL.GlobalVars.gstrSMSOriginator, BLL.GlobalVars.gstrTradingAs, n))
                                        {
                                            BLL.Utils.UpdateAudit("Notification sent to " + er.EmployeeName, BLL.GlobalVars.gintUserID);
                                        }
                                        else
                                        {
                                            em = false;
                                            XtraMessageBox.Show(string.Format("Meal Bookings SMS not sent for {0}. Please check mobile number on record and NorlaVio SMS settings.", er.Employee.AKA), "Notifications sent", MessageBoxButtons.OK, MessageBoxIcon.Information);
                                        }

                                    }
                                    noc = 0;
                                }
                            }
                            // Same marking rule for meals bookings, after which both flags are
                            // reset for the next employee row.
                            if (em || sm)
                            {
                                foreach (ATMBooking b in bookings)
                                {
                                    b.NotificationSent = true;
                                    ATMBooking atmBooking = b;
                                    BLL.ATMBookings.Save(ref atmBooking);
                                }
                            }
                            else
                            {
                                foreach (ATMBooking b in bookings)
                                {
                                    b.NotificationSent = false;
                                    ATMBooking atmBooking = b;
                                    BLL.ATMBookings.Save(ref atmBooking);
                                }
                            }
                            em = false;
                            sm = false;
                        }
                    }
                }
            }
            // Shown once the loop ends, whether sends succeeded, failed or were never tried.
            // Failures already showed their own messages.
            XtraMessageBox.Show("Employees notified.", "Notifications sent", MessageBoxButtons.OK, MessageBoxIcon.Information);
            // Reloads the roster list and the grid so the SMS Sent column reflects the saved
            // flags.
            RefreshData();
        }

		/// <summary>
		/// Sends with Resend left false, so messages use the "arranged for" wording.
		/// </summary>
		private void btnNotify_ItemClick(object sender, ItemClickEventArgs e)
        {
            SendNotifications();
        }

        /// <summary>
        /// The report is previewed only when its boolPrint is true. The using block disposes it
        /// after the modal preview closes.
        /// </summary>
        private void mnuMealsByLocation_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (var rptMealLocations = new rptMeals())
            {
                if (rptMealLocations.boolPrint)
                {
                    rptMealLocations.ShowPreviewDialog();
                }
            }
        }

        /// <summary>
        /// Same pattern as the location report: preview only when boolPrint is true, then dispose.
        /// </summary>
        private void mnuMealsByCrew_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (var rptMealCrews = new rptMealsByCrew())
            {
                if (rptMealCrews.boolPrint)
                {
                    rptMealCrews.ShowPreviewDialog();
                }
            }
        }

        /// <summary>
        /// Same pattern again for the project report.
        /// </summary>
        private void mnuMealsByProject_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (var rptMealProjects = new rptMealsByProject())
            {
                if (rptMealProjects.boolPrint)
                {
                    rptMealProjects.ShowPreviewDialog();
                }
            }
        }

        /// <summary>
        /// Sets Resend only around this one call, so a later Send Notification click goes back to
        /// the normal wording.
        /// </summary>
        private void btnResend_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.Resend = true;
            SendNotifications();
            this.Resend = false;
        }

        /// <summary>
        /// Opens MealsReport without a dialog, passing 9 to its constructor. This form does not
        /// wait for it or dispose it.
        /// </summary>
        private void mnuSpreadsheet_ItemClick(object sender, ItemClickEventArgs e)
        {
            var mr = new MealsReport(9);
            mr.Show();

        }
    }
}
