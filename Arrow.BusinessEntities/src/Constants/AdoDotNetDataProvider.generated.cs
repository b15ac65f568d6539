/*
 * Lists three data provider choices: SqlClient is 0, OleDb 1, Odbc 2.
 */
namespace Arrow.BusinessEntities.Constants
{
public enum AdoDotNetDataProvider
{
	SqlClient, OleDb, Odbc
}
}
