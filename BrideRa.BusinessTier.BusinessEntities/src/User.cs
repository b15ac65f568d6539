using BrideRa.BusinessTier.BusinessEntities;

namespace BrideRa.BusinessTier.BusinessEntities
{
    /// <summary>
    /// A person who uses the system; base of Customer and the type of BusinessEntity.UpdatedBy.
    /// </summary>
    public class User : BusinessEntity
    {
    }
}
