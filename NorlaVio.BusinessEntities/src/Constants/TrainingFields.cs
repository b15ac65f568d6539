/*
 * Fifteen members take values 0 to 14 by position; DateCommenced, DateCompleted and RenewalDate
 * are 3, 4 and 5.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TrainingFields
    {
        ID,
        SOPID,
        EmpID,
        DateCommenced,
        DateCompleted,
        RenewalDate,
        TrainingCode,
        TrainingLevel,
        AssessmentIssued,
        Assessor,
        Notes,
        DocID,
        Competent,
        Authorised,
        AuthorisedBy
    }
}
