// Stand-in for DevComponents DotNetBar: the item model (BaseItem, ButtonItem, LabelItem, item
// containers, ribbon and super-tab items). Items are components, not controls; the control that
// holds them shows each one as a ToolStrip item, so they click, check and drop down.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>Ordered list of items; tells its owner when it changes.</summary>
    public class SubItemsCollection : Collection<BaseItem>
    {
        internal event EventHandler Changed;

        public void AddRange(BaseItem[] items)
        {
            foreach (BaseItem item in items) Add(item);
        }

        protected override void InsertItem(int index, BaseItem item) { base.InsertItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        protected override void SetItem(int index, BaseItem item) { base.SetItem(index, item); OnChanged(); }
        protected override void ClearItems() { base.ClearItems(); OnChanged(); }
        void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }
    }

    /// <summary>Base of every DotNetBar item.</summary>
    public class BaseItem : Component
    {
        readonly List<ToolStripItem> views = new List<ToolStripItem>();
        string text = "";
        string tooltip;
        bool visible = true;
        bool enabled = true;

        public BaseItem()
        {
            SubItems = new SubItemsCollection();
            SubItems.Changed += (s, e) => { foreach (ToolStripItem v in views.ToArray()) FillDropDown(v); };
        }

        public string Name { get; set; }
        public bool BeginGroup { get; set; }
        public bool GlobalItem { get; set; }
        public SubItemsCollection SubItems { get; }

        public virtual string Text { get { return text; } set { text = value ?? ""; Refresh(); } }
        public bool Visible { get { return visible; } set { visible = value; Refresh(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; Refresh(); } }
        internal string Tooltip { get { return tooltip; } set { tooltip = value; Refresh(); } }

        public event EventHandler Click;

        /// <summary>Acts as if the user clicked the item.</summary>
        public void RaiseClick() { OnClick(EventArgs.Empty); }

        protected virtual void OnClick(EventArgs e) { Click?.Invoke(this, e); }

        /// <summary>Makes the ToolStrip item that shows this item.</summary>
        internal virtual ToolStripItem CreateView() { return new ToolStripMenuItem(); }

        internal ToolStripItem NewView()
        {
            ToolStripItem v = CreateView();
            v.Tag = this;
            v.Click += (s, e) => RaiseClick();
            views.Add(v);
            Apply(v);
            FillDropDown(v);
            return v;
        }

        internal void Release(ToolStripItem v)
        {
            views.Remove(v);
            ToolStripDropDownItem d = v as ToolStripDropDownItem;
            if (d != null) ItemViews.Release(d.DropDownItems);
        }

        void FillDropDown(ToolStripItem v)
        {
            ToolStripDropDownItem d = v as ToolStripDropDownItem;
            if (d != null) ItemViews.Fill(d.DropDownItems, SubItems);
        }

        protected void Refresh() { foreach (ToolStripItem v in views) Apply(v); }

        internal virtual void Apply(ToolStripItem v)
        {
            v.Text = Text;
            v.Available = Visible;
            v.Enabled = Enabled;
            v.AutoToolTip = false;
            v.ToolTipText = Tooltip;
        }
    }

    /// <summary>Fills ToolStrip item lists from DotNetBar items.</summary>
    internal static class ItemViews
    {
        internal static void Release(ToolStripItemCollection target)
        {
            foreach (ToolStripItem old in target)
            {
                BaseItem owner = old.Tag as BaseItem;
                if (owner != null) owner.Release(old);
            }
        }

        internal static void Fill(ToolStripItemCollection target, IEnumerable<BaseItem> items)
        {
            Release(target);
            target.Clear();
            Add(target, items);
        }

        static void Add(ToolStripItemCollection target, IEnumerable<BaseItem> items)
        {
            foreach (BaseItem item in items)
            {
                if (item.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                if (item is ItemContainer) Add(target, item.SubItems);
                else target.Add(item.NewView());
            }
        }
    }

    /// <summary>A button or menu command.</summary>
    public class ButtonItem : BaseItem
    {
        bool isChecked;
        Color foreColor = Color.Empty;
        Image image;

        public ButtonItem() { }
        public ButtonItem(string name) { Name = name; }
        public ButtonItem(string name, string text) { Name = name; Text = text; }

        public bool Checked { get { return isChecked; } set { isChecked = value; Refresh(); } }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; Refresh(); } }
        public Image Image { get { return image; } set { image = value; Refresh(); } }

        internal override void Apply(ToolStripItem v)
        {
            base.Apply(v);
            v.Image = Image;
            if (!ForeColor.IsEmpty) v.ForeColor = ForeColor;
            ToolStripMenuItem m = v as ToolStripMenuItem;
            if (m != null) m.Checked = Checked;
            ToolStripButton b = v as ToolStripButton;
            if (b != null) b.Checked = Checked;
        }
    }

    /// <summary>A text label among items.</summary>
    public class LabelItem : BaseItem
    {
        internal override ToolStripItem CreateView() { return new ToolStripLabel(); }
    }

    /// <summary>Groups items; its sub items are shown in its place.</summary>
    public class ItemContainer : BaseItem { }

    /// <summary>A group of items shown as a gallery; shown in place like any container.</summary>
    public class GalleryContainer : ItemContainer { }

    /// <summary>The application button of the ribbon; its sub items form the application menu.</summary>
    public class Office2007StartButton : ButtonItem { }

    /// <summary>The customize button of the quick access toolbar.</summary>
    public class QatCustomizeItem : BaseItem
    {
        internal override ToolStripItem CreateView() { return new ToolStripSeparator(); }
    }

    /// <summary>A ribbon tab; selecting it shows its panel.</summary>
    public class RibbonTabItem : ButtonItem
    {
        internal RibbonControl Owner;

        public RibbonPanel Panel { get; set; }

        internal override ToolStripItem CreateView() { return new ToolStripButton(); }

        protected override void OnClick(EventArgs e)
        {
            if (Owner != null) Owner.SelectTab(this);
            else
            {
                Checked = true;
                if (Panel != null) { Panel.Visible = true; Panel.BringToFront(); }
            }
            base.OnClick(e);
        }
    }

    /// <summary>A tab of a SuperTabControl; selecting it shows its attached panel.</summary>
    public class SuperTabItem : BaseItem
    {
        bool isChecked;
        internal SuperTabControl Owner;

        public Control AttachedControl { get; set; }
        internal bool Checked { get { return isChecked; } set { isChecked = value; Refresh(); } }

        internal override ToolStripItem CreateView() { return new ToolStripButton(); }

        internal override void Apply(ToolStripItem v)
        {
            base.Apply(v);
            ((ToolStripButton)v).Checked = Checked;
        }

        protected override void OnClick(EventArgs e)
        {
            if (Owner != null) Owner.SelectedTab = this;
            base.OnClick(e);
        }
    }
}
