// Stand-in for DevExpress (DevExpress.XtraNavBar, XtraTab, XtraWizard): a navigation bar of groups of link labels whose
// clicks raise LinkClicked, a TabControl, and a wizard that steps its pages in order, raising NextClick (which may
// hold the step with Handled) before the page changes. Appearance settings are plain properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;

namespace DevExpress.XtraNavBar
{
    public class NavBarLinkEventArgs : EventArgs
    {
        /// <summary>
        /// The link passed in is dropped and the arguments expose no Link in this stub, whereas
        /// DevExpress's NavBarLinkEventArgs carries the clicked link so handlers can read it.
        /// </summary>
        internal NavBarLinkEventArgs(NavBarItemLink link) { }
    }
    public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);

    public enum NavBarImage { Default, Large, Small }
    public enum LinkSelectionModeType { None, OneInGroup, OneInControl }

    public class NavElement : Component
    {
        public string Caption { get; set; } = "";
        public string Name { get; set; }
        public string Hint { get; set; }
        public Image LargeImage { get; set; }
        public int LargeImageIndex { get; set; } = -1;
        public int SmallImageIndex { get; set; } = -1;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHotTracked { get; } = new AppearanceObject();
    }

    public class NavBarItem : NavElement
    {
        public bool Visible { get; set; } = true;
        internal bool Enabled { get; set; } = true;
        public event NavBarLinkEventHandler LinkClicked;

        /// Clicks the link as the user does.
        internal void PerformClick(NavBarItemLink link) { if (Enabled) LinkClicked?.Invoke(this, new NavBarLinkEventArgs(link ?? new NavBarItemLink(this))); }
    }

    public class NavBarItemLink
    {
        public NavBarItemLink(NavBarItem item) { Item = item; }
        internal NavBarItem Item { get; }
    }

    public class NavLinkCollection : CollectionBase
    {
        public void AddRange(NavBarItemLink[] links) { foreach (var l in links) List.Add(l); }
    }

    public class NavBarGroup : NavElement
    {
        public bool Expanded { get; set; }
        public bool Visible { get; set; } = true;
        public NavBarImage GroupCaptionUseImage { get; set; }
        public int SelectedLinkIndex { get; set; } = -1;
        public AppearanceObject AppearanceBackground { get; } = new AppearanceObject();
        public NavLinkCollection ItemLinks { get; } = new NavLinkCollection();
    }

    public class NavBarAppearances
    {
        public AppearanceObject Background { get; } = new AppearanceObject();
    }

    public class NavPaneOptions
    {
        public int ExpandedWidth { get; set; }
    }

    /// Groups with their links, built as buttons and link labels when the control is shown.
    public class NavBarControl : Panel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public NavBarControl() { AutoScroll = true; }
        public List<NavBarGroup> Groups { get; } = new List<NavBarGroup>();
        public List<NavBarItem> Items { get; } = new List<NavBarItem>();
        public NavBarGroup ActiveGroup { get; set; }
        public NavPaneOptions OptionsNavPane { get; } = new NavPaneOptions();
        public string ContentButtonHint { get; set; }
        public object View { get; set; }
        public LinkSelectionModeType LinkSelectionMode { get; set; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public NavBarAppearances Appearance { get; } = new NavBarAppearances();
        public int ShowHintInterval { get; set; }

        /// <summary>
        /// The groups and links are built once, when the handle is created, so in this stub groups,
        /// items or captions changed afterwards are not shown, unlike the DevExpress NavBarControl,
        /// which redraws when its groups and links change.
        /// </summary>
        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            Build();
        }

        void Build()
        {
            SuspendLayout();
            Controls.Clear();
            var flow = new FlowLayoutPanel { FlowDirection = FlowDirection.TopDown, WrapContents = false, AutoSize = true, Dock = DockStyle.Top };
            foreach (var g in Groups.Where(g => g.Visible))
            {
                var header = new Button { Text = g.Caption, Width = Math.Max(100, Width - 25), FlatStyle = FlatStyle.Flat, TextAlign = ContentAlignment.MiddleLeft };
                var links = new FlowLayoutPanel { FlowDirection = FlowDirection.TopDown, WrapContents = false, AutoSize = true, Visible = g.Expanded || g == ActiveGroup };
                foreach (NavBarItemLink l in g.ItemLinks)
                {
                    if (!l.Item.Visible) continue;
                    var ll = new LinkLabel { Text = l.Item.Caption, AutoSize = true, Enabled = l.Item.Enabled };
                    var link = l;
                    ll.LinkClicked += (s, e) => link.Item.PerformClick(link);
                    links.Controls.Add(ll);
                }
                var grp = g;
                header.Click += (s, e) => { links.Visible = !links.Visible; grp.Expanded = links.Visible; ActiveGroup = grp; };
                flow.Controls.Add(header);
                flow.Controls.Add(links);
            }
            Controls.Add(flow);
            ResumeLayout();
        }
    }
}

