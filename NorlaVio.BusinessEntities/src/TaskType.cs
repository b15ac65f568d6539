/*
 * Holds one task type as a plain record of settable properties (a description, active and timed
 * flags, a rate and a GLAccount string), with no validation and no values derived from one
 * another.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
	public class TaskType : BusinessEntity
	{	
		private int _ID;
		private string _Description;
		private bool _IsActive;		
		private bool _Timed;
		/// <summary>
		/// Rate is a decimal, so fractional amounts stay exact in base ten; if never set it reads
		/// 0.
		/// </summary>
		private decimal _Rate;
		private string _GLAccount;
		
		public int ID
		{
			set{_ID = value;}
			get{return _ID;}
		}
		public string Description
		{
			set{_Description = value;}
			get{return _Description;}
		}
		public bool IsActive
		{
			set{_IsActive = value;}
			get{return _IsActive;}
		}
		public bool Timed
		{
			set{_Timed = value;}
			get{return _Timed;}
		}
		public decimal Rate
		{
			set{_Rate = value;}
			get{return _Rate;}
		}

		public string GLAccount
		{
			set{_GLAccount = value;}
			get{return _GLAccount;}
		}
	}
}
