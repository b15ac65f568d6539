/*
 * Reads and saves map preference rows, exposes single settings from row 1 by field name, and turns
 * a free-text address into coordinates through a web geocoding request. GetField and Save query
 * the data access layer afresh on each call, so nothing is cached. CalcLatLong does not use the
 * stored preferences.
 */
using System;
using System.Net;
using System.Xml;
using System.Xml.XPath;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Map preferences (the row with ID 1) and the geocoding of an address.
    /// </summary>
    public class Map_Prefs
    {
        public static NorlaVio.BusinessEntities.Map_Prefs FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Map_Prefs.SelectById(ID);
        }

        public static bool Save(ref NorlaVio.BusinessEntities.Map_Prefs map_prefs)
        {
            if (NorlaVio.DataAccessLayer.Map_Prefs.SelectById(map_prefs.ID) != null)
            {
                return NorlaVio.DataAccessLayer.Map_Prefs.Update(map_prefs);
            }
            return NorlaVio.DataAccessLayer.Map_Prefs.Insert(ref map_prefs);
        }

        public static object GetField(Map_PrefsFields fieldName)
        {
            object fieldValue = null;
            // Row 1 is read on every call. If it is missing, pref is null and any handled field
            // throws NullReferenceException, while a field without a case returns null.
            NorlaVio.BusinessEntities.Map_Prefs pref = FindByID(1);

            switch (fieldName)
            {
                case Map_PrefsFields.ID:
                    fieldValue = pref.ID;
                    break;
                case Map_PrefsFields.AutoCalcGeo:
                    fieldValue = pref.AutoCalcGeo;
                    break;
                case Map_PrefsFields.UseAssetAddress:
                    fieldValue = pref.UseAssetAddress;
                    break;
                case Map_PrefsFields.UseCustomerAddress:
                    fieldValue = pref.UseCustomerAddress;
                    break;
                case Map_PrefsFields.MapZoomLevel:
                    fieldValue = pref.MapZoomLevel;
                    break;
                case Map_PrefsFields.MapCentreLocation:
                    fieldValue = pref.MapCentreLocation;
                    break;
                case Map_PrefsFields.MapProvider:
                    fieldValue = pref.MapProvider;
                    break;
                case Map_PrefsFields.MapMarkerImage:
                    fieldValue = pref.MapMarkerImage;
                    break;
            }
            return fieldValue;
        }

        /// <summary>
        /// Geocodes the address and returns "latitude,longitude", or "0,0" when it cannot be found.
        /// </summary>
        public static string CalcLatLong(string address)
        {
            // The address is percent-encoded so that spaces and ampersands cannot break the query
            // string; for example, "1 Main St" becomes "1%20Main%20St". A null address throws
            // ArgumentNullException.
            string url = string.Format("http://maps.googleapis.com/maps/api/geocode/xml?address={0}&output=xml&oe=utf8&sensor=false", Uri.EscapeDataString(address));
            HttpWebRequest request = (HttpWebRequest)WebRequest.Create(url);
            request.Method = "GET";

            // GetResponse throws WebException on a failed request or an error HTTP status, and
            // nothing here catches it; the using block disposes of the response either way.
            using (WebResponse response = request.GetResponse())
            {
                // DTDs are refused and no resolver is set, so a reply carrying a DTD throws
                // XmlException instead of loading external content.
                XmlReaderSettings settings = new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null };
                XPathNavigator navigator = new XPathDocument(XmlReader.Create(response.GetResponseStream(), settings)).CreateNavigator();

                XPathNavigator status = navigator.SelectSingleNode("/GeocodeResponse/status");
                XPathNavigator lat = navigator.SelectSingleNode("/GeocodeResponse/result/geometry/location/lat");
                XPathNavigator lng = navigator.SelectSingleNode("/GeocodeResponse/result/geometry/location/lng");
                if (status == null || status.Value != "OK" || lat == null || lng == null)
                {
                    return "0,0";
                }
                // Only the first result is used, and the coordinates are copied as text without
                // being parsed; for example, lat 51.5 and lng -0.12 give "51.5,-0.12".
                return lat.Value + "," + lng.Value;
            }
        }
    }
}
