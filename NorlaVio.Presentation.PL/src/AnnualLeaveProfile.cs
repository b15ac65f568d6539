/*
 * Wraps the annual-leave roster profiles found for a shift and date range in a single
 * AnnualLeaveProfile.
 */
using System;
using System.Collections.Generic;
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class AnnualLeaveProfile
    {
        public static NorlaVio.Presentation.PE.AnnualLeaveProfile GetProfile(int shiftID, DateTime startDate, DateTime endDate)
        {
            NorlaVio.Presentation.PE.AnnualLeaveProfile objProfile = new NorlaVio.Presentation.PE.AnnualLeaveProfile();

            List<NorlaVio.Presentation.PE.RosterProfile> annualLeaves = RosterProfile.FindAnnualLeave(shiftID, startDate, endDate);

            // The list is stored as returned, with no further filtering or sorting.
            objProfile.RosterProfiles = annualLeaves;

            return objProfile;
        }
    }
}
