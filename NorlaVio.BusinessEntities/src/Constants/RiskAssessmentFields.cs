/*
 * Nine members numbered 0 to 8 by position; LikelyRisk, ConsequenceRisk and RiskScore are 6, 7 and
 * 8.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum RiskAssessmentFields
    {
        ID,
        AssessmentDate,
        ProjectID,
        JobID,
        AssetID,
        AssessorID,
        LikelyRisk,
        ConsequenceRisk,
        RiskScore
    }
}
