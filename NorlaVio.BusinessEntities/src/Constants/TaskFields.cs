/*
 * Twenty-three members numbered 0 to 22 in declaration order; StartDateTime is 7, EndDateTime 8,
 * and PartsRequired, PartsOrdered and PartsReceived run 15 to 17.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TaskFields
    {
        ID,
        JobID,
        ProjectID,
        TaskNum,
        JobNum,
        ItemID,
        Details,
        StartDateTime,
        EndDateTime,
        Duration,
        EmpID,
        TaskType,
        TaskStatus,
        EquipID,
        TaskContact,
        PartsRequired,
        PartsOrdered,
        PartsReceived,
        Charge,
        GLAccount,
        Invoiced,
        UpdateUser,
        Updated
    }
}
