/*
 * Twenty-three members numbered 0 to 22; PostCode comes before State, giving 7 and 8, while
 * NorlaVio_SyFields has State at 9, then PostCode at 10.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SupplierFields
    {
        ID,
        SupplierCode,
        ABN,
        SupplierName,
        Address1,
        Address2,
        Suburb,
        PostCode,
        State,
        Phone,
        Mobile,
        Fax,
        Email,
        Skype,
        Web,
        ContactID,
        Terms,
        BankBSB,
        BankAccountNum,
        Registered4GST,
        SupplierTypeID,
        Active,
        NumBeds
    }
}
