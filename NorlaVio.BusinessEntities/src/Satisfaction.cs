/*
 * Pairs a Description with a Points value, both plain stored properties. Description has no
 * initializer and starts as null, while Points starts at zero and accepts negative values
 * unchecked.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for Satisfaction
    /// </summary>
    public class Satisfaction : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _Description;
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        private int _Points = 0;
        public int Points
        {
            get { return _Points; }
            set { _Points = value; }
        }

        public Satisfaction() { }
    }
    
    
}
