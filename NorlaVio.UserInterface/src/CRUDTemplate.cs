/*
 * Opens a stored document for editing in a form, using the id passed to the constructor to look up
 * the record. On load, the record is fetched through the business layer into Doc, opened via
 * DocManagement.OpenDocument, and the rich edit control is left editable. Failures are reported to
 * the user in message boxes.
 */
using System;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.Utils;
using System.Linq;
using System.ComponentModel;

namespace NorlaVio.UserInterface
{
    public partial class CRUDTemplate : DevExpress.XtraEditors.XtraForm
    {
        public CRUDTemplate(int Id)
        {
            InitializeComponent();
            // DocID must be set before Load fires, because RefreshData reads it to fetch Doc.
            DocID = Id;
        }
        private void CRUDTemplate_Load(object sender, EventArgs e)
        {
            // The order matters: RefreshData fills Doc, and OpenDoc then reads it.
            RefreshData();
            BindDataToControls();
            // Passing false sets ReadOnly to false, so the editor accepts edits.
            LockControls(false);
        }
        private void RefreshData()
        {
            Doc = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(DocID);
        }
        private void BindDataToControls()
        {
            OpenDoc();
        }
        private void LockControls(bool lockState)
        {
            richEditControl.ReadOnly = lockState;
        }
        private void OpenDoc()
        {

            // Records without blob content are skipped silently, with no warning.
            if (Doc.DocBlob != null)
            {
                try
                {
                    // The false argument is passed straight to OpenDocument; a false return shows
                    // the "not stored" warning, while any exception from
                    // OpenDocument shows the "missing or open" warning instead.
                    if (!NorlaVio.BusinessLogicLayer.DocManagement.OpenDocument(Doc, false))
                        MessageBox.Show("The document is not stored inside the database", "Small problem");
                }
                catch (Exception)
                {
                    XtraMessageBox.Show("The document is either missing or another user has it open", "Small problem");
                }
            }
        }
        private void barBtnSelectPlaceHolders_ItemClick(object sender, ItemClickEventArgs e)
        {

        }
        private void xdgMap_EmbeddedNavigator_ButtonClick(object sender, DevExpress.XtraEditors.NavigatorButtonClickEventArgs e)
        {

        }
        protected override void Dispose(bool disposing)
        {
            // The designer's components are released only on an explicit Dispose, not from the
            // finalizer path.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
