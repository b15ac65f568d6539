namespace NorlaVio.BusinessEntities.Constants
{
    /// <summary>
    /// The job editor chosen by Job_Prefs.JobForm (1 = CRUD1Job ... 5 = CRUD5Job).
    /// </summary>
    public enum JobForms
    {
        Job1 = 1,
        Job2,
        Job3,
        Job4,
        Job5
    }
}
