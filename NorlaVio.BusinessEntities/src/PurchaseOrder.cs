/*
 * Holds one order record: a number, order and delivery dates, total and GST amounts, supplier and
 * payment terms, freight, status flags, project, job, equipment and customer IDs, and approval
 * details. Every field has an explicit initializer, and every property just stores and returns its
 * field, so no amount is computed from another.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
	public class PurchaseOrder : BusinessEntity
	{
		#region Private Class Variables

		private int _ID = 0;
		private string _PONumber = string.Empty;
		private DateTime _OrderDate = System.DateTime.MinValue;
		/// <summary>
		/// OrderTotal and OrderGST are separate decimals; for example, setting OrderTotal to 110
		/// leaves OrderGST at 0 until it too is assigned.
		/// </summary>
		private decimal _OrderTotal = 0.0M;
		private decimal _OrderGST = 0.0M;
		/// <summary>
		/// DeliveryDate starts at DateTime.MinValue, the same value as OrderDate before either is
		/// set.
		/// </summary>
		private DateTime _DeliveryDate = System.DateTime.MinValue;
		private int _SupplierID = 0;
		private string _PaymentTerms = string.Empty;
		/// <summary>
		/// This class does not add FreightCost into OrderTotal.
		/// </summary>
		private decimal _FreightCost = 0.0M;
		private int _FreightBy = 0;
		/// <summary>
		/// POCompleted, Printed and Approved start false and change only through their setters.
		/// </summary>
		private bool _POCompleted = false;
		private bool _Printed = false;
		private int _ProjectID = 0;
		private int _JobID = 0;
		private int _EquipmentID = 0;
		private int _CustomerID = 0;
		private bool _Approved = false;
		/// <summary>
		/// ApprovedBy is independent of Approved, so an instance can hold Approved false with a
		/// non-zero ApprovedBy.
		/// </summary>
		private int _ApprovedBy = 0;
        #endregion

		public PurchaseOrder()
		{ }

		#region Public Access Properties

		public int ID
		{
			get { return _ID; }
			set { _ID = value; }
		}
		public String PONumber
		{
			get { return _PONumber; }
			set { _PONumber = value; }
		}
		public DateTime OrderDate
		{
			get { return _OrderDate; }
			set { _OrderDate = value; }
		}
		public decimal OrderTotal
		{
			get { return _OrderTotal; }
			set { _OrderTotal = value; }
		}
		public decimal OrderGST
		{
			get { return _OrderGST; }
			set { _OrderGST = value; }
		}
		public DateTime DeliveryDate
		{
			get { return _DeliveryDate; }
			set { _DeliveryDate = value; }
		}
		public int SupplierID
		{
			get { return _SupplierID; }
			set { _SupplierID = value; }
		}
		public String PaymentTerms
		{
			get { return _PaymentTerms; }
			set { _PaymentTerms = value; }
		}
		public decimal FreightCost
		{
			get { return _FreightCost; }
			set { _FreightCost = value; }
		}
		public int FreightBy
		{
			get { return _FreightBy; }
			set { _FreightBy = value; }
		}
		public bool POCompleted
		{
			get { return _POCompleted; }
			set { _POCompleted = value; }
		}
		public bool Printed
		{
			get { return _Printed; }
			set { _Printed = value; }
		}
		public int ProjectID
		{
			get { return _ProjectID; }
			set { _ProjectID = value; }
		}
		public int JobID
		{
			get { return _JobID; }
			set { _JobID = value; }
		}
		public int EquipmentID
		{
			get { return _EquipmentID; }
			set { _EquipmentID = value; }
		}
		public int CustomerID
		{
			get { return _CustomerID; }
			set { _CustomerID = value; }
		}
		public bool Approved
		{
			get { return _Approved; }
			set { _Approved = value; }
		}
		public int ApprovedBy
		{
			get { return _ApprovedBy; }
			set { _ApprovedBy = value; }
		}
		#endregion
	}
}
