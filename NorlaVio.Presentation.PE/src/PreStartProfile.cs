/*
 * Links one pre-start record to lists of employees, equipment and jobs; the lists are null until
 * assigned and nothing checks that they relate to that record.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class PreStartProfile
    {
        public int ID
        {
            get;
            set;
        }

        public PreStart PreStart
        {
            get;
            set;
        }

        public List<Employee> employees
        {
            get;
            set;
        }

        public List<Equipment> equipments
        {
            get;
            set;
        }

        public List<Job> jobs
        {
            get;
            set;
        }
    }
}
