/*
 * Forwards each bookmark query and write to DataAccessLayer.Bookmarks with its arguments
 * unchanged, and holds no state of its own. Reads come through Find, FindByID and FindBy overloads
 * that can add an operator string, a sort field, or both. Save looks the bookmark up by ID and
 * calls Update when a row comes back or Insert when the lookup yields null. It returns the data
 * layer's Boolean.
 */
#region Using Statements

using System;
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;


#endregion

namespace NorlaVio.BusinessLogicLayer
{
    public class Bookmarks
    {
        #region  Select Methods

        public static List<Bookmark> Find()
        {
            return DataAccessLayer.Bookmarks.SelectAll();
        }
        
        public static Bookmark FindByID(int ID)
        {                                                                                      
            return DataAccessLayer.Bookmarks.SelectById(ID);
        }

        public static List<Bookmark> FindBy(BookmarkFields fieldName, object value)
        {
            return DataAccessLayer.Bookmarks.SelectBy(fieldName, value);  
        }

        public static List<Bookmark> FindBy(BookmarkFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.Bookmarks.SelectBy(fieldName, operatorType, value);
        }

        public static List<Bookmark> FindBy(BookmarkFields fieldName, object value, BookmarkFields sortField)
        {
            return DataAccessLayer.Bookmarks.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Both operatorType and sortField go to the data layer as given; nothing here validates
        /// the operator string.
        /// </summary>
        public static List<Bookmark> FindBy(BookmarkFields fieldName, string operatorType, object value, BookmarkFields sortField)
        {
            return DataAccessLayer.Bookmarks.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion

        #region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the Bookmarks table. </para>
        /// </summary>
        /// <param name="bookmark">Bookmark record to be inserted or updated.</param>
        public static Boolean Save(ref Bookmark bookmark)
        {
            Boolean result = false;

            // A null result from SelectById is the only signal for a new record; any other result
            // routes to Update.
            if (DataAccessLayer.Bookmarks.SelectById(bookmark.ID) != null)
            {
                result = DataAccessLayer.Bookmarks.Update(bookmark);
            }
            else
            {
                // Only the insert path passes the entity by ref, so only a new bookmark can come
                // back to the caller as a different reference.
                result = DataAccessLayer.Bookmarks.Insert(ref bookmark);
            }
            return result; 
        }
        
        public static Boolean Delete(Bookmark bookmark)
        {
            return DataAccessLayer.Bookmarks.Delete(bookmark);
        }

        #endregion
            
    }
}
