/*
 * Describes one job status: its code and name, an active flag, an open-jobs-list flag, escalation
 * settings, and display colours and font given as text. It derives from BusinessEntity, and its
 * properties store values without checks.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class JobStatuses : BusinessEntity
    {
        private int _ID;
        private string _StatusCode;
        /// <summary>
        /// A string here, while Job.JobStatus is an int; the int that Job holds has the same type
        /// as ID in this class.
        /// </summary>
        private string _JobStatus;
        private bool _IsActive;
        private bool _OpenJobsList;
        /// <summary>
        /// EscalateTo and EscalateTime are plain ints; no unit or target check is made here.
        /// </summary>
        private int _EscalateTo;
        private int _EscalateTime;
        /// <summary>
        /// Colours and font are strings that nothing here converts or validates, and because a
        /// property is named Font, the System.Drawing.Font type must be written in full inside this
        /// class.
        /// </summary>
        private string _BackColor1;
        private string _BackColor2;
        private string _ForeColor;
        private string _Font;
        private string _FontStyle;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string StatusCode
        {
            get { return _StatusCode; }
            set { _StatusCode = value; }
        }
        public string JobStatus
        {
            get { return _JobStatus; }
            set { _JobStatus = value; }
        }
        public bool IsActive
        {
            get { return _IsActive; }
            set { _IsActive = value; }
        }
        public bool OpenJobsList
        {
            get { return _OpenJobsList; }
            set { _OpenJobsList = value; }
        }
        public int EscalateTo
        {
            get { return _EscalateTo; }
            set { _EscalateTo = value; }
        }
        public int EscalateTime
        {
            get { return _EscalateTime; }
            set { _EscalateTime = value; }
        }
        public string BackColor1
        {
            get { return _BackColor1; }
            set { _BackColor1 = value; }
        }
        public string BackColor2
        {
            get { return _BackColor2; }
            set { _BackColor2 = value; }
        }
        public string ForeColor
        {
            get { return _ForeColor; }
            set { _ForeColor = value; }
        }
        public string Font
        {
            get { return _Font; }
            set { _Font = value; }
        }
        public string FontStyle
        {
            get { return _FontStyle; }
            set { _FontStyle = value; }
        }
        

    }
}
