/*
 * Derives from BaseCRUD and adds only a component container, which the constructor creates and
 * Dispose releases.
 */
namespace NorlaVio.UserInterface
{
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using BrideRa.BusinessTier.BusinessLogicLayer;
    using DevExpress.Utils;
    using DevExpress.Utils.Menu;
    using DevExpress.XtraEditors;
    using DevExpress.XtraEditors.Controls;
    using DevExpress.XtraEditors.Repository;
    using DevExpress.XtraGrid;
    using DevExpress.XtraGrid.Columns;
    using DevExpress.XtraGrid.Views.Base;
    using DevExpress.XtraGrid.Views.Grid;
    using System.ComponentModel;
    using System.Windows.Forms;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;

    public class BaseAsset : BaseCRUD
    {
        /// <summary>
        /// Null until InitializeComponent runs in the constructor, so Dispose checks it before use.
        /// </summary>
        private IContainer components;

        public BaseAsset()
        {
            this.InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            // Owned components are released only on an explicit dispose, not during finalization.
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            // Runs after the local container is released so the base class can clean up its own
            // resources.
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new Container();
        }
    }
}
