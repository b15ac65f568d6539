/*
 * Describes one material entry on a project: the client, form date, quantity, unit and charge
 * rate, the stock item and supplier, the stock classification fields, and lists of employees and
 * timesheets. It has no logic, so no amount is computed from Qty and ChargeRate here.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class MaterialsProfile
    {
        public int ID
        {
            get;
            set;
        }

        public Project Project
        {
            get;
            set;
        }

        public Customer Client
        {
            get;
            set;
        }

        /// <summary>
        /// Defaults to DateTime.MinValue until set.
        /// </summary>
        public DateTime FormDate
        {
            get;
            set;
        }

        /// <summary>
        /// Decimal so fractional quantities fit; Unit below is free text and is not tied to
        /// StockItem.
        /// </summary>
        public decimal Qty
        {
            get;
            set;
        }

        public string Unit
        {
            get;
            set;
        }

        public decimal ChargeRate
        {
            get;
            set;
        }

        public StockItem StockItem
        {
            get;
            set;
        }

        public Supplier Supplier
        {
            get;
            set;
        }

        public Department Dept
        {
            get;
            set;
        }

        public Group Group
        {
            get;
            set;
        }

        public Area Area
        {
            get;
            set;
        }

        public ProductCategory Category
        {
            get;
            set;
        }

        public StockItemType Type
        {
            get;
            set;
        }

        public List<Employee> employees
        {
            get;
            set;
        }

        public List<TimeSheet> timesheets
        {
            get;
            set;
        }
        
    }
}
