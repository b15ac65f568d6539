/*
 * Members are numbered implicitly from 0, so TradingAs here is 3, unlike the 1 it holds in
 * NorlaVio_PrefFields, since each enum counts separately.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum NorlaVio_SyFields
    {
        ID,
        SystemName,
        Company,
        TradingAs,
        ABN,
        CustomerName,
        Address1,
        Address2,
        Suburb,
        State,
        PostCode,
        WorkPhone,
        Fax,
        Email,
        RegoNum,
        KeyCode,
        Version,
        DemoDate,
        AdminPassword,
        CurrentLogins,
        ClientLogo,
        DealerLogo,
        UpdateURL
    }
}
