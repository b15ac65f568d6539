/*
 * Pairs an integer ID with a CoalSource text value as plain get/set properties; CoalSource is null
 * until set.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ProductSource: BusinessEntity
    {
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private string _CoalSource;
        public string CoalSource
        {
            get { return _CoalSource; }
            set { _CoalSource = value; }
        }
    }
}
