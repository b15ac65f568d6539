/*
 * Gives the business layer static find, save and delete calls for operating-hours headers, each
 * passing its arguments unchanged to NorlaVio.DataAccessLayer.OperatingHoursHeaders. The class
 * holds no state, so callers need no setup order. Lookups return the data layer's list or entity
 * as is, and the sort-field overloads only add a sort column to the same call.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer {
	public class OperatingHoursHeaders {
		public static List<OperatingHoursHeader> Find() {
			return NorlaVio.DataAccessLayer.OperatingHoursHeaders.SelectAll();
		}
		public static OperatingHoursHeader FindByID(int ID) {
			return NorlaVio.DataAccessLayer.OperatingHoursHeaders.SelectById(ID);
		}
		public static List<OperatingHoursHeader> FindBy(OperatingHoursHeaderFields fieldName, object value) {
			return NorlaVio.DataAccessLayer.OperatingHoursHeaders.SelectBy(fieldName, value);
		}
		public static List<OperatingHoursHeader> FindBy(OperatingHoursHeaderFields fieldName, string operatorType, object value) {
			return NorlaVio.DataAccessLayer.OperatingHoursHeaders.SelectBy(fieldName, operatorType, value);
		}
		public static List<OperatingHoursHeader> FindBy(OperatingHoursHeaderFields fieldName, object value, OperatingHoursHeaderFields sortField) {
			return NorlaVio.DataAccessLayer.OperatingHoursHeaders.SelectBy(fieldName, value, sortField);
		}
		public static List<OperatingHoursHeader> FindBy(OperatingHoursHeaderFields fieldName, string operatorType, object value, OperatingHoursHeaderFields sortField) {
			return NorlaVio.DataAccessLayer.OperatingHoursHeaders.SelectBy(fieldName, operatorType, value, sortField);
		}
		/// <summary>
		/// Reads the row for operatinghoursheader.ID first: a found row means Update with the
		/// entity as given, otherwise Insert receives it by ref and may replace the caller's
		/// variable. The bool result is whatever that one write call returns.
		/// </summary>
		public static bool Save(ref OperatingHoursHeader operatinghoursheader) {
			var i = false;
			if (NorlaVio.DataAccessLayer.OperatingHoursHeaders.SelectById(operatinghoursheader.ID) != null)
			{
				i = NorlaVio.DataAccessLayer.OperatingHoursHeaders.Update(operatinghoursheader);
			}
			else
            {
                i = NorlaVio.DataAccessLayer.OperatingHoursHeaders.Insert(ref operatinghoursheader);
				}
			return i;
		}
		public static bool Delete(OperatingHoursHeader operatinghoursheader) {
			return NorlaVio.DataAccessLayer.OperatingHoursHeaders.Delete(operatinghoursheader);
		}
	}
}
