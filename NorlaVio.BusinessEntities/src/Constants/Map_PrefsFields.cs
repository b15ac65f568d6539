/*
 * Map preference fields with implicit values from ID as 0 to MapMarkerImage as 7.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum Map_PrefsFields
	{
		ID,
		AutoCalcGeo,
		UseAssetAddress,
		UseCustomerAddress,
		MapZoomLevel,
		MapCentreLocation,
		MapProvider,
		MapMarkerImage
	}
}
