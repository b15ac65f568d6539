/*
 * Lists every value of the Permissions enum on a form. The values go into a binding source that
 * both the grid and the tree list read. Each value is also appended to the tree list as a node
 * with no parent node when the form loads.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using System.Collections.Generic;
using System.Text.RegularExpressions;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    public partial class CRUDPermissions : XtraForm
    {
        public CRUDPermissions()
        {
            InitializeComponent();
        }

        private void CRUDPermissions_Load(object sender, EventArgs e)
        {
            RefreshData();
        }
       
        /// <summary>
        /// Builds the list from Enum.GetValues, so it holds one entry per defined enum value.
        /// </summary>
        private void RefreshData()
        {
            var items = new List<Permissions>();

            foreach (var enumValue in Enum.GetValues(typeof(Permissions)))
            {
                items.Add((Permissions)enumValue);
            }
            bsPermissions.DataSource = items;

            var columns = new DevExpress.XtraGrid.Columns.GridColumn { Name = "Permission", FieldName = "Column", Caption = "Permission", Visible = true, VisibleIndex = 0, Width = 200 };
            gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { columns });


            foreach (var enumValue in Enum.GetValues(typeof(Permissions)))
            {
                var permString = enumValue.ToString();
                
                string[] parts = Regex.Split(permString, "[A-Z][a-z]");
                DevExpress.XtraTreeList.Nodes.TreeListNode lastNode = null;

                // Each value is appended once for every list entry equal to it.
                foreach (Permissions item in items)
                {
                    if (item.Equals(enumValue))
                        treeList.AppendNode(new object[] { item }, lastNode);
                }
            }
        }
    }
}
