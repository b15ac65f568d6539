/*
 * Offers static find, save and delete calls for parts that forward to
 * NorlaVio.DataAccessLayer.Parts and return its results without change. Nothing is stored between
 * calls. Save needs the part's ID to pick between updating an existing row and inserting a new
 * one.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer {
	public class Parts {
		public static List<Part> Find() {
			return NorlaVio.DataAccessLayer.Parts.SelectAll();
		}
		public static Part FindByID(int ID) {
			return NorlaVio.DataAccessLayer.Parts.SelectById(ID);
		}
		public static List<Part> FindBy(PartFields fieldName, object value) {
			return NorlaVio.DataAccessLayer.Parts.SelectBy(fieldName, value);
		}
		public static List<Part> FindBy(PartFields fieldName, string operatorType, object value) {
			return NorlaVio.DataAccessLayer.Parts.SelectBy(fieldName, operatorType, value);
		}
		public static List<Part> FindBy(PartFields fieldName, object value, PartFields sortField) {
			return NorlaVio.DataAccessLayer.Parts.SelectBy(fieldName, value, sortField);
		}
		/// <summary>
		/// Combines a filter with a sort column; both enum values and the operator string go to the
		/// data layer untouched.
		/// </summary>
		public static List<Part> FindBy(PartFields fieldName, string operatorType, object value, PartFields sortField) {
			return NorlaVio.DataAccessLayer.Parts.SelectBy(fieldName, operatorType, value, sortField);
		}
		/// <summary>
		/// An existing ID leads to Update, anything else to Insert by ref. The returned bool comes
		/// straight from the data layer.
		/// </summary>
		public static bool Save(ref Part part) {
			var i = false;
			// A null lookup result is the only signal for Insert; the found row itself is
			// discarded.
			if (NorlaVio.DataAccessLayer.Parts.SelectById(part.ID) != null)
			{
				i = NorlaVio.DataAccessLayer.Parts.Update(part);
			}
			else
            {
                i = NorlaVio.DataAccessLayer.Parts.Insert(ref part);
				}
			return i;
		}
		public static bool Delete(Part part) {
			return NorlaVio.DataAccessLayer.Parts.Delete(part);
		}
	}
}
