/*
 * Exposes market-type reads and writes as static methods that hand each call straight to the data
 * layer class of the same name in NorlaVio.DataAccessLayer. The class keeps no state, so calls may
 * come in any order. Queries return whatever that layer gives back, and Save picks Update or
 * Insert from an ID lookup before writing.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	public class MarketTypes
	{
		public static List<MarketType> Find()
		{
			return NorlaVio.DataAccessLayer.MarketTypes.SelectAll();
		}

		public static MarketType FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.MarketTypes.SelectById(ID);
		}

		public static List<MarketType> FindBy(MarketTypeFields fieldName, object value)
		{
			return NorlaVio.DataAccessLayer.MarketTypes.SelectBy(fieldName, value);
		}

		/// <summary>
		/// The operator string is passed on unchanged; this class does no checking of it or of
		/// value.
		/// </summary>
		public static List<MarketType> FindBy(MarketTypeFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.MarketTypes.SelectBy(fieldName, operatorType, value);
		}

		public static List<MarketType> FindBy(MarketTypeFields fieldName, object value, MarketTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.MarketTypes.SelectBy(fieldName, value, sortField);
		}

		public static List<MarketType> FindBy(MarketTypeFields fieldName, string operatorType, object value, MarketTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.MarketTypes.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves one market type. An existing ID is updated and any other ID goes through Insert.
		/// </summary>
		public static bool Save(ref MarketType markettype)
		{
			bool result;
			// A non-null result from SelectById counts as an existing row; the row's contents are
			// not used.
			if (NorlaVio.DataAccessLayer.MarketTypes.SelectById(markettype.ID) != null)
			{
				result = NorlaVio.DataAccessLayer.MarketTypes.Update(markettype);
            }
            else
            {
                result = NorlaVio.DataAccessLayer.MarketTypes.Insert(ref markettype);
            }
			return result;
		}

		public static bool Delete(MarketType markettype)
		{
			return NorlaVio.DataAccessLayer.MarketTypes.Delete(markettype);
		}
	}
}
