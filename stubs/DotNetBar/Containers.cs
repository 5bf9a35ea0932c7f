// Stand-in for DevComponents DotNetBar: the controls that hold items or pages (RibbonControl,
// RibbonPanel, RibbonBar, ItemPanel, NavigationPane, SuperTabControl, TabControl, Wizard).
// Each shows its items on a ToolStrip and switches its pages by showing one and hiding the rest.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>A control that shows a list of items on a ToolStrip.</summary>
    public abstract class ItemControl : Control
    {
        internal readonly ToolStrip Strip;

        protected ItemControl(ToolStripLayoutStyle layout)
        {
            Strip = new ToolStrip { Dock = DockStyle.Fill, GripStyle = ToolStripGripStyle.Hidden, LayoutStyle = layout };
            Controls.Add(Strip);
            Items = new SubItemsCollection();
            Items.Changed += (s, e) => ItemViews.Fill(Strip.Items, Items);
        }

        public SubItemsCollection Items { get; }
    }

    /// <summary>A group of ribbon commands, with its caption under them.</summary>
    public class RibbonBar : ItemControl
    {
        readonly Label caption = new Label { Dock = DockStyle.Bottom, Height = 16, TextAlign = ContentAlignment.MiddleCenter };

        public RibbonBar() : base(ToolStripLayoutStyle.Flow) { Controls.Add(caption); }

        protected override void OnTextChanged(EventArgs e) { caption.Text = Text; base.OnTextChanged(e); }
    }

    /// <summary>A panel listing items top to bottom.</summary>
    public class ItemPanel : ItemControl
    {
        public ItemPanel() : base(ToolStripLayoutStyle.VerticalStackWithOverflow) { }
    }

    /// <summary>The page that a ribbon tab shows.</summary>
    public class RibbonPanel : Panel { }

    /// <summary>The ribbon: a row of tabs and commands, and the panel of the selected tab.</summary>
    public class RibbonControl : Control
    {
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };

        public RibbonControl()
        {
            Controls.Add(strip);
            Items = new SubItemsCollection();
            Items.Changed += (s, e) =>
            {
                foreach (RibbonTabItem tab in Items.OfType<RibbonTabItem>()) tab.Owner = this;
                ItemViews.Fill(strip.Items, Items);
            };
        }

        public SubItemsCollection Items { get; }

        internal void SelectTab(RibbonTabItem selected)
        {
            foreach (RibbonTabItem tab in Items.OfType<RibbonTabItem>())
            {
                bool on = tab == selected;
                tab.Checked = on;
                if (tab.Panel == null) continue;
                tab.Panel.Visible = on;
                if (on) { tab.Panel.Dock = DockStyle.Fill; tab.Panel.BringToFront(); }
            }
        }
    }

    /// <summary>A page of a NavigationPane, shown when its button is clicked.</summary>
    public class NavigationPanePanel : Panel
    {
        public BaseItem ParentItem { get; set; }
    }

    /// <summary>Outlook-style pane: buttons at the bottom, the page of the clicked button above them.</summary>
    public class NavigationPane : Control
    {
        readonly ToolStrip buttons = new ToolStrip { Dock = DockStyle.Bottom, GripStyle = ToolStripGripStyle.Hidden, LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow };
        readonly Label title = new Label { Dock = DockStyle.Top, Height = 24, TextAlign = ContentAlignment.MiddleLeft, Font = new Font(Control.DefaultFont, FontStyle.Bold) };

        public NavigationPane()
        {
            Controls.Add(title);
            Controls.Add(buttons);
            Items = new SubItemsCollection();
            Items.Changed += (s, e) =>
            {
                foreach (BaseItem item in Items) { item.Click -= ItemClick; item.Click += ItemClick; }
                ItemViews.Fill(buttons.Items, Items);
            };
        }

        public SubItemsCollection Items { get; }

        /// <summary>Height of the button area; 0 hides the buttons.</summary>
        public int NavigationBarHeight
        {
            get { return buttons.Visible ? buttons.Height : 0; }
            set { buttons.AutoSize = false; buttons.Height = Math.Max(value, 0); buttons.Visible = value > 0; }
        }

        void ItemClick(object sender, EventArgs e)
        {
            BaseItem item = (BaseItem)sender;
            foreach (ButtonItem b in Items.OfType<ButtonItem>()) b.Checked = b == item;
            foreach (NavigationPanePanel page in Controls.OfType<NavigationPanePanel>())
            {
                bool on = page.ParentItem == item;
                page.Visible = on;
                if (on) { page.Dock = DockStyle.Fill; page.BringToFront(); title.Text = item.Text; }
            }
        }
    }

    /// <summary>The page of a SuperTabItem.</summary>
    public class SuperTabControlPanel : Panel
    {
        public SuperTabItem TabItem { get; set; }
    }

    /// <summary>A tab control whose tabs are items.</summary>
    public class SuperTabControl : Control
    {
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        SuperTabItem selected;

        public SuperTabControl()
        {
            Controls.Add(strip);
            Tabs = new SubItemsCollection();
            Tabs.Changed += (s, e) =>
            {
                foreach (SuperTabItem tab in Tabs.OfType<SuperTabItem>()) tab.Owner = this;
                ItemViews.Fill(strip.Items, Tabs);
                if (selected == null || !Tabs.Contains(selected)) SelectedTab = Tabs.OfType<SuperTabItem>().FirstOrDefault();
            };
        }

        public SubItemsCollection Tabs { get; }

        public int SelectedTabIndex
        {
            get { return selected == null ? -1 : Tabs.IndexOf(selected); }
            set { SelectedTab = value >= 0 && value < Tabs.Count ? Tabs[value] as SuperTabItem : null; }
        }

        public SuperTabItem SelectedTab
        {
            get { return selected; }
            set
            {
                selected = value;
                foreach (SuperTabItem tab in Tabs.OfType<SuperTabItem>())
                {
                    bool on = tab == value;
                    tab.Checked = on;
                    if (tab.AttachedControl == null) continue;
                    tab.AttachedControl.Visible = on;
                    if (on) { tab.AttachedControl.Dock = DockStyle.Fill; tab.AttachedControl.BringToFront(); }
                }
            }
        }
    }

    /// <summary>A tab of a DotNetBar TabControl.</summary>
    public class TabItem : Component
    {
        string text = "";
        internal TabControl Owner;

        public TabItem() { }
        public TabItem(IContainer container) { if (container != null) container.Add(this); }

        public string Name { get; set; }
        public Control AttachedControl { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; if (Owner != null) Owner.RefreshTabs(); } }
    }

    /// <summary>The tabs of a DotNetBar TabControl.</summary>
    public class TabsCollection : Collection<TabItem>
    {
        internal event EventHandler Changed;
        protected override void InsertItem(int index, TabItem item) { base.InsertItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(this, EventArgs.Empty); }
    }

    /// <summary>The page of a DotNetBar TabControl tab.</summary>
    public class TabControlPanel : Panel
    {
        public ItemStyle Style { get; } = new ItemStyle();
        public TabItem TabItem { get; set; }
    }

    /// <summary>A tab control: a row of tabs on top, the attached panel of the selected tab below.</summary>
    public class TabControl : Control, ISupportInitialize
    {
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        int selectedIndex;

        public TabControl()
        {
            Controls.Add(strip);
            Tabs = new TabsCollection();
            Tabs.Changed += (s, e) =>
            {
                foreach (TabItem tab in Tabs) tab.Owner = this;
                RefreshTabs();
            };
        }

        public TabsCollection Tabs { get; }
        /// <summary>
        /// In this stub CanReorderTabs is only stored and the tab buttons cannot be dragged into a
        /// new order, while in DotNetBar setting it lets the user reorder tabs by dragging them.
        /// </summary>
        public bool CanReorderTabs { get; set; }
        public Font SelectedTabFont { get; set; }
        /// <summary>
        /// In this stub TabLayoutType is only stored, and RefreshTabs always lays the tabs out as
        /// buttons in one ToolStrip row, unlike DotNetBar, where the layout type changes how the
        /// tab strip arranges its tabs.
        /// </summary>
        public eTabLayoutType TabLayoutType { get; set; }

        public int SelectedTabIndex
        {
            get { return selectedIndex; }
            set { selectedIndex = value; RefreshTabs(); }
        }

        public TabItem SelectedTab
        {
            get { return selectedIndex >= 0 && selectedIndex < Tabs.Count ? Tabs[selectedIndex] : null; }
            set { SelectedTabIndex = Tabs.IndexOf(value); }
        }

        internal void RefreshTabs()
        {
            strip.OverflowButton.HideDropDown();
            strip.Items.Clear();
            for (int i = 0; i < Tabs.Count; i++)
            {
                TabItem tab = Tabs[i];
                bool on = i == selectedIndex;
                ToolStripButton b = new ToolStripButton(tab.Text) { Checked = on, AutoToolTip = false };
                if (on && SelectedTabFont != null) b.Font = SelectedTabFont;
                int index = i;
                b.Click += (s, e) => SelectedTabIndex = index;
                strip.Items.Add(b);
                if (tab.AttachedControl == null) continue;
                tab.AttachedControl.Visible = on;
                if (on) tab.AttachedControl.BringToFront();
            }
        }

        public void BeginInit() { }
        public void EndInit() { RefreshTabs(); }
    }

    /// <summary>A page of a Wizard.</summary>
    public class WizardPage : Panel
    {
        public bool AntiAlias { get; set; }
        /// <summary>
        /// In this stub InteriorPage is only stored, so every page is shown under the same header
        /// panel; in DotNetBar a page that is not interior is drawn as a welcome or completion page
        /// without the wizard header.
        /// </summary>
        public bool InteriorPage { get; set; }
        public ElementStyle Style { get; } = new ElementStyle();
        public ElementStyle StyleMouseDown { get; } = new ElementStyle();
        public ElementStyle StyleMouseOver { get; } = new ElementStyle();
    }

    /// <summary>The pages of a Wizard.</summary>
    public class WizardPageCollection : Collection<WizardPage>
    {
        readonly Wizard owner;
        internal WizardPageCollection(Wizard owner) { this.owner = owner; }

        public void AddRange(WizardPage[] pages) { foreach (WizardPage page in pages) Add(page); }

        protected override void InsertItem(int index, WizardPage item)
        {
            base.InsertItem(index, item);
            owner.PageAdded(item);
        }
    }

    /// <summary>A wizard: a header, one page at a time, and Back, Next, Finish, Cancel and Help buttons.</summary>
    public class Wizard : Control
    {
        readonly Panel header = new Panel { Dock = DockStyle.Top, Height = 60 };
        readonly Panel content = new Panel { Dock = DockStyle.Fill };
        readonly FlowLayoutPanel footer = new FlowLayoutPanel { Dock = DockStyle.Bottom, AutoSize = true, FlowDirection = FlowDirection.RightToLeft, WrapContents = false, Padding = new Padding(6) };
        readonly Button back = new Button { Text = "< Back", AutoSize = true }, next = new Button { Text = "Next >", AutoSize = true };
        readonly Button finish = new Button { Text = "Finish", AutoSize = true }, cancel = new Button { Text = "Cancel", AutoSize = true }, help = new Button { Text = "Help", AutoSize = true };
        WizardPage selected;

        public Wizard()
        {
            footer.Controls.AddRange(new Control[] { help, cancel, finish, next, back });
            Controls.AddRange(new Control[] { content, header, footer });
            WizardPages = new WizardPageCollection(this);
            back.Click += (s, e) => Go(BackButtonClick, SelectedIndex - 1);
            next.Click += (s, e) => Go(NextButtonClick, SelectedIndex + 1);
            finish.Click += (s, e) => Close(FinishButtonClick, DialogResult.OK);
            cancel.Click += (s, e) => Close(CancelButtonClick, DialogResult.Cancel);
            help.Click += (s, e) => HelpButtonClick?.Invoke(this, new CancelEventArgs());
        }

        public WizardPageCollection WizardPages { get; }

        public event CancelEventHandler BackButtonClick;
        public event CancelEventHandler NextButtonClick;
        public event CancelEventHandler FinishButtonClick;
        public event CancelEventHandler CancelButtonClick;
        public event CancelEventHandler HelpButtonClick;

        /// <summary>The page shown now.</summary>
        public WizardPage SelectedPage
        {
            get { return selected; }
            set
            {
                selected = value;
                foreach (WizardPage page in WizardPages) page.Visible = page == value;
                int i = SelectedIndex;
                back.Enabled = i > 0;
                next.Enabled = i >= 0 && i < WizardPages.Count - 1;
                finish.Enabled = i == WizardPages.Count - 1;
            }
        }

        int SelectedIndex { get { return WizardPages.IndexOf(selected); } }

        public string CancelButtonText { get { return cancel.Text; } set { cancel.Text = value; } }
        public int FinishButtonTabIndex { get { return finish.TabIndex; } set { finish.TabIndex = value; } }
        public bool HelpButtonVisible { get { return help.Visible; } set { help.Visible = value; } }
        public int HeaderHeight { get { return header.Height; } set { header.Height = value; } }
        public eWizardStyle ButtonStyle { get; set; }
        /// <summary>
        /// In this stub the header and footer styles, caption and description fonts, indents and
        /// image alignment are only stored. The header stays an empty 60-pixel panel, while
        /// DotNetBar draws the selected page's caption and description there with these settings.
        /// </summary>
        public ElementStyle HeaderStyle { get; } = new ElementStyle();
        public ElementStyle FooterStyle { get; } = new ElementStyle();
        public Font HeaderCaptionFont { get; set; }
        public Font HeaderDescriptionFont { get; set; }
        public int HeaderDescriptionIndent { get; set; }
        public bool HeaderDescriptionVisible { get; set; }
        public int HeaderTitleIndent { get; set; }
        public eWizardTitleImageAlignment HeaderImageAlignment { get; set; }
        public string LicenseKey { get; set; }

        internal void PageAdded(WizardPage page)
        {
            page.Dock = DockStyle.Fill;
            content.Controls.Add(page);
            SelectedPage = selected ?? page;
        }

        void Go(CancelEventHandler handler, int index)
        {
            CancelEventArgs e = new CancelEventArgs();
            handler?.Invoke(this, e);
            if (!e.Cancel && index >= 0 && index < WizardPages.Count) SelectedPage = WizardPages[index];
        }

        void Close(CancelEventHandler handler, DialogResult result)
        {
            CancelEventArgs e = new CancelEventArgs();
            handler?.Invoke(this, e);
            Form form = FindForm();
            if (e.Cancel || form == null) return;
            form.DialogResult = result;
            form.Close();
        }
    }
}
