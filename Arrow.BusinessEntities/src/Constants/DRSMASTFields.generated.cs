/*
 * Names the DRSMAST columns in the same order as its properties.
 */
namespace Arrow.BusinessEntities.Constants
{
public enum DRSMASTFields
{
RECNUM,CUSTOMER_CODE,CUSTOMER_ALPHA,CUSTOMER_NAME,CONTACT_NAME,PHONE_NUMBER,PAYMENT_TERMS,STREET,SUBURB,CITY,POSTCODE
}
}
