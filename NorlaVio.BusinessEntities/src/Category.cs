/*
 * Plain ID and Description pair; Description begins as String.Empty and accepts any string, with
 * no length or uniqueness check here.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Category record.
    /// </summary>
    public class Category : BusinessEntity
    {
        private int _ID;
        private String _Description = String.Empty;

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
    }
}
