namespace NorlaVio.BusinessEntities.Constants
{
    /// <summary>
    /// Where a new job's address is filled from, as Job_Prefs.FillAddressPriority.
    /// </summary>
    public enum JobAddress
    {
        Customer,
        Asset
    }
}
