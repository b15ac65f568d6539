/*
 * Fifteen members numbered 0 to 14; the ID members from AssetID to StockID run 8 to 14.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum ToDoListFields
    {
        ID,
        ItemName,
        DueDate,
        PromptDate,
        Description,
        StatusID,
        Active,
        Priority,
        AssetID,
        CustomerID,
        DocID,
        EmpID,
        ProjectID,
        JobID,
        StockID
    }
}
