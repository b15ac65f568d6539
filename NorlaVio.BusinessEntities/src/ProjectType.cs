/*
 * Holds one type entry: a code, a description, two flags, a decimal rate, an int account number
 * and two form strings. All are plain get/set values without checks.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
	public class ProjectType : BusinessEntity
	{
		#region Private Class Vaariables
		private int _ID = 0;
		/// <summary>
		/// TypeCode, Description, AIForm1 and AIForm2 start null, while the flags are explicitly
		/// false and Rate is decimal zero by default.
		/// </summary>
		private string _TypeCode;
		private string _Description;
		private Boolean _IsActive = false;
		private Boolean _Timed = false;
		private decimal _Rate;
		/// <summary>
		/// GLAccount is an int starting at zero, so it cannot keep leading zeros or letters.
		/// </summary>
		private int _GLAccount = 0;
		private string _AIForm1;
		private string _AIForm2;
		#endregion

		public ProjectType()
		{}

		#region Class Properties
		public int ID
		{
			get { return _ID; }
			set { _ID = value; }
		}
		public String TypeCode
		{
			get { return _TypeCode; }
			set { _TypeCode = value; }
		}
		public String Description
		{
			get { return _Description; }
			set { _Description = value; }
		}
		public Boolean IsActive
		{
			get { return _IsActive; }
			set { _IsActive = value; }
		}
		public Boolean Timed
		{
			get { return _Timed; }
			set { _Timed = value; }
		}
		public decimal Rate
		{
			get { return _Rate; }
			set { _Rate = value; }
		}
		public int GLAccount
		{
			get { return _GLAccount; }
			set { _GLAccount = value; }
		}
		public String AIForm1
		{
			get { return _AIForm1; }
			set { _AIForm1 = value; }
		}
		public String AIForm2
		{
			get { return _AIForm2; }
			set { _AIForm2 = value; }
		}
		#endregion
	}
}
