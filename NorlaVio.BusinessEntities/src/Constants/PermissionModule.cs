using System;

using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	/// <summary>
	/// Members take implicit sequential values 0 to 6 rather than powers of two, and NorlaVio is 0.
	/// </summary>
	[FlagsAttribute]
    public enum PermissionModule
    {
        /// <summary>
        /// Each module's rights in Permissions are grouped in the same order as these members.
        /// </summary>
        NorlaVio,
        Admin,
        Operations,
        Employees,
        Compliance,
        Configuration,
        Management
    }
}
