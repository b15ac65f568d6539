/*
 * Builds pre-start check profiles, each holding the check together with lists of its operator,
 * equipment and job. Find starts from a piece of equipment, keeps the checks that fall within a
 * date range, and builds each one through FindByID.
 */
using System;
using System.Collections.Generic;

using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class PreStartProfile
    {
        /// <summary>
        /// An unknown ID gives an empty profile. Otherwise the related records are filtered on
        /// their ID fields, so each list holds only the records whose ID matches the check's
        /// operator, equipment or job.
        /// </summary>
        public static PE.PreStartProfile FindByID(int nID)
        {
            PE.PreStartProfile pes = new PE.PreStartProfile();
            PreStart pe = BusinessLogicLayer.PreStarts.FindByID(nID);
            if (pe != null)
            {
                pes.PreStart = pe;
                List<Employee> emplist = BusinessLogicLayer.Employees.FindBy(Constants.EmployeeFields.ID, pe.Operator);
                pes.employees = emplist;
                List<Equipment> eqlist = BusinessLogicLayer.Equipments.FindBy(Constants.EquipmentFields.ID, pe.EquipmentID);
                pes.equipments = eqlist;
                List<Job> jblist = BusinessLogicLayer.Jobs.FindBy(Constants.JobFields.ID, pe.JobID);
                pes.jobs = jblist;
            }

            return pes;
        }



        /// <summary>
        /// Only checks with PreStartDate from dteStart to dteEnd inclusive are returned. An unknown
        /// equipment ID gives an empty list.
        /// </summary>
        public static List<PE.PreStartProfile> Find(int equipID,DateTime dteStart,DateTime dteEnd)
        {
            List<PE.PreStartProfile> lst = new List<PE.PreStartProfile>();

            Equipment equip = BusinessLogicLayer.Equipments.FindByID(equipID);
            if (equip != null)
            {
               // Every check for the equipment is fetched first, and then the date range is
               // applied in memory by FindAll.
               List<PreStart> pres = BusinessLogicLayer.PreStarts.FindBy(Constants.PreStartFields.EquipmentID, equipID).FindAll(p => p.PreStartDate >= dteStart && p.PreStartDate <= dteEnd);
               foreach (PreStart pre in pres)
               {
                   // Each kept check is fetched again by its ID so that FindByID can attach its
                   // operator, equipment and job lists.
                   PE.PreStartProfile pres2 = FindByID(pre.ID);

                   lst.Add(pres2);

               } 
            }

            return lst;
        }
    }
}
