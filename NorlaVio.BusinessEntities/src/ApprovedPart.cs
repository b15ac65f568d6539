/*
 * Pairs a stock item id with an equipment id under its own record id. All three are plain integer
 * properties that default to zero and accept any value.
 */
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class ApprovedPart : BusinessEntity
    {
        private int _ID;
        private int _StockItemID;
        private int _EquipmentID;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }
        public int EquipmentID
        {
            get { return _EquipmentID; }
            set { _EquipmentID = value; }
        }

    }
}
