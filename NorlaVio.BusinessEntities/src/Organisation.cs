/*
 * Holds one organisation's details as plain serializable state: names, a business number, contact
 * and login strings, address and phone fields, start and expiry dates, registration and unlock
 * codes, a user limit and audit fields. Each property reads and writes its own field directly with
 * no validation. Every string starts as string.Empty and every date as DateTime.MinValue.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
   /// <summary>
   /// Organisation entity
   /// </summary>
   [Serializable()]
   public class Organisation : BusinessEntity
   {
      #region Member variables
      private int _ID;
      private string _OrganisationName = string.Empty;
      private string _TradingName = string.Empty;
      /// <summary>
      /// The ABN is stored as a string, so spacing and leading characters are kept exactly as
      /// assigned, and no format or checksum test runs here.
      /// </summary>
      private string _ABN = string.Empty;
      private string _Contact = string.Empty;
      private string _ContactEmail = string.Empty;
      private string _UserName = string.Empty;
      /// <summary>
      /// Password returns exactly the string that was assigned, and this class applies no
      /// transformation to it.
      /// </summary>
      private string _Password = string.Empty;
      private string _Address = string.Empty;
      private string _Suburb = string.Empty;
      private string _State = string.Empty;
      private string _PostCode = string.Empty;
      private string _Phone = string.Empty;
      private string _Email = string.Empty;
      /// <summary>
      /// The start and expiry dates are never compared, so an expiry earlier than the start, or
      /// both left at DateTime.MinValue, is stored without complaint.
      /// </summary>
      private DateTime _StartDate = DateTime.MinValue;
      private DateTime _ExpiryDate = DateTime.MinValue;
      /// <summary>
      /// RegoCode and UnlockCode are opaque strings here, and nothing in the class derives one from
      /// the other or checks either.
      /// </summary>
      private string _RegoCode = string.Empty;
      private string _UnlockCode = string.Empty;
      /// <summary>
      /// UserLimit starts at 0 and is only a number; nothing here counts users against it.
      /// </summary>
      private int _UserLimit;
      private int _UpdateUser;
      /// <summary>
      /// Updated is not refreshed when other properties change; it holds whatever time was last
      /// assigned.
      /// </summary>
      private DateTime _Updated = DateTime.MinValue;
      #endregion

      #region Public properties

      public int ID
      {
         get { return _ID; }
         set { _ID = value; }
      }
      public string OrganisationName
      {
         get { return _OrganisationName; }
         set { _OrganisationName = value; }
      }
      public string TradingName
      {
         get { return _TradingName; }
         set { _TradingName = value; }
      }
      public string ABN
      {
         get { return _ABN; }
         set { _ABN = value; }
      }
      public string Contact
      {
         get { return _Contact; }
         set { _Contact = value; }
      }
      public string ContactEmail
      {
         get { return _ContactEmail; }
         set { _ContactEmail = value; }
      }
      public string UserName
      {
         get { return _UserName; }
         set { _UserName = value; }
      }
      public string Password
      {
         get { return _Password; }
         set { _Password = value; }
      }
      public string Address
      {
         get { return _Address; }
         set { _Address = value; }
      }
      public string Suburb
      {
         get { return _Suburb; }
         set { _Suburb = value; }
      }
      public string State
      {
         get { return _State; }
         set { _State = value; }
      }
      public string PostCode
      {
         get { return _PostCode; }
         set { _PostCode = value; }
      }
      public string Phone
      {
         get { return _Phone; }
         set { _Phone = value; }
      }
      public string Email
      {
         get { return _Email; }
         set { _Email = value; }
      }
      public DateTime StartDate
      {
         get { return _StartDate; }
         set { _StartDate = value; }
      }
      public DateTime ExpiryDate
      {
         get { return _ExpiryDate; }
         set { _ExpiryDate = value; }
      }
      public string RegoCode
      {
         get { return _RegoCode; }
         set { _RegoCode = value; }
      }
      public string UnlockCode
      {
         get { return _UnlockCode; }
         set { _UnlockCode = value; }
      }
      public int UserLimit
      {
         get { return _UserLimit; }
         set { _UserLimit = value; }
      }
      public int UpdateUser
      {
         get { return _UpdateUser; }
         set { _UpdateUser = value; }
      }
      public DateTime Updated
      {
         get { return _Updated; }
         set { _Updated = value; }
      }
      #endregion
   }
}
