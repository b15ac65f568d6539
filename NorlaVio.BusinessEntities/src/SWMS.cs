/*
 * Holds one SWMS record in memory, pairing integer IDs for a job, a task, an SOPID and a DocID
 * with free-text certifications, equipment, control measures and comments. Each property reads or
 * writes its backing field directly, with no validation or derived values, so any checking has to
 * happen in the code that fills or saves the entity.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class SWMS : BusinessEntity
    {
        private int _ID;          
        private int _JobID;                  
        private int _TaskID;                 
        /// <summary>
        /// The text fields start as String.Empty, so a new instance reads back empty strings rather
        /// than null unless a caller assigns null explicitly.
        /// </summary>
        private string _Certifications = String.Empty;  
        private string _Equipment = String.Empty;  
        private string _ControlMeasures = String.Empty;  
        private int _SOPID;                  
        private int _DocID;                 
        private string _Comments = String.Empty;        

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }

        public int TaskID
        {
            get { return _TaskID; }
            set { _TaskID = value; }
        }

        public string Certifications
        {
            get { return _Certifications; }
            set { _Certifications = value; }
        }

        public string Equipment
        {
            get { return _Equipment; }
            set { _Equipment = value; }
        }

        public string ControlMeasures
        {
            get { return _ControlMeasures; }
            set { _ControlMeasures = value; }
        }

        public int SOPID
        {
            get { return _SOPID; }
            set { _SOPID = value; }
        }

        public int DocID
        {
            get { return _DocID; }
            set { _DocID = value; }
        }

        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }
    }
}
