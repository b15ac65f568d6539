/*
 * Nine members numbered 0 to 8; DocID is 4 here but 6 in SOPFields.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SWMSFields
    {
        ID,
        JobID,
        TaskID,
        SOPID,
        DocID,
        Certifications,
        Equipment,
        ControlMeasures,
        Comments
    }
}
