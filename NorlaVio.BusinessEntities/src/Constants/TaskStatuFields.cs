/*
 * Five members numbered 0 to 4; TaskStatus is 2, against 12 in TaskFields.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TaskStatuFields
    {
        ID,
        StatusCode,
        TaskStatus,
        IsActive,
        UpdateJobStatus
    }
}
