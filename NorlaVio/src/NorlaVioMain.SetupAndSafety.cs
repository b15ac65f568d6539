using System;
using System.Reflection;
using System.ComponentModel;
using System.Windows.Forms;

using DevExpress.XtraBars;
using DevExpress.XtraReports.UI;
using System.Diagnostics;
using NorlaVio.BusinessLogicLayer;
using BrideRa.BusinessTier;
using NorlaVio.BusinessEntities;
using NorlaVio.UserInterface;

namespace NorlaVio
{
    public partial class NorlaVioMain : DevExpress.XtraEditors.XtraForm
	{
        private void btnHelp_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            //Displays the Help menu item			
            NorlaVioHelp();
		}

		private void navItemFindJob_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
		{
			BrowseJobs();
		}

		private void btnPrefs_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ManageSetup))
			{
				//Yes the user is authorised
				//Call upon the user interface method called Global Preferences.
				UserInterface.Preferences frm = new UserInterface.Preferences();
				// Setting MdiParent opens the form as a child inside this window. Forms shown
				// without it open as separate top-level windows.
				frm.MdiParent = this;

				frm.Show();
				// This return stops the security-level branch from opening a second Preferences
				// window for a user who passes both checks.
				return;
			}

			// This is the fallback gate: security level 4 and above opens the form even without
			// the named permission.
			if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
			{
				//Yes the user is authorised by security level
				UserInterface.Preferences frm = new UserInterface.Preferences();
				frm.MdiParent = this;

				frm.Show();
			}

			else
			{
				//No, just warn them and exit the method
				MessageBox.Show("You do not have permission to use this module", "Small problem");
			}
		}

        private void mnuAbout_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The using block disposes the modal form once ShowDialog returns.
            using (About frm = new About())
            {
                frm.ShowDialog();
            }
        }

		private void mnuNorlaVioWeb_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			// Process.Start throws if IExplore.exe cannot be found or launched. No exception is
			// caught here.
			Process.Start("IExplore.exe", "www.vendor-site.example");
		}

        private void mnuBackup_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }

		private static void NorlaVioHelp()
		{
            // The help file is opened by relative name, so it resolves against the current working
            // directory.
            System.Diagnostics.Process.Start("NorlaVio.chm");
		}

		private void btnBackup_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
		}

		private void mnuCascade_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			// LayoutMdi arranges only MDI child forms. Windows opened without MdiParent are not
			// moved.
			this.LayoutMdi(MdiLayout.Cascade);
		}

		private void mnuTileHorizontal_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			this.LayoutMdi(MdiLayout.TileHorizontal);
		}

		private void mnuTileVertical_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			this.LayoutMdi(MdiLayout.TileVertical);
		}

		private void btnMinimize_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			this.WindowState = FormWindowState.Minimized;
		}

		#region LoadPrefs
		private void LoadPrefs()
		{
			//Load and generate program preferences

            if (GlobalVars.UpdateGlobals() == false)
            {
                MessageBox.Show("Global variables were not created properly. Please contact technical support.", "Small problem");
            }

			//Update NorlaVio Version Number
			this.Text = "NorlaVio (Version: " + Application.ProductVersion + ")";
			picLogo.Image = NorlaVioSys.ClientLogo;
			// The value is appended to the designer caption. Calling LoadPrefs more than once
			// would repeat the user, trading name and database text.
			StatusUser.Caption = StatusUser.Caption + GlobalVars.gstrUser;
			barRego.Caption = barRego.Caption + GlobalVars.gstrTradingAs.Trim();
			barDatabase.Caption = barDatabase.Caption + GlobalVars.gstrServerName + ":" + GlobalVars.gstrDatabaseName;

			// defaultLF must exist before mnuSkin_EditValueChanged or SetLookAndFeel uses it.
			defaultLF = new DevExpress.LookAndFeel.UserLookAndFeel(this);

			//Should the SMS options be displayed?
			if (Convert.ToBoolean(Comms_Prefs.GetField(Constants.Comms_PrefFields.HasSMS)) == true)
			{
				btnSMS.Visibility = BarItemVisibility.Always;
			}
			else
			{
				btnSMS.Visibility = BarItemVisibility.Never;
			}

			//Hide Roster Management if not enabled
			if (Convert.ToBoolean(Operations_Prefs.GetField(Constants.Operations_PrefsFields.DisplayATM)) == false)
			{
				navGrpRosters.Visible = false;
			}

			//Projects check
			if (Convert.ToBoolean(Operations_Prefs.GetField(Constants.Operations_PrefsFields.DisplayProjects)) == false)
			{
				navGrpProjects.Visible = false;
				navProjectSchedule.Visible = false;
				btnProjects.Visibility = BarItemVisibility.Never;
				mnuProjects.Visibility = BarItemVisibility.Never;
				mnuProjScheduler.Visibility = BarItemVisibility.Never;
				mnuControlProjects.Visibility = BarItemVisibility.Never;
			}

			//PreStarts check
			if (Convert.ToBoolean(Operations_Prefs.GetField(Constants.Operations_PrefsFields.DisplayInspections)) == false)
			{
				btnPrestarts.Visibility = BarItemVisibility.Never;
				mnuAddPreStart.Visibility = BarItemVisibility.Never;
				mnuBrowsePreStarts.Visibility = BarItemVisibility.Never;
				mnuPreStartIssues.Visibility = BarItemVisibility.Never;
			}

			//Safety check
			if (Convert.ToBoolean(Operations_Prefs.GetField(Constants.Operations_PrefsFields.DisplaySafety)) == false)
			{
				mnuSafety.Visibility = BarItemVisibility.Never;
				mnuSubSafety.Visibility = BarItemVisibility.Never;
			}

			//License Management check
			if (Convert.ToBoolean(Operations_Prefs.GetField(Constants.Operations_PrefsFields.DisplayLicenses)) == false)
			{
				mnuBrowseLicenses.Visibility = BarItemVisibility.Never;
				mnuSubLicenses.Visibility = BarItemVisibility.Never;
			}

			//Certifications check
			if (Convert.ToBoolean(Operations_Prefs.GetField(Constants.Operations_PrefsFields.DisplayCertifications)) == false)
			{
				btnEquipCertifications.Visibility = BarItemVisibility.Never;
				mnuSubCertifications.Visibility = BarItemVisibility.Never;
				mnuCertifications.Visibility = BarItemVisibility.Never;
				mnuControlCertifs.Visibility = BarItemVisibility.Never;
			}

			//Equipment Servicing check
			if (Convert.ToBoolean(Operations_Prefs.GetField(Constants.Operations_PrefsFields.DisplayServices)) == false)
			{
				mnuEquipServices.Visibility = BarItemVisibility.Never;
				mnuTemplates.Visibility = BarItemVisibility.Never;
			}

			//SOPs check
			if (Convert.ToBoolean(Operations_Prefs.GetField(Constants.Operations_PrefsFields.DisplaySOPs)) == false)
			{
				btnSOPs.Visibility = BarItemVisibility.Never;
				// mnuSubCertifications is hidden when either the certifications flag or the SOPs
				// flag is false.
				mnuSubCertifications.Visibility = BarItemVisibility.Never;
			}

		}
		#endregion LoadPrefs

		#region SetLookAndFeel
		private void SetLookAndFeel(DevExpress.LookAndFeel.UserLookAndFeel look)
		{
			// The passed object replaces the form's field, so later theme changes from mnuSkin act
			// on this same instance.
			defaultLF = look;
			defaultLF.UseWindowsXPTheme = false;

			// Matching is exact and case-sensitive. Any value not listed, such as a stored skin
			// name, lands in the default branch, which applies gstrThemeSkin as a skin.
			switch (GlobalVars.gstrThemeStyle)
			{
				case "- Flat":
					navMain.LookAndFeel.SetStyle(DevExpress.LookAndFeel.LookAndFeelStyle.Flat, false, false);
					defaultLF.SetFlatStyle();
					break;
				case "- UltraFlat":
					navMain.LookAndFeel.SetStyle(DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat, false, false);
					defaultLF.SetUltraFlatStyle();
					break;
				case "- Office2003":
					navMain.LookAndFeel.SetStyle(DevExpress.LookAndFeel.LookAndFeelStyle.Office2003, false, false);
					defaultLF.SetOffice2003Style();
					break;
				case "- Style3D":
					navMain.LookAndFeel.SetStyle(DevExpress.LookAndFeel.LookAndFeelStyle.Style3D, false, false);
					defaultLF.SetStyle3D();
					break;
				case "none":
					navMain.LookAndFeel.SetDefaultStyle();
					defaultLF.SetDefaultStyle();
					break;
				case "Skin":
					// Setting UserLookAndFeel.Default spreads the skin to every form that uses the
					// default look and feel, not just this window and the nav bar.
					DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = defaultLF.SkinName;
					DevExpress.LookAndFeel.UserLookAndFeel.Default.UseWindowsXPTheme = false;
					navMain.LookAndFeel.SetSkinStyle(defaultLF.SkinName);
					defaultLF.SetSkinStyle(defaultLF.SkinName);
					break;
				default:
					defaultLF.SetStyle(DevExpress.LookAndFeel.LookAndFeelStyle.Skin, false, false);
					defaultLF.SetSkinStyle(GlobalVars.gstrThemeSkin);
					navMain.LookAndFeel.SetStyle(DevExpress.LookAndFeel.LookAndFeelStyle.Skin, false, false);
					navMain.LookAndFeel.SetSkinStyle(GlobalVars.gstrThemeSkin);
					break;
			}
		}
