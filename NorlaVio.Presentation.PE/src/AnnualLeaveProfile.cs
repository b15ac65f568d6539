/*
 * Wraps a list of roster profiles; the list is null until assigned.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class AnnualLeaveProfile
    {
        public List<RosterProfile> RosterProfiles
        { get; set; }
    }
}
