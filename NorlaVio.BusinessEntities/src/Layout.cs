/*
 * Holds one saved layout as plain serializable state: a file name, a layout name and an XML file
 * name, an employee number, a layout type, a form size and position, and two flags. Each property
 * reads and writes its own field with no checks.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
   /// <summary>
   /// Layout entity
   /// </summary>
   [Serializable()]
   public class Layout : BusinessEntity
   {
      #region Member variables
      private int _ID;
      private string _FileName = string.Empty;
      private string _LayoutName = string.Empty;
      private string _XMLFile = string.Empty;
      private int _EmpID;
      private string _LayoutType = string.Empty;
      /// <summary>
      /// Width, height and position are plain ints starting at 0. Nothing here keeps them positive
      /// or within any screen, so 0 or a negative number passes through unchanged.
      /// </summary>
      private int _FormWidth;
      private int _FormHeight;
      private int _FormX;
      private int _FormY;
      private bool _AllRecords;
      private bool _Refresh;
      #endregion

      #region Public properties

      public int ID
      {
         get { return _ID; }
         set { _ID = value; }
      }
      public string FileName
      {
         get { return _FileName; }
         set { _FileName = value; }
      }
      public string LayoutName
      {
         get { return _LayoutName; }
         set { _LayoutName = value; }
      }
      /// <summary>
      /// Only the name string is stored here; this class reads no XML and does not check that the
      /// file exists.
      /// </summary>
      public string XMLFile
      {
         get { return _XMLFile; }
         set { _XMLFile = value; }
      }
      public int EmpID
      {
         get { return _EmpID; }
         set { _EmpID = value; }
      }
      public string LayoutType
      {
         get { return _LayoutType; }
         set { _LayoutType = value; }
      }
      public int FormWidth
      {
         get { return _FormWidth; }
         set { _FormWidth = value; }
      }
      public int FormHeight
      {
         get { return _FormHeight; }
         set { _FormHeight = value; }
      }
      public int FormX
      {
         get { return _FormX; }
         set { _FormX = value; }
      }
      public int FormY
      {
         get { return _FormY; }
         set { _FormY = value; }
      }
      public bool AllRecords
      {
         get { return _AllRecords; }
         set { _AllRecords = value; }
      }
      public bool Refresh
      {
         get { return _Refresh; }
         set { _Refresh = value; }
      }
      #endregion
   }
}
