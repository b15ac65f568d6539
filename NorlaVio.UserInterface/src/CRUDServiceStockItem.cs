/*
 * Detail form for one ServiceStockItem record, built on BaseCRUD with three DevExpress spin
 * editors. On Load it calls the base LoadForm, and RefreshData fetches the record by recordID and
 * binds it to the binding source. BindDataToControls and GetDataFromControls copy the template,
 * stock item and quantity values between the entity and the editors. Toolbar handlers call the
 * matching base hook first, then do the data-layer work and write an audit entry.
 */
using System;
using System.Windows.Forms;

using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

using DevExpress.XtraBars;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
	public partial class CRUDServiceStockItem : BaseCRUD
	{
		// define a template data source which is the same type as the BaseEntity TEMPLATE
		// where TEMPLATE is the table name where this CRUD is pointing at
		private ServiceStockItem _ServiceStockItem;

		/// <summary>
		/// The getter never returns null: a null field is replaced by a new empty ServiceStockItem.
		/// </summary>
		public ServiceStockItem ServiceStockItem
		{
			get
			{
				if (_ServiceStockItem == null)
				{
					_ServiceStockItem = new ServiceStockItem();
				}

				return _ServiceStockItem;
			}
			set { _ServiceStockItem = value; }
		}

		public CRUDServiceStockItem(int id)
		{
			InitializeComponent();
			// RefreshData looks up this id; the Add button passes 0.
			recordID = id;
		}

		private void CRUDServiceStockItem_Load(object sender, EventArgs e)
		{
			LoadForm();
		}

		public override void RefreshData()
		{
            // If FindByID yields null, the next read of the property creates an empty entity.
            ServiceStockItem = ServiceStockItems.FindByID(this.recordID);

			// marry the datasource to the database contents
			bsServiceStockItem.DataSource = ServiceStockItem;
		}

		protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
		{
			AddRecord();

			// Adding opens a separate modal form with id 0, disposed when it closes.
			using (CRUDServiceStockItem f = new CRUDServiceStockItem(0))
			{
				f.ShowDialog();
			}
		}

		protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
		{
			EditRecord();
			LockControls(false);
            Utils.UpdateAudit("Edit Service Stock Item: " + ServiceStockItem.ID);
		}

		protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
		{
			DeleteRecord();

			// Button2 makes No the default, so pressing Enter does not delete.
			if (XtraMessageBox.Show("Are you sure you want to delete this ServiceStockItem?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
			{
                ServiceStockItems.Delete(ServiceStockItem);
                Utils.UpdateAudit("Delete Servic eStock Item: " + ServiceStockItem.ID);
				CloseForm();
			}
		}

		protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
		{
			GetDataFromControls();
            // A property cannot be passed by ref, so the entity goes through a local; a
            // replacement object set by Save stays in temp.
            ServiceStockItem temp = ServiceStockItem;
			if (ServiceStockItems.Save(ref temp))
			{
				Utils.UpdateAudit("Save Service Stock Item: " + ServiceStockItem.StockItemID);				
			}
			// The base Save runs whether or not the data-layer save succeeded.
			Save();
		}

		protected override void LockControls(bool boolLock)
		{
			// controls are locked e.g. spinID.Properties.ReadOnly = boolLock;
			spinServiceTemplateID.Properties.ReadOnly = boolLock;
			spinStockItemID.Properties.ReadOnly = boolLock;
			spinQtyRequired.Properties.ReadOnly = boolLock;

			// call base
			base.LockControls(boolLock);
		}

		protected override void BindDataToControls()
		{
			// bind all controls e.g. spinID.EditValue = PaymentMode.ID;
			spinServiceTemplateID.EditValue = ServiceStockItem.ServiceTemplateID;
			spinStockItemID.EditValue = ServiceStockItem.StockItemID;
            // The spin editor works in decimals; GetDataFromControls converts the value back.
            spinQtyRequired.EditValue = Convert.ToDecimal(ServiceStockItem.QtyRequired);

			// call base
			base.BindDataToControls();
		}

		protected override void GetDataFromControls()
		{
			// get all controls e.g. PaymentMode.ID = Convert.ToInt32(spinID.EditValue);
            ServiceStockItem.ServiceTemplateID = Convert.ToInt32(spinServiceTemplateID.EditValue);
			ServiceStockItem.StockItemID = Convert.ToInt32(spinStockItemID.EditValue);
            ServiceStockItem.QtyRequired = Convert.ToDecimal(spinQtyRequired.EditValue);

			// call base
			base.GetDataFromControls();
		}
	}
}
