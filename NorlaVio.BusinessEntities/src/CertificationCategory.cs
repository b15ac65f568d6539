/*
 * Holds one certification category as pass-through properties: a description, an integer
 * CertificationType and a SerialChange flag.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class CertificationCategory: BusinessEntity
    {
        private int _ID;
        private String _Description = String.Empty;
        /// <summary>
        /// CertificationType has no initializer, so it starts at zero. SerialChange starts false.
        /// </summary>
        private int _CertificationType;
        private bool _SerialChange = false;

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

        public int CertificationType
        {
            get { return _CertificationType; }
            set { _CertificationType = value; }
        }
        public bool SerialChange
        {
            get { return _SerialChange; }
            set { _SerialChange = value; }
        }

    }
}
