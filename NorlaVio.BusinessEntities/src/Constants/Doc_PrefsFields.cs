/*
 * Field names of the Doc_Prefs entity, with implicit values from ID 0 through DeleteFileFromFolder
 * 12, each equal to its position in the list.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Doc_Prefs Entity
	/// </summary>
    public enum Doc_PrefsFields
	{
		ID,
		Organisation,
		LastDocNum,
		LastDocDate,
		DocPrefix,
		AutoDocNum,
		AutoDocEmail,
		DocEveryChange,
		DocClientNotif,
		DocSuperNotif,
		DocNotificationEmails,
		DocForm,
		DeleteFileFromFolder
	}
}
