/*
 * Stores one risk assessment: its date, links by int ID to a project, job, asset and assessor, two
 * int risk ratings and a decimal score. The class does not calculate RiskScore from LikelyRisk and
 * ConsequenceRisk. All three are stored independently, so a score set once is not updated when a
 * rating changes later.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for RiskAssessment
    /// </summary>
    public class RiskAssessment : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private DateTime _AssessmentDate = DateTime.MinValue;
        public DateTime AssessmentDate
        {
            get { return _AssessmentDate; }
            set { _AssessmentDate = value; }
        }

        private int _ProjectID = 0;
        public int ProjectID
        {
            get { return _ProjectID; }
            set { _ProjectID = value; }
        }

        private int _JobID = 0;
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }

        private int _AssetID = 0;
        public int AssetID
        {
            get { return _AssetID; }
            set { _AssetID = value; }
        }

        private int _AssessorID = 0;
        public int AssessorID
        {
            get { return _AssessorID; }
            set { _AssessorID = value; }
        }

        /// <summary>
        /// Both ratings are unbounded ints starting at zero; no range is enforced, so out-of-scale
        /// values are stored as given.
        /// </summary>
        private int _LikelyRisk = 0;
        public int LikelyRisk
        {
            get { return _LikelyRisk; }
            set { _LikelyRisk = value; }
        }

        private int _ConsequenceRisk = 0;
        public int ConsequenceRisk
        {
            get { return _ConsequenceRisk; }
            set { _ConsequenceRisk = value; }
        }

        /// <summary>
        /// 0.0M carries one decimal place of scale, so an unset score formats as "0.0".
        /// </summary>
        private decimal _RiskScore = 0.0M;
        public decimal RiskScore
        {
            get { return _RiskScore; }
            set { _RiskScore = value; }
        }

        public RiskAssessment() { }
    }
    
    
}
