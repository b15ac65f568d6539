/*
 * Presents a stock item with its supplier, department, group, area, category and type, its serial
 * and transfer records, and an alternative item. All members are bare auto-properties, so lists
 * are null until set.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class StockProfile
    {
        public int ID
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

        public List<StockSerial> Serials
        {
            get;
            set;
        }

        public List<StockTransfer> Transfers
        {
            get;
            set;
        }

        /// <summary>
        /// A second StockItem, separate from StockItem above; it may be null or even the same
        /// object, as nothing here checks.
        /// </summary>
        public StockItem AlternativeItem
        {
            get;
            set;
        }
    }
}
