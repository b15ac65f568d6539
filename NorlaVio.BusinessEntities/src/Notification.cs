/*
 * Holds one notification record as plain serializable state: type, reference, recipient, address,
 * time, message and response, each read and written directly through its property with no checks.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
   /// <summary>
   /// Notification entity
   /// </summary>
   [Serializable()]
   public class Notification : BusinessEntity
   {
      #region Member variables
      private int _ID;
      private string _NotificationType = string.Empty;
      private string _NotificationReference = string.Empty;
      private string _NotificationTo = string.Empty;
      private string _NotificationAddress = string.Empty;
      /// <summary>
      /// Convert.ToDateTime(null) resolves to the string overload, which returns DateTime.MinValue
      /// for null. This field therefore starts at the same value as the MinValue dates in the other
      /// entities.
      /// </summary>
      private DateTime _NotificationDateTime = Convert.ToDateTime(null);
      private string _Message = string.Empty;
      /// <summary>
      /// The response is free text starting as string.Empty, so a notification with no response
      /// assigned reads as an empty string rather than null.
      /// </summary>
      private string _NotificationResponse = string.Empty;
      #endregion

      #region Public properties

      public int ID
      {
         get { return _ID; }
         set { _ID = value; }
      }
      public string NotificationType
      {
         get { return _NotificationType; }
         set { _NotificationType = value; }
      }
      public string NotificationReference
      {
         get { return _NotificationReference; }
         set { _NotificationReference = value; }
      }
      public string NotificationTo
      {
         get { return _NotificationTo; }
         set { _NotificationTo = value; }
      }
      public string NotificationAddress
      {
         get { return _NotificationAddress; }
         set { _NotificationAddress = value; }
      }
      public DateTime NotificationDateTime
      {
         get { return _NotificationDateTime; }
         set { _NotificationDateTime = value; }
      }
      public string Message
      {
         get { return _Message; }
         set { _Message = value; }
      }
      public string NotificationResponse
      {
         get { return _NotificationResponse; }
         set { _NotificationResponse = value; }
      }
      #endregion
   }
}
