/*
 * Names an equipment category by ID and description and ties it to an equipment type by an int
 * code.
 */
namespace NorlaVio.BusinessEntities
{
    public class EquipmentCategory : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// Description starts as string.Empty, so a new instance reads it as empty rather than
        /// null.
        /// </summary>
        private string _Description = string.Empty;
        /// <summary>
        /// EquipmentType is an int reference defaulting to 0. Nothing here checks that it matches
        /// an EquipmentType ID.
        /// </summary>
        private int _EquipmentType;
        
        public int ID
        {
            get
            {
                return _ID;
            }
            set
            {
                _ID = value;
            }
        }
        
        public string Description
        {
            get
            {
                return _Description;
            }
            set
            {
                _Description = value;
            }
        }
        
        public int EquipmentType
        {
            get
            {
                return _EquipmentType;
            }
            set
            {
                _EquipmentType = value;
            }
        }
    }
}