#endregion SetLookAndFeel

		private void mnuSkin_EditValueChanged(object sender, EventArgs e)
		{
			// EditValue must be non-null and at least one character long, since Substring(0, 1)
			// throws on an empty string. A leading "-" marks a classic style rather than a skin
			// name.
			if (mnuSkin.EditValue.ToString().Substring(0, 1) == "-")
			{
				// Both globals get the trimmed text so it matches the "- Flat", "- UltraFlat", "-
				// Office2003" and "- Style3D" cases in SetLookAndFeel exactly. Any other "-" value
				// falls through to the default skin branch.
				GlobalVars.gstrThemeSkin = mnuSkin.EditValue.ToString().Trim();
				GlobalVars.gstrThemeStyle = mnuSkin.EditValue.ToString().Trim();
			}
			else
			{
				// Any value without a leading "-" is taken as a skin name. The style is set to
				// "Skin" so SetLookAndFeel takes the branch that reads defaultLF.SkinName.
				GlobalVars.gstrThemeSkin = mnuSkin.EditValue.ToString();
				GlobalVars.gstrThemeStyle = "Skin";

				// These must be set before SetLookAndFeel runs, because its "Skin" case copies
				// defaultLF.SkinName onto the global default and the nav bar.
				defaultLF.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin;
				defaultLF.SkinName = mnuSkin.EditValue.ToString();
			}

			//Implement the change
			SetLookAndFeel(defaultLF);

			//Save the change
			NorlaVio_Pref PrefSet = NorlaVio_Prefs.FindByID(1);
			// Only the skin name is saved, never the "-" style string. After picking a classic
			// style, the stored value is whatever skin defaultLF held before.
			Utils.PropertySet(PrefSet, "ThemeSkin", defaultLF.SkinName);
		}

		private void btnShowNavBar_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			// This toggles the nav bar; the state is not saved.
			if (navMain.Visible == true)
			{
				navMain.Visible = false;
			}
			else
			{
				navMain.Visible = true;
			}
		}

		private void btnMenuExit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			Exit();
		}

		private void picLogo_Click(object sender, EventArgs e)
		{
			Process.Start("IExplore.exe", "www.vendor-site.example");
		}

		private void mnuSkin_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{

		}

		private void mnuVehicleHoursVariance_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{

		}

		private void btnHazards_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewSafety) == true)
			{
				//Yes the user is authorised
				//Call upon the user interface method
				UserInterface.BrowseHazardsNOHSCs frm = new UserInterface.BrowseHazardsNOHSCs();
				// This form has no MdiParent, so it opens as its own window.
				frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseHazardsNOHSCs frm = new UserInterface.BrowseHazardsNOHSCs();
					frm.Show();
				}
				else
				{
					//No, just warn them and exit the method
					MessageBox.Show("You do not have authority to access this information", "Small Problem");
				}
			}
		}

		private void btnMSDS_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewSafety) == true)
			{
				//Yes the user is authorised
				//Call upon the user interface method
				UserInterface.BrowseMSDSRegisters frm = new UserInterface.BrowseMSDSRegisters();
				frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseMSDSRegisters frm = new UserInterface.BrowseMSDSRegisters();
					frm.Show();
				}
				else
				{
					//No, just warn them and exit the method
					MessageBox.Show("You do not have authority to access this information", "Small Problem");
				}
			}
		}

		private void btnSOPs_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewSafety) == true)
			{
				//Yes the user is authorised
				//Call upon the user interface method
				UserInterface.BrowseSOPs frm = new UserInterface.BrowseSOPs();
				frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseSOPs frm = new UserInterface.BrowseSOPs();
					frm.Show();
				}
				else
				{
					//No, just warn them and exit the method
					MessageBox.Show("You do not have authority to access this information", "Small Problem");
				}
			}
		}

		private void btnCertifications_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			ViewCertifications();
		}

		private void mnuCertifications_ItemClick_1(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			ViewCertifications();
		}

		/// <summary>
		/// The certification button and menu item both come through here, so the ViewSafety gate
		/// applies to both.
		/// </summary>
		private void ViewCertifications()
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewSafety) == true)
			{
				//Yes the user is authorised
				//Call upon the user interface method
				UserInterface.BrowseCertifications frm = new UserInterface.BrowseCertifications();
				frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseCertifications frm = new UserInterface.BrowseCertifications();
					frm.Show();
				}
				else
				{
					//No, just warn them and exit the method
					MessageBox.Show("You do not have authority to access this information", "Small Problem");
				}
			}
		}

		private void mnuRiskCalc_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
            // This modal dialog opens without any permission check.
            using (UserInterface.RiskCalculator frm = new UserInterface.RiskCalculator(0))
            {
                frm.ShowDialog();
            }
		}

		/// <summary>
		/// Risk assessments open without any permission check, outside the MDI parent.
		/// </summary>
		private void mnuBrowseRisks_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
            UserInterface.BrowseRiskAssessments frm = new UserInterface.BrowseRiskAssessments();
			frm.Show();
		}
        
		private void mnuCheckUpdates_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
            //Audit Update Activity
            Utils.UpdateAudit("Update NorlaVio chosen !", GlobalVars.gintUserID);
			// One menu item does three jobs depending on the updater state: it cancels a check or
			// download in progress, installs a ready update, or starts a new check. The updater
			// event handlers below keep its caption in step with the job it will do next.
			switch (this.automaticUpdater1.UpdateStepOn)
			{
				case wyDay.Controls.UpdateStepOn.Checking:
				case wyDay.Controls.UpdateStepOn.DownloadingUpdate:
				case wyDay.Controls.UpdateStepOn.ExtractingUpdate:
					//cancel checking
					this.automaticUpdater1.Cancel();
					break;
				case wyDay.Controls.UpdateStepOn.UpdateAvailable:
				case wyDay.Controls.UpdateStepOn.UpdateDownloaded:
				case wyDay.Controls.UpdateStepOn.UpdateReadyToInstall:
					//Install
					this.automaticUpdater1.InstallNow();
					break;
				default:
					// The updater control is made visible before the forced check so its progress
					// can be seen.
					this.automaticUpdater1.Visible = true;
					this.automaticUpdater1.ForceCheckForUpdate();
					break;
			}
		}

		private void automaticUpdater_ClosingAborted(object sender, EventArgs e)
		{
			MessageBox.Show("The updater has experienced a problem. Please re-download the update and try again.", "Small problem");
		}

		private void automaticUpdater_CheckingFailed(object sender, wyDay.Controls.FailArgs e)
		{
			// After a failure, cancel, up-to-date result or failed download, the caption goes back
			// to the plain check text, so the next click starts a fresh check.
			this.mnuCheckUpdates.Caption = this.automaticUpdater1.Translation.CheckForUpdatesMenu;
		}

		private void automaticUpdater_Cancelled(object sender, EventArgs e)
		{
			this.mnuCheckUpdates.Caption = this.automaticUpdater1.Translation.CheckForUpdatesMenu;
		}

		private void automaticUpdater_BeforeChecking(object sender, wyDay.Controls.BeforeArgs e)
		{
			this.mnuCheckUpdates.Caption = this.automaticUpdater1.Translation.CancelCheckingMenu;
		}

		private void automaticUpdater_BeforeDownloading(object sender, wyDay.Controls.BeforeArgs e)
		{
			this.mnuCheckUpdates.Caption = this.automaticUpdater1.Translation.CancelUpdatingMenu;
		}

		private void automaticUpdater_UpdateAvailable(object sender, EventArgs e)
		{
			this.mnuCheckUpdates.Caption = this.automaticUpdater1.Translation.DownloadUpdateMenu;
			// This only tells the user about the update. The download starts when the menu item is
			// clicked while the state is UpdateAvailable.
			DevExpress.XtraEditors.XtraMessageBox.Show("Please select the update menu item from the Help menu", "An update is available");
		}

		private void automaticUpdater_ReadyToBeInstalled(object sender, EventArgs e)
		{
			this.mnuCheckUpdates.Caption = this.automaticUpdater1.Translation.InstallUpdateMenu;
		}

		private void automaticUpdater_UpToDate(object sender, wyDay.Controls.SuccessArgs e)
		{
			this.mnuCheckUpdates.Caption = this.automaticUpdater1.Translation.CheckForUpdatesMenu;
		}

		private void automaticUpdater_DownloadingOrExtractingFailed(object sender, wyDay.Controls.FailArgs e)
		{
			this.mnuCheckUpdates.Caption = this.automaticUpdater1.Translation.CheckForUpdatesMenu;
		}

        private void mnuSkillsMatrix_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

        }

        private void muPermissions_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Permission editing uses the same gate as the Preferences form.
            if (!Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ManageSetup) && GlobalVars.gintSecurityLevel <= (byte)Constants.SecurityLevels.StandardUser)
            {
                MessageBox.Show("You do not have permission to use this module", "Small problem");
                return;
            }
            using (UserInterface.CRUDPermissions frm = new UserInterface.CRUDPermissions())
            {
                frm.ShowDialog();
            }
        }

        private void btnViewRosterSchedule_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            ManageRosters();
        }

        private void btnAddRoster_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            //Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.AddInspection) == true)
			{
				//Yes the user is authorised
                //Call upon the user interface method
				UserInterface.CRRoster frm = new UserInterface.CRRoster(0);
                frm.MdiParent = this;

                frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.CRRoster frm = new UserInterface.CRRoster(0);
                    frm.MdiParent = this;

					frm.Show();
				}
				else
				{
					//No, just warn them and exit the method
					MessageBox.Show("You do not have authority to access this information", "Small Problem");
				}
			}
        }

        private void btnAssignRoster_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
			//Is the user authorised to access this form?
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewInspection) == true)
			{
				//Yes the user is authorised
                //Call upon the user interface method
				UserInterface.BrowseRosterTemplates frm = new UserInterface.BrowseRosterTemplates();
                frm.MdiParent = this;

                frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseRosterTemplates frm = new UserInterface.BrowseRosterTemplates();
                    frm.MdiParent = this;

					frm.Show();
				}
				else
				{
					//No, just warn them and exit the method
					MessageBox.Show("You do not have authority to access this information", "Small Problem");
				}
			}
        }

        private void btnListIndividualRoster_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseRosters();
        }

        private void navRoster_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            ManageRosters();
        }

		/// <summary>
		/// This is shared by the roster schedule button and the nav bar roster link.
		/// </summary>
		private void ManageRosters()
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewInspection) == true)
			{
				//Yes the user is authorised
                //Call upon the user interface method
				UserInterface.ManageRosters frm = new UserInterface.ManageRosters();
                frm.MdiParent = this;

                frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.ManageRosters frm = new UserInterface.ManageRosters();
                    frm.MdiParent = this;

					frm.Show();
				}
				else
				{
					//No, just warn them and exit the method
					MessageBox.Show("You do not have authority to access this information", "Small Problem");
				}
			}
		}

        private void navAccommodation_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            BrowseRosters();
        }

		/// <summary>
		/// This is shared by the individual roster list button and the accommodation nav link.
		/// </summary>
		private void BrowseRosters()
		{
			//Is the user authorised to access this form?
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewInspection) == true)
			{
				//Yes the user is authorised
                //Call upon the user interface method
				UserInterface.BrowseRosters frm = new UserInterface.BrowseRosters();
                frm.MdiParent = this;

                frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseRosters frm = new UserInterface.BrowseRosters();
                    frm.MdiParent = this;

					frm.Show();
				}
				else
				{
					//No, just warn them and exit the method
					MessageBox.Show("You do not have authority to access this information", "Small Problem");
				}
			}
        }

        private void btnAccommodationOptions_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

        }


		/// <summary>
		/// Users who fail both checks get no message here; the click simply does nothing.
		/// </summary>
		private void btnNotifications_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.EditNotification) == true)
			{
				//Yes the user is authorised
				//Call upon the user interface method
				UserInterface.BrowseNotifications frm = new UserInterface.BrowseNotifications();
                frm.MdiParent = this;

				frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseNotifications frm = new UserInterface.BrowseNotifications();
                    frm.MdiParent = this;

					frm.Show();
				}
			}
		}

		/// <summary>
		/// Bookings open as an MDI child with no permission check.
		/// </summary>
		private void navAllBookings_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
		{
			UserInterface.BrowseATMBookings frm = new UserInterface.BrowseATMBookings();
			frm.MdiParent = this;

			frm.Show();
		}

		/// <summary>
		/// This form opens outside the MDI parent. Users who fail both checks get no message.
		/// </summary>
		private void btnChargeGroups_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
            //Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewJob) == true)
			{
				//Yes the user is authorised
                //Call upon the user interface method
				UserInterface.BrowseChargeGroups frm = new UserInterface.BrowseChargeGroups();

                frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseChargeGroups frm = new UserInterface.BrowseChargeGroups();

					frm.Show();
				}
			}
		}

		private void btnBusinessRules_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
            //Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.EditNotification) == true)
			{
				//Yes the user is authorised
                //Call upon the user interface method
				UserInterface.BrowseProjectFormulae frm = new UserInterface.BrowseProjectFormulae();
                frm.MdiParent = this;

                frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseProjectFormulae frm = new UserInterface.BrowseProjectFormulae();
                    frm.MdiParent = this;

					frm.Show();
				}
			}
		}

		private void btnJobChargeRates_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			
		}

		private void mnuProjectChargeRates_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewJob) == true)
			{
				//Yes the user is authorised
				//Call upon the user interface method
				UserInterface.BrowseProjectChargeRates frm = new UserInterface.BrowseProjectChargeRates();
				frm.MdiParent = this;

				frm.Show();
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					//Yes the user is authorised
					//Call upon the user interface method
					UserInterface.BrowseProjectChargeRates frm = new UserInterface.BrowseProjectChargeRates();
					frm.MdiParent = this;

					frm.Show();
				}
			}
		}

		private void mnuRawPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			using (UserInterface.RawPrint frm = new UserInterface.RawPrint())
			{
				frm.ShowDialog();
			}
		}

		/// <summary>
		/// The report is disposed only after the modal preview closes. Users who fail both checks
		/// get no message.
		/// </summary>
		private void mnuTimesWorked_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			//Is the user authorised to access this form?
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewInspection) == true)
			{
				using (UserInterface.rptEmployeeHours rpt = new UserInterface.rptEmployeeHours())
				{
					rpt.ShowPreviewDialog();
				}
			}
			else
			{
				if (GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
				{
					using (UserInterface.rptEmployeeHours rpt = new UserInterface.rptEmployeeHours())
					{
						rpt.ShowPreviewDialog();
					}
				}
			}
		}

        /// <summary>
        /// The dashboard opens as a separate window with no permission check.
        /// </summary>
        private void mnuDashboard_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            UserInterface.Dashboard frm = new UserInterface.Dashboard();
            frm.Show();
        }

        private void mnuDashboardViewer_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The viewer is modal, so this handler waits until the dialog closes.
            UserInterface.DashView frm = new UserInterface.DashView();
            frm.ShowDialog();
        }

        /// <summary>
        /// This opens certifications modally, behind the same ViewSafety gate used by
        /// ViewCertifications.
        /// </summary>
        private void btnCertifications_ItemClick_1(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ViewSafety) == false && GlobalVars.gintSecurityLevel <= (byte)Constants.SecurityLevels.StandardUser)
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
                return;
            }
            using (UserInterface.BrowseCertifications frm = new UserInterface.BrowseCertifications())
            {
                frm.ShowDialog();
            }
        }

		private void mnuUpdateAssetCerts_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			// Asset certification opens modally without a permission check.
			using (UserInterface.CertifyAsset frm = new UserInterface.CertifyAsset())
			{
				frm.ShowDialog();
			}
		}

        private void mnuUpdatePeopleLics_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }

		private void mnuCollectSNMPData_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			// Fixed arguments are passed straight to SNMPTable.Main, which runs on the UI thread,
			// so the window waits until it returns.
			String[] args = { "localhost", "public", "host" };

            SNMPTable.Main(args);
		}

		/// <summary>
		/// The incident forms and their lookup lists open as separate windows with no permission
		/// check.
		/// </summary>
		private void mnuIncidents_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			UserInterface.BrowseIncidents frm = new UserInterface.BrowseIncidents();
			frm.Show();
		}

		private void mnuIncidentTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			UserInterface.BrowseIncidentTypes frm = new UserInterface.BrowseIncidentTypes();
			frm.Show();
		}

		private void mnuIncidentCategories_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			UserInterface.BrowseIncidentCategories frm = new UserInterface.BrowseIncidentCategories();
			frm.Show();
		}

		private void mnuIncidentStatus_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			UserInterface.BrowseIncidentStatus frm = new UserInterface.BrowseIncidentStatus();
			frm.Show();
		}

		private void mnuInjuryTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			UserInterface.BrowseInjuryTypes frm = new UserInterface.BrowseInjuryTypes();
			frm.Show();
		}

		private void mnuInjuryResponses_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			UserInterface.BrowseInjuryResponses frm = new UserInterface.BrowseInjuryResponses();
			frm.Show();
		}
    }


}
