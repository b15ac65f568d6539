// Stand-in for the wyDay AutomaticUpdater control (wyDay.Controls), which is not served here.
// Only the members NorlaVioMain uses. There is no update server: a check always finds the
// program up to date, and the control never closes the program to install (ClosingForInstall false).
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace wyDay.Controls
{
    public enum UpdateType { Automatic, CheckAndDownload, OnlyCheck, DoNothing }

    public enum UpdateStepOn { Nothing, Checking, DownloadingUpdate, ExtractingUpdate, UpdateAvailable, UpdateDownloaded, UpdateReadyToInstall }

    public class FailArgs : EventArgs
    {
    }

    public class BeforeArgs : EventArgs
    {
    }

    public class SuccessArgs : EventArgs
    {
    }

    public class Translation
    {
        public string CheckForUpdatesMenu = "Check for updates";
        public string CancelCheckingMenu = "Cancel update checking";
        public string CancelUpdatingMenu = "Cancel updating";
        public string DownloadUpdateMenu = "Download and Update now";
        public string InstallUpdateMenu = "Install update now";
    }

    public class AutomaticUpdater : Control, ISupportInitialize
    {
        public AutomaticUpdater()
        {
            Translation = new Translation();
            UpdateStepOn = UpdateStepOn.Nothing;
        }

        public Form ContainerForm { get; set; }
        public string GUID { get; set; }
        public UpdateType UpdateType { get; set; }
        public int WaitBeforeCheckSecs { get; set; }
        public string wyUpdateCommandline { get; set; }
        public Translation Translation { get; private set; }
        public UpdateStepOn UpdateStepOn { get; private set; }
        public bool ClosingForInstall { get { return false; } }

        public event EventHandler Cancelled;
        public event EventHandler ClosingAborted;
        public event EventHandler ReadyToBeInstalled;
        public event EventHandler UpdateAvailable;
        public event EventHandler<FailArgs> CheckingFailed;
        public event EventHandler<BeforeArgs> BeforeChecking;
        public event EventHandler<BeforeArgs> BeforeDownloading;
        public event EventHandler<SuccessArgs> UpToDate;
        public event EventHandler<FailArgs> DownloadingOrExtractingFailed;

        /// <summary>Checks for an update: with no update server, the answer is always "up to date".</summary>
        public bool ForceCheckForUpdate()
        {
            if (BeforeChecking != null) BeforeChecking(this, new BeforeArgs());
            UpdateStepOn = UpdateStepOn.Nothing;
            if (UpToDate != null) UpToDate(this, new SuccessArgs());
            return true;
        }

        public bool Cancel()
        {
            UpdateStepOn = UpdateStepOn.Nothing;
            if (Cancelled != null) Cancelled(this, EventArgs.Empty);
            return true;
        }

        /// <summary>Nothing is ever downloaded, so there is nothing to install.</summary>
        public bool InstallNow()
        {
            return false;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