namespace DevExpress.XtraNavBar.ViewInfo
{
    public class AdvExplorerBarViewInfoRegistrator { }
}

namespace DevExpress.XtraTab
{
    public class TabPageChangedEventArgs : EventArgs
    {
        /// <summary>
        /// The previous page is dropped in this stub, so there is no PrevPage, unlike DevExpress's
        /// TabPageChangedEventArgs, which gives both the previous and the new page.
        /// </summary>
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { Page = page; }
        public XtraTabPage Page { get; }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);

    public class PageAppearance
    {
        public AppearanceObject PageClient { get; } = new AppearanceObject();
    }

    public class XtraTabPage : TabPage, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        bool pageVisible = true;
        internal XtraTabControl Owner;
        public PageAppearance Appearance { get; } = new PageAppearance();
        public bool PageEnabled { get => Enabled; set => Enabled = value; }
        /// <summary>
        /// The image is only stored in this stub and never drawn, unlike DevExpress, where a tab
        /// page's Image appears in its tab header.
        /// </summary>
        public Image Image { get; set; }

        /// A hidden page leaves the tab control and comes back at its place when shown again.
        public bool PageVisible
        {
            get => pageVisible;
            set { if (pageVisible == value) return; pageVisible = value; Owner?.ShowPages(); }
        }
    }

    public class XtraTabControl : TabControl, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly List<XtraTabPage> pages = new List<XtraTabPage>();
        XtraTabPage prev;
        bool showing;

        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        /// <summary>
        /// The value is only stored in this stub and the headers stay visible, unlike DevExpress,
        /// where DefaultBoolean.False hides the tab headers.
        /// </summary>
        public DefaultBoolean ShowTabHeader { get; set; }
        public DefaultBoolean MultiLine { get => Multiline ? DefaultBoolean.True : DefaultBoolean.False; set => Multiline = value == DefaultBoolean.True; }

        public event TabPageChangedEventHandler SelectedPageChanged;

        public XtraTabPage SelectedTabPage { get => SelectedTab as XtraTabPage; set { if (value != null && value.PageVisible) SelectedTab = value; } }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is XtraTabPage p && !showing && !pages.Contains(p)) { pages.Add(p); p.Owner = this; if (!p.PageVisible) ShowPages(); }
        }

        internal void ShowPages()
        {
            showing = true;
            try
            {
                var sel = SelectedTab;
                foreach (var p in pages) if (!p.PageVisible && TabPages.Contains(p)) TabPages.Remove(p);
                int k = 0;
                foreach (var p in pages.Where(p => p.PageVisible)) { if (!TabPages.Contains(p)) TabPages.Insert(k, p); k++; }
                if (sel != null && TabPages.Contains(sel)) SelectedTab = sel;
            }
            finally { showing = false; }
        }

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (showing) return;
            var now = SelectedTabPage;
            if (now == prev) return;
            var was = prev;
            prev = now;
            SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs(was, now));
        }
    }
}

namespace DevExpress.XtraWizard
{
    public enum WizardStyle { Wizard97, WizardAero }

    public class WizardCommandButtonClickEventArgs : EventArgs
    {
        public bool Handled { get; set; }
    }
    public delegate void WizardCommandButtonClickEventHandler(object sender, WizardCommandButtonClickEventArgs e);

