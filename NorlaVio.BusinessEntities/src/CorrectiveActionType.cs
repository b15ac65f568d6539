using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


/// <summary>
/// Describes the CorrectiveActionType which is the corrective action taken for a Non Conformance
/// </summary>
namespace NorlaVio.BusinessEntities
{
        /// <summary>
        /// Corrective action type. ActionCode and Description both start as String.Empty, and
        /// nothing here enforces that ActionCode is unique.
        /// </summary>
        public class CorrectiveActionType : BusinessEntity
    {
            private int _ID;
            /// <summary>
            /// ActionCode is a free-form string with no length or format check.
            /// </summary>
            private String _ActionCode = String.Empty;
            private String _Description = String.Empty;

            public int ID
            {
                get { return _ID; }
                set { _ID = value; }
            }
            public String ActionCode
            {
                get { return _ActionCode; }
                set { _ActionCode = value; }
            }
            public String Description
            {
                get { return _Description; }
                set { _Description = value; }
            }

    }//CLASS ENDS HERE
}
