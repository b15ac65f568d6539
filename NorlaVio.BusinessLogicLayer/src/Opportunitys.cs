/*
 * Routes opportunity lookups, saves and deletes from the business layer to
 * NorlaVio.DataAccessLayer.Opportunitys, one data-layer call per method apart from Save. No fields
 * are kept, so every call stands alone. Filtering, operators and sorting are decided below this
 * layer.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer {
	public class Opportunitys {
		public static List<Opportunity> Find() {
			return NorlaVio.DataAccessLayer.Opportunitys.SelectAll();
		}
		public static Opportunity FindByID(int ID) {
			return NorlaVio.DataAccessLayer.Opportunitys.SelectById(ID);
		}
		public static List<Opportunity> FindBy(OpportunityFields fieldName, object value) {
            return NorlaVio.DataAccessLayer.Opportunitys.SelectBy(fieldName, value);
		}
		/// <summary>
		/// operatorType is an uninterpreted string here; whatever it holds reaches SelectBy as is.
		/// </summary>
		public static List<Opportunity> FindBy(OpportunityFields fieldName, string operatorType, object value) {
			return NorlaVio.DataAccessLayer.Opportunitys.SelectBy(fieldName, operatorType, value);
		}
		public static List<Opportunity> FindBy(OpportunityFields fieldName, object value, OpportunityFields sortField) {
			return NorlaVio.DataAccessLayer.Opportunitys.SelectBy(fieldName, value, sortField);
		}
		public static List<Opportunity> FindBy(OpportunityFields fieldName, string operatorType, object value, OpportunityFields sortField) {
			return NorlaVio.DataAccessLayer.Opportunitys.SelectBy(fieldName, operatorType, value, sortField);
		}
		/// <summary>
		/// Chooses between Update and Insert by looking up the ID first. The lookup and the write
		/// are two separate calls.
		/// </summary>
		public static bool Save(ref Opportunity opportunity) {
			var i = false;
			// Only the null or non-null outcome of this read matters: a found row sends the entity
			// to Update, no row sends it to Insert by ref, which may reassign the caller's
			// reference.
			if (NorlaVio.DataAccessLayer.Opportunitys.SelectById(opportunity.ID) != null)
			{
				i = NorlaVio.DataAccessLayer.Opportunitys.Update(opportunity);
			}
			else
            {
                i = NorlaVio.DataAccessLayer.Opportunitys.Insert(ref opportunity);
				}
			return i;
		}
		public static bool Delete(Opportunity opportunity) {
			return NorlaVio.DataAccessLayer.Opportunitys.Delete(opportunity);
		}
	}
}
