/*
 * Lets a user tick permissions group by group. The Permissions setter makes this editor the Owner
 * of each permission and lists the selected group. A tick goes through chkPermissions_ItemCheck
 * into Allow, and a code-side Allow change goes through ShowPermission back to its tick box. The
 * shown list maps each tick-box row to its permission, and the filling flag keeps these two paths
 * from re-entering each other.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// One permission shown in the PermissionEditor: its group, display name, flag value and
    /// whether it is ticked.
    /// </summary>
    public class PermissionEditorPermission
    {
        private bool allow;
        /// <summary>
        /// Set by the Permissions setter. While it is null, changing Allow only changes the stored
        /// value.
        /// </summary>
        internal PermissionEditor Owner;

        public string GroupName { get; set; }
        public string Name { get; set; }
        public long Value { get; set; }

        public bool Allow
        {
            get { return allow; }
            set
            {
                allow = value;
                // Runs on every set, including sets made from the tick box, where ShowPermission
                // returns at once because filling is already true.
                if (Owner != null) Owner.ShowPermission(this);
            }
        }
    }

    /// <summary>
    /// Lists the permission groups; choosing a group lists its permissions with a tick box each.
    /// Ticking or unticking sets the permission's Allow.
    /// </summary>
    public class PermissionEditor : UserControl
    {
        private readonly SplitContainer split = new SplitContainer();
        private readonly GroupBox grpGroups = new GroupBox();
        private readonly GroupBox grpPermissions = new GroupBox();
        private readonly ListView lvwGroups = new ListView();
        private readonly CheckedListBox chkPermissions = new CheckedListBox();
        private List<PermissionEditorPermission> permissions = new List<PermissionEditorPermission>();
        /// <summary>
        /// Item i of chkPermissions is always shown[i]. ShowGroup rebuilds both together, so
        /// ShowPermission and the ItemCheck handler can use one index for both.
        /// </summary>
        private readonly List<PermissionEditorPermission> shown = new List<PermissionEditorPermission>();
        /// <summary>
        /// True while code is changing the tick boxes or Allow, so that ItemCheck and
        /// ShowPermission do nothing during that time.
        /// </summary>
        private bool filling;

        public PermissionEditor()
        {
            lvwGroups.View = View.List;
            lvwGroups.MultiSelect = false;
            lvwGroups.HideSelection = false;
            lvwGroups.Dock = DockStyle.Fill;
            // The event also fires when the selection is cleared, and then ShowGroup leaves the
            // permission list empty.
            lvwGroups.SelectedIndexChanged += delegate { ShowGroup(); };
            chkPermissions.Dock = DockStyle.Fill;
            chkPermissions.CheckOnClick = true;
            chkPermissions.ItemCheck += new ItemCheckEventHandler(this.chkPermissions_ItemCheck);
            grpGroups.Dock = DockStyle.Fill;
            grpGroups.Controls.Add(lvwGroups);
            grpPermissions.Dock = DockStyle.Fill;
            grpPermissions.Controls.Add(chkPermissions);
            split.Dock = DockStyle.Fill;
            split.Panel1.Controls.Add(grpGroups);
            split.Panel2.Controls.Add(grpPermissions);
            this.Controls.Add(split);
        }

        public string GroupTitle { get { return grpGroups.Text; } set { grpGroups.Text = value; } }
        public string PermissionTitle { get { return grpPermissions.Text; } set { grpPermissions.Text = value; } }
        public Orientation Orientation { get { return split.Orientation; } set { split.Orientation = value; } }

        public ListView.ListViewItemCollection Groups { get { return lvwGroups.Items; } }

        public List<PermissionEditorPermission> Permissions
        {
            get { return permissions; }
            set
            {
                // A null value becomes an empty list, so ShowGroup and the handlers never loop
                // over null.
                permissions = value ?? new List<PermissionEditorPermission>();
                foreach (PermissionEditorPermission p in permissions) p.Owner = this;
                ShowGroup();
            }
        }

        /// <summary>Lists the permissions of the selected group.</summary>
        private void ShowGroup()
        {
            filling = true;
            chkPermissions.Items.Clear();
            shown.Clear();
            if (lvwGroups.SelectedItems.Count > 0)
            {
                // A permission is listed only if its GroupName equals this item text exactly,
                // including case.
                string group = lvwGroups.SelectedItems[0].Text;
                foreach (PermissionEditorPermission p in permissions)
                {
                    if (p.GroupName != group) continue;
                    shown.Add(p);
                    chkPermissions.Items.Add(p.Name, p.Allow);
                }
            }
            filling = false;
        }

        internal void ShowPermission(PermissionEditorPermission p)
        {
            int i = shown.IndexOf(p);
            // A permission outside the selected group is not in shown, so IndexOf gives -1 and
            // nothing is redrawn.
            if (i < 0 || filling) return;
            filling = true;
            chkPermissions.SetItemChecked(i, p.Allow);
            filling = false;
        }

        private void chkPermissions_ItemCheck(object sender, ItemCheckEventArgs e)
        {
            if (filling) return;
            filling = true;
            // ItemCheck fires before the box changes, so the new state comes from e.NewValue.
            // Without the flag, the Allow setter would call SetItemChecked inside this event.
            shown[e.Index].Allow = e.NewValue == CheckState.Checked;
            filling = false;
        }
    }
}
