/*
 * Describes a department by int ID, name and email address, as plain get/set properties with no
 * checks.
 */
namespace NorlaVio.BusinessEntities
{
    public class Department : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        private string _Name;
        /// <summary>
        /// Email is stored exactly as given, with no format check, and defaults to null.
        /// </summary>
        private string _Email;
        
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
        
        public string Name
        {
            get
            {
                return _Name;
            }
            set
            {
                _Name = value;
            }
        }
        
        public string Email
        {
            get
            {
                return _Email;
            }
            set
            {
                _Email = value;
            }
        }
    }
}
