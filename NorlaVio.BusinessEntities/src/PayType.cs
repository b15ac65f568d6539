/*
 * Holds one pay type as a plain data entity, with an integer ID, a description and a deposit flag,
 * each kept in a private field behind a get/set property that does no checking.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Pay Type record.
    /// </summary>
    public class PayType : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// Starts empty rather than null, but the setter stores null unchanged if given it.
        /// </summary>
        private String _Description = String.Empty;
        private bool _Deposit = false;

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

        public bool Deposit
        {
            get { return _Deposit; }
            set { _Deposit = value; }
        }
    }
}
