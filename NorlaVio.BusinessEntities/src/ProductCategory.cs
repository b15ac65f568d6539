/*
 * Holds one product category record: ids, text, display flags and an optional picture. Properties
 * store values as given, so a ParentID, WebID or image is kept without any lookup or check.
 */
using System;
using System.Drawing;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Product Category record.
    /// </summary>
    public class ProductCategory : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// An int with no initialiser, so it is 0 until set; a parent category is referred to by
        /// this number rather than by an object.
        /// </summary>
        private int _ParentID;
        private int _WebID;
        private String _Description = String.Empty;
        private String _Name = String.Empty;
        /// <summary>
        /// Display and DisplayWeb are independent flags that both start false, so a new category is
        /// shown nowhere until one is set.
        /// </summary>
        private bool _Display = false;
        private bool _DisplayWeb = false;
        /// <summary>
        /// A System.Drawing.Image reference that starts null; the setter stores the reference it is
        /// given.
        /// </summary>
        private Image _CategoryPic;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int ParentID
        {
            get { return _ParentID; }
            set { _ParentID = value; }
        }

        public int WebID
        {
            get { return _WebID; }
            set { _WebID = value; }
        }

        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        public String Name
        {
            get { return _Name; }
            set { _Name = value; }
        }

        public bool Display
        {
            get { return _Display; }
            set { _Display = value; }
        }

        public bool DisplayWeb
        {
            get { return _DisplayWeb; }
            set { _DisplayWeb = value; }
        }

        public Image CategoryPic
        {
            get { return _CategoryPic; }
            set { _CategoryPic = value; }
        }
    }
}
