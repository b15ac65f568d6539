/*
 * Holds one document category as a business entity with a settable ID, description and document
 * type; each property reads and writes its own backing field directly.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Doc Category record.
    /// </summary>
    public class DocCategory : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// Starts empty rather than null, though the setter still accepts null.
        /// </summary>
        private String _Description = String.Empty;
        private int _DocType;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        public int DocType
        {
            get { return _DocType; }
            set { _DocType = value; }
        }
    }
}
