/*
 * Describes one task status as an integer ID, a StatusCode, its TaskStatus text, an IsActive flag
 * and an UpdateJobStatus flag. StatusCode and TaskStatus have no initializer and start null, and
 * IsActive starts false, so a new status reads as inactive until a caller sets it; values pass
 * through the properties without checks.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class TaskStatuses : BusinessEntity
    {
        private int _ID;
        private string _StatusCode;
        private string _TaskStatus;
        private bool _IsActive;
        private bool _UpdateJobStatus;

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

        public string TaskStatus
        {
            get { return _TaskStatus; }
            set { _TaskStatus = value; }
        }

        public bool IsActive
        {
            get { return _IsActive; }
            set { _IsActive = value; }
        }

        public bool UpdateJobStatus
        {
            get { return _UpdateJobStatus; }
            set { _UpdateJobStatus = value; }
        }
    }
}
