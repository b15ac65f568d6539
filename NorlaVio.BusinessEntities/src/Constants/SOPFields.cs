/*
 * Seven members take implicit values 0 through 6, DocID last.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SOPFields
    {
        ID,
        Title,
        SOPNum,
        PreRequisite,
        RenewalPeriod,
        ClientID,
        DocID
    }
}
