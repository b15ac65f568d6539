/*
 * Provides a shared base for browse forms: a read-only grid that fills the form and is bound to
 * one BindingSource. It also holds a second BindingSource, six style conditions and two protected
 * fields for subclasses to set. The constructor creates every component and wires the grid to bs,
 * so subclasses supply rows by assigning bs.DataSource. Both binding sources belong to the
 * components container, which Dispose releases.
 */
using System;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Base of the older browse forms: a grid (gvw) over one BindingSource (bs), the ID of the
    /// selected record (intID), the layout group whose saved layouts bsLayouts holds, and the
    /// row-colour conditions that subclasses set up.
    /// </summary>
    public class BaseBrowse : DevExpress.XtraEditors.XtraForm
    {
        private System.ComponentModel.IContainer components;
        protected BindingSource bs;
        protected BindingSource bsLayouts;
        protected DevExpress.XtraGrid.GridControl xdg;
        protected DevExpress.XtraGrid.Views.Grid.GridView gvw;
        protected DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition1;
        protected DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition2;
        protected DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition3;
        protected DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition4;
        protected DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition5;
        protected DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition6;
        /// <summary>
        /// Stays 0 until a subclass assigns it.
        /// </summary>
        protected int intID;
        protected string layoutGroup;

        public BaseBrowse()
        {
            this.components = new System.ComponentModel.Container();
            this.bs = new BindingSource(this.components);
            this.bsLayouts = new BindingSource(this.components);
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.styleFormatCondition1 = new DevExpress.XtraGrid.StyleFormatCondition();
            this.styleFormatCondition2 = new DevExpress.XtraGrid.StyleFormatCondition();
            this.styleFormatCondition3 = new DevExpress.XtraGrid.StyleFormatCondition();
            this.styleFormatCondition4 = new DevExpress.XtraGrid.StyleFormatCondition();
            this.styleFormatCondition5 = new DevExpress.XtraGrid.StyleFormatCondition();
            this.styleFormatCondition6 = new DevExpress.XtraGrid.StyleFormatCondition();
            // The grid is bound to bs rather than to the data itself, so replacing bs.DataSource
            // refreshes the grid without rebinding it.
            this.xdg.DataSource = this.bs;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.MainView = this.gvw;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.gvw });
            this.gvw.GridControl = this.xdg;
            // Turning Editable off stops in-cell editing, so rows can only be viewed and selected.
            this.gvw.OptionsBehavior.Editable = false;
            this.Controls.Add(this.xdg);
        }

        /// <summary>
        /// Subclasses override this to reload their list; the base does nothing.
        /// </summary>
        public virtual void RefreshData()
        {
        }

        /// <summary>
        /// Disposing components also disposes bs and bsLayouts, because both were created with that
        /// container.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
