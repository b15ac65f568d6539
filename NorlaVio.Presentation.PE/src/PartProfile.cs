/*
 * Pairs a job part with its stock item; JobProfile holds a list of these.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class PartProfile
    {
        public Part Part
        {
            get;
            set;
        }

        public StockItem StockItem
        {
            get;
            set;
        } 

    }
}
