/*
 * Names one explosive type by an int ID and a name string, with plain get/set properties and no
 * checks.
 */
namespace NorlaVio.BusinessEntities
{
    public class ExplosiveType : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// ExplosiveName defaults to null and is not checked for uniqueness.
        /// </summary>
        private string _ExplosiveName;
        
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
        
        public string ExplosiveName
        {
            get
            {
                return _ExplosiveName;
            }
            set
            {
                _ExplosiveName = value;
            }
        }
    }
}
