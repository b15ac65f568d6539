/*
 * Project fields with implicit values in declaration order, from ID as 0 to Comments as 29.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProjectFields
	{
		ID,
		ProjectNum,
		ProjectName,
		OldProjectNum,
        DateRaised,
		Description,
		Status,
		TypeID,
		ClientID,
		ContactName,
		SiteID,
		PurchaseOrder,
		POValue,
		PODate,
		Supervisor,
        TargetCompletion,
        FinishDate,
		LabourChargeRate,
		EquipChargeRate,
		StoreID,
		/// <summary>
		/// LabourTotal is 20, and the totals run consecutively to AllTotal at 26.
		/// </summary>
		LabourTotal,
		EquipTotal,
		MaterialsTotal,
		AccommodationTotal,
		Traveltotal,
		MealsTotal,
		AllTotal,
        InkFieldEmail,
		GLCode,
		Comments
	}
}
