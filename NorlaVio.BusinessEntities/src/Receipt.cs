/*
 * Holds a receipt's number, its date, the invoice number it relates to, a payment type code, a
 * banked flag, and who last updated it and when. It is the only class among these that derives
 * from nothing but object, so it cannot be passed where a BusinessEntity is expected. Its strings
 * have no initializer and start as null.
 */
using System;
 


namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for Receipt
    /// </summary>
    public class Receipt 
    {
             
              private int _ID = 0;
              public int ID
              {
                   get { return _ID; }
                   set { _ID = value; }
              }
        
              private string _ReceiptNum;
              public string ReceiptNum
              {
                   get { return _ReceiptNum; }
                   set { _ReceiptNum = value; }
              }
        
              private DateTime _ReceiptDate;
              public DateTime ReceiptDate
              {
                   get { return _ReceiptDate; }
                   set { _ReceiptDate = value; }
              }
        
              /// <summary>
              /// InvoiceNum is held as text rather than an int ID, so any link to an invoice is
              /// made on a string value, not on a numeric key.
              /// </summary>
              private string _InvoiceNum;
              public string InvoiceNum
              {
                   get { return _InvoiceNum; }
                   set { _InvoiceNum = value; }
              }
        
              private int _PaymentType = 0;
              public int PaymentType
              {
                   get { return _PaymentType; }
                   set { _PaymentType = value; }
              }
        
              private bool _Banked = false;
              public bool Banked
              {
                   get { return _Banked; }
                   set { _Banked = value; }
              }
        
              /// <summary>
              /// UpdateUser is a string, unlike the int employee IDs in other entities; Updated
              /// starts at default(DateTime), which equals DateTime.MinValue.
              /// </summary>
              private string _UpdateUser;
              public string UpdateUser
              {
                   get { return _UpdateUser; }
                   set { _UpdateUser = value; }
              }
        
              private DateTime _Updated;
              public DateTime Updated
              {
                   get { return _Updated; }
                   set { _Updated = value; }
              }
        
        public Receipt(){}
    }
    
    
}
