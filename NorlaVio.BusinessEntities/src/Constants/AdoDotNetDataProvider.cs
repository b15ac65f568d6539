/*
 * Names three ADO.NET provider families, with values SqlClient 0, OleDb 1 and Odbc 2.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
    public enum AdoDotNetDataProvider
	{
		SqlClient,
		OleDb,
		Odbc,
	}
}
