/*
 * Wraps operating-hour records in static methods that forward each argument unchanged to
 * NorlaVio.DataAccessLayer.OperatingHours and return its result. No state is held between calls.
 * Save first reads by ID and only then writes, and FindMax returns the data layer's SelectMax
 * result for one truck ID.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer {
	public class OperatingHours {
		public static List<OperatingHour> Find() {
			return NorlaVio.DataAccessLayer.OperatingHours.SelectAll();
		}
		public static OperatingHour FindByID(int ID) {
			return NorlaVio.DataAccessLayer.OperatingHours.SelectById(ID);
		}
		public static List<OperatingHour> FindBy(OperatingHourFields fieldName, object value) {
			return NorlaVio.DataAccessLayer.OperatingHours.SelectBy(fieldName, value);
		}
		public static List<OperatingHour> FindBy(OperatingHourFields fieldName, string operatorType, object value) {
			return NorlaVio.DataAccessLayer.OperatingHours.SelectBy(fieldName, operatorType, value);
		}
        /// <summary>
        /// Hands the truck ID to SelectMax and returns its int as is; this layer adds no handling
        /// of its own for a truck with no rows.
        /// </summary>
        public static int FindMax(int truckID)
        {
            return NorlaVio.DataAccessLayer.OperatingHours.SelectMax(truckID);
        }

        public static List<OperatingHour> FindBy(OperatingHourFields fieldName, string operatorType, object value,
			OperatingHourFields sortField) {
			return NorlaVio.DataAccessLayer.OperatingHours.SelectBy(fieldName, operatorType, value, sortField);
		}
		/// <summary>
		/// Updates when a row with this ID already exists, otherwise upserts. The caller's variable
		/// is passed by ref, so Insert may replace it.
		/// </summary>
		public static bool Save(ref OperatingHour operatinghour) {
			var i = false;
			// Update is chosen only when SelectById finds a row for the entity's ID; any ID
			// without a row goes to Insert.
			if (NorlaVio.DataAccessLayer.OperatingHours.SelectById(operatinghour.ID) != null) {
				i = NorlaVio.DataAccessLayer.OperatingHours.Update(operatinghour);
			} else
                {
				i = NorlaVio.DataAccessLayer.OperatingHours.Insert(ref operatinghour);
				}
			return i;
		}
		public static bool Delete(OperatingHour operatinghour) {
			return NorlaVio.DataAccessLayer.OperatingHours.Delete(operatinghour);
		}
	}
}
