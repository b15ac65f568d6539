/*
 * Holds one vehicle type as an ID, a vehicle code and a description, stored as given with no
 * validation or uniqueness check.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class VehicleType : BusinessEntity
    {
        private int _ID;
        private string _VehicleCode;
        private string _Description;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public string VehicleCode
        {
            set { _VehicleCode = value; }
            get { return _VehicleCode; }
        }
        public string Description
        {
            set { _Description = value; }
            get { return _Description; }
        }
    }
}
