/*
 * Loads one job part and, when the part exists, the stock item it refers to. An unknown part ID
 * gives an empty profile.
 */
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class PartProfile 
    {

        public static PE.PartProfile FindByID(int nID)
        {
            PE.PartProfile pesPart = new PE.PartProfile();

            Part part = BusinessLogicLayer.Parts.FindByID(nID);
            if (part != null)
            {
                pesPart.Part = part;

                // StockItem is set only when the lookup finds the item, so it can stay unset even
                // for a part that exists.
                BusinessEntities.StockItem prod = BusinessLogicLayer.StockItems.FindByID(part.StockItemID);
                if (prod != null)
                {
                    pesPart.StockItem = prod;
                }
            }

          
            return pesPart;
        }
    }
}
