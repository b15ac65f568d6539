/*
 * Pairs one equipment item with a list of equipment profiles; the list is null until assigned and
 * is not filtered by that item.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class ProjectEquipProfiles
    {
        public int ID
        {
            get;
            set;
        }

        public Equipment Equipment
        {
            get;
            set;
        }

        public List<EquipmentProfile> equipProfiles
        {
            get;
            set;
        }
    }
}
