/*
 * Pairs a customer and job with lists of SOP records and managed documents; all members are plain
 * settable properties, null until assigned.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class SWMSProfile
    {
        public Customer Customer
        {
            get;
            set;
        }

        public Job Job
        {
            get;
            set;
        }

        public List<SOP> SOPs
        {
            get;
            set;
        }

        public List<DocManagement> Docs
        {
            get;
            set;
        }
    }
}
