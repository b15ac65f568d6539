/*
 * Holds an integer ID with FailureCode and Description strings, each behind a get and set
 * property.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using NorlaVio.BusinessEntities;

    public class FailureMode : BusinessEntity
    {
        public FailureMode() : base() { } 

    
		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		/// <summary>
		/// Both strings start as string.Empty rather than null, but the setters still accept null.
		/// </summary>
		private string _FailureCode = string.Empty;
		public string FailureCode
		{
			get { return _FailureCode;}
			set { _FailureCode= value; }
		}
		
		private string _Description = string.Empty;
		public string Description
		{
			get { return _Description;}
			set { _Description= value; }
		}
		
	}
}