    public class BaseWizardPage : Panel
    {
        public bool AllowNext { get; set; } = true;
        public bool AllowCancel { get; set; } = true;
    }

    public class WizardPage : BaseWizardPage
    {
        public string DescriptionText { get; set; }
    }

    public class WelcomeWizardPage : BaseWizardPage { }

    /// The last page; its FinishText is shown at its foot.
    public class CompletionWizardPage : BaseWizardPage
    {
        readonly Label finish = new Label { Dock = DockStyle.Bottom, Height = 40 };
        public CompletionWizardPage() { Controls.Add(finish); }
        public string FinishText { get => finish.Text; set => finish.Text = value; }
    }

    public class WizardPageCollection : CollectionBase
    {
        readonly WizardControl owner;
        internal WizardPageCollection(WizardControl owner) { this.owner = owner; }
        internal BaseWizardPage this[int index] => (BaseWizardPage)List[index];
        internal int Add(BaseWizardPage p) { int i = List.Add(p); owner.ShowPage(); return i; }
        public void AddRange(BaseWizardPage[] pages) { foreach (var p in pages) Add(p); }
    }

    /// Shows one page at a time, in the order of Pages, with Back / Next / Finish / Cancel buttons.
    public class WizardControl : Control, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly Panel buttons = new Panel { Dock = DockStyle.Bottom, Height = 36 };
        readonly Button back = new Button { Text = "< Back" }, next = new Button { Text = "Next >" }, cancel = new Button { Text = "Cancel" };
        int selected;

        public WizardControl()
        {
            Pages = new WizardPageCollection(this);
            var flow = new FlowLayoutPanel { Dock = DockStyle.Fill, FlowDirection = FlowDirection.RightToLeft };
            flow.Controls.AddRange(new Control[] { cancel, next, back });
            buttons.Controls.Add(flow);
            Controls.Add(buttons);
            back.Click += (s, e) => PerformBack();
            next.Click += (s, e) => PerformNext();
            cancel.Click += (s, e) => PerformCancel();
        }

        public WizardPageCollection Pages { get; }
        public WizardStyle WizardStyle { get; set; }

        public int SelectedPageIndex
        {
            get => selected;
            set { selected = Math.Max(0, Math.Min(value, Pages.Count - 1)); ShowPage(); }
        }

        BaseWizardPage SelectedPage => Pages.Count == 0 ? null : Pages[selected];

        public event WizardCommandButtonClickEventHandler NextClick;
        public event CancelEventHandler FinishClick;
        public event CancelEventHandler CancelClick;

        bool IsLast => selected >= Pages.Count - 1;

        /// Next: raises NextClick for the page being left (or FinishClick on the last page), then steps on unless held.
        public void PerformNext()
        {
            if (Pages.Count == 0) return;
            if (IsLast)
            {
                var c = new CancelEventArgs();
                FinishClick?.Invoke(this, c);
                if (!c.Cancel) FindForm()?.Close();
                return;
            }
            var e = new WizardCommandButtonClickEventArgs();
            NextClick?.Invoke(this, e);
            if (!e.Handled) SelectedPageIndex = selected + 1;
        }

        void PerformBack()
        {
            if (selected > 0) SelectedPageIndex = selected - 1;
        }

        void PerformCancel()
        {
            var c = new CancelEventArgs();
            CancelClick?.Invoke(this, c);
            if (!c.Cancel) FindForm()?.Close();
        }

        internal void ShowPage()
        {
            for (int i = 0; i < Pages.Count; i++)
            {
                var p = Pages[i];
                if (p.Parent != this) { p.Dock = DockStyle.Fill; Controls.Add(p); }
                p.Visible = i == selected;
                if (i == selected) p.BringToFront();
            }
            var page = SelectedPage;
            back.Enabled = selected > 0;
            // On the last page the button is Finish, allowed by the page's own allow-finish setting (on by default), not AllowNext.
            next.Enabled = IsLast || (page?.AllowNext ?? true);
            next.Text = IsLast ? "Finish" : "Next >";
            cancel.Enabled = page?.AllowCancel ?? true;
        }
    }
}
