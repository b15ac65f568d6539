/*
 * Holds one status row as four plain fields: an int ID, a type code, a description and an active
 * flag, each read and written directly through its property with no checks. Strings start as
 * string.Empty and IsActive starts false, so a new instance is inactive until set.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
   /// <summary>
   /// Incident Status entity
   /// </summary>
   [Serializable()]
   public class IncidentStatus : BusinessEntity
   {
      #region Member variables
      private int _ID;
      private string _TypeCode = string.Empty;
      private string _Description = string.Empty;
      private bool _IsActive;
      #endregion

      #region Public Properties

      public int ID
      {
         get { return _ID; }
         set { _ID = value; }
      }
      public string TypeCode
      {
         get { return _TypeCode; }
         set { _TypeCode = value; }
      }
      public string Description
      {
         get { return _Description; }
         set { _Description = value; }
      }
      public bool IsActive
      {
         get { return _IsActive; }
         set { _IsActive = value; }
      }
      #endregion
   }
}
