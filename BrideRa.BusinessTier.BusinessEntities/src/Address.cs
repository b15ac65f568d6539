using BrideRa.BusinessTier.BusinessEntities;

namespace BrideRa.BusinessTier.BusinessEntities
{
    /// <summary>
    /// A postal address, created empty on first read by Customer.Address.
    /// </summary>
    public class Address : BusinessEntity
    {
    }
}
