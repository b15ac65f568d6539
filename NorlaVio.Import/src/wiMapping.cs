namespace NorlaVio.Import
{
    /// <summary>
    /// One mapping of the import wizard: a CSV column onto a table column of the given .NET type name, and the
    /// value of that CSV column in the line being imported.
    /// </summary>
    public class wiMapping
    {
        public wiMapping(string csvField, string sqlField, string sqlFieldDataType)
        {
            CSVField = csvField;
            SQLField = sqlField;
            SQLFieldDataType = sqlFieldDataType;
        }

        public string CSVField { get; private set; }
        public string SQLField { get; private set; }
        public string SQLFieldDataType { get; private set; }
        public string CSVData { get; set; }
    }
}
