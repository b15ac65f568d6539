namespace NorlaVio.BusinessEntities.Constants
{
    /// <summary>
    /// Named employee security levels (1 to 5); above StandardUser a user may delete as with the delete rights.
    /// </summary>
    public enum SecurityLevels : byte
    {
        StandardUser = 3
    }
}
