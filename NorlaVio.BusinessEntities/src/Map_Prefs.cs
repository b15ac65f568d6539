/*
 * Holds map preferences as plain serializable state, with each property reading and writing its
 * own field with no checks.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
   /// <summary>
   /// Map_Prefs entity
   /// </summary>
   [Serializable()]
   public class Map_Prefs : BusinessEntity
   {
      #region Member variables
      private int _ID;
      /// <summary>
      /// MapProvider is the only field here with a non-zero starting value: a new instance reports
      /// provider 1, while MapZoomLevel starts at 0 and the flags start false.
      /// </summary>
      private int _MapProvider = 1;
      private bool _AutoCalcGeo;
      /// <summary>
      /// The centre location and the marker image are kept as plain strings that this class never
      /// parses, and both start as string.Empty.
      /// </summary>
      private string _MapCentreLocation = string.Empty;
      private bool _UseAssetAddress;
      private bool _UseCustomerAddress;
      private string _MapMarkerImage = string.Empty;
      /// <summary>
      /// No range is enforced on the zoom level, so any int is accepted.
      /// </summary>
      private int _MapZoomLevel;
      #endregion

      #region Public properties

      public int ID
      {
         get { return _ID; }
         set { _ID = value; }
      }
      public bool AutoCalcGeo
      {
         get { return _AutoCalcGeo; }
         set { _AutoCalcGeo = value; }
      }
      public bool UseAssetAddress
      {
         get { return _UseAssetAddress; }
         set { _UseAssetAddress = value; }
      }
      public bool UseCustomerAddress
      {
         get { return _UseCustomerAddress; }
         set { _UseCustomerAddress = value; }
      }
      public int MapZoomLevel
      {
         get { return _MapZoomLevel; }
         set { _MapZoomLevel = value; }
      }
      public int MapProvider
      {
         get { return _MapProvider; }
         set { _MapProvider = value; }
      }
      public string MapCentreLocation
      {
         get { return _MapCentreLocation; }
         set { _MapCentreLocation = value; }
      }
      public string MapMarkerImage
      {
         get { return _MapMarkerImage; }
         set { _MapMarkerImage = value; }
      }
      #endregion
   }
}
