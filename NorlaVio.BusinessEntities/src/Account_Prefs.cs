/*
 * Carries one set of account preferences as plain properties over private fields: several on/off
 * switches for export targets and credit handling, plus a license count. Setters store values
 * without checks and nothing here reacts to them. Any rule linking the switches to each other is
 * therefore not enforced by this class.
 */
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class Account_Prefs : BusinessEntity
    {
        private int _ID;
        private bool _Active = false;
        private bool _UseArrow = false;
        private bool _UseMYOB = false;
        private bool _UseQuicken = false;
        private bool _UseXero = false;
        private bool _FlagExportedAsPaid = false;
        /// <summary>
        /// Starts at 2 rather than zero, so a new instance reports two licenses until a caller
        /// overwrites it. No lower or upper bound is enforced.
        /// </summary>
        private int _Licenses = 2;
        private bool _EnforceCreditHold = false;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public bool Active
        {
            get { return _Active; }
            set { _Active = value; }
        }

        public bool UseArrow
        {
            get { return _UseArrow; }
            set { _UseArrow = value; }
        }

        public bool UseMYOB
        {
            get { return _UseMYOB; }
            set { _UseMYOB = value; }
        }

        public bool UseQuicken
        {
            get { return _UseQuicken; }
            set { _UseQuicken = value; }
        }
        public bool UseXero
        {
            get { return _UseXero; }
            set { _UseXero = value; }
        }

        public bool FlagExportedAsPaid
        {
            get { return _FlagExportedAsPaid; }
            set { _FlagExportedAsPaid = value; }
        }
        public int Licenses
        {
            get { return _Licenses; }
            set { _Licenses = value; }
        }

        public bool EnforceCreditHold
        {
            get { return _EnforceCreditHold; }
            set { _EnforceCreditHold = value; }
        }

    }
}
