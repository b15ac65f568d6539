/*
 * Holds one register row as plain serializable state: ints for ID, stock, supplier, NOHSCClass and
 * MSDSDocs, two dates and two strings, each read and written directly through its property.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
   /// <summary>
   /// MSDSRegister entity
   /// </summary>
   [Serializable()]
   public class MSDSRegister : BusinessEntity
   {
      #region Member variables
      private int _ID;
      private int _StockID;
      private int _SupplierID;
      /// <summary>
      /// The issue and approval dates have no initializer, so they start at the DateTime default,
      /// which equals DateTime.MinValue.
      /// </summary>
      private DateTime _IssueDate;
      /// <summary>
      /// Unlike most string fields in these entities, _EmergencyPhone and _Approved have no
      /// initializer, so they read as null on a new instance until set.
      /// </summary>
      private string _EmergencyPhone;
      private int _NOHSCClass;
      /// <summary>
      /// Approved is a string, not a bool, so any text can be stored here.
      /// </summary>
      private string _Approved;
      private DateTime _ApprovalDate;
      private int _MSDSDocs;
      #endregion

      #region Public properties

      public int ID
      {
         get { return _ID; }
         set { _ID = value; }
      }
      public int StockID
      {
         get { return _StockID; }
         set { _StockID = value; }
      }
      public int SupplierID
      {
         get { return _SupplierID; }
         set { _SupplierID = value; }
      }
      public DateTime IssueDate
      {
         get { return _IssueDate; }
         set { _IssueDate = value; }
      }
      public string EmergencyPhone
      {
         get { return _EmergencyPhone; }
         set { _EmergencyPhone = value; }
      }
      public int NOHSCClass
      {
         get { return _NOHSCClass; }
         set { _NOHSCClass = value; }
      }
      public string Approved
      {
         get { return _Approved; }
         set { _Approved = value; }
      }
      public DateTime ApprovalDate
      {
         get { return _ApprovalDate; }
         set { _ApprovalDate = value; }
      }
      public int MSDSDocs
      {
         get { return _MSDSDocs; }
         set { _MSDSDocs = value; }
      }
      #endregion
   }
}
