/*
 * Ties a site to a customer by CustomerID and gives it a SiteNum and a Description. SiteNum is a
 * string, so leading zeros or letters are kept as typed; both strings have no initializer and
 * start as null.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for Site
    /// </summary>
    public class Site : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _CustomerID = 0;
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }

        private String _SiteNum;
        public String SiteNum
        {
            get { return _SiteNum; }
            set { _SiteNum = value; }
        }

        private String _Description;
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        public Site() { }
    }
    
    
}
