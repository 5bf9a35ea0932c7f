// Stand-in for DevComponents DotNetBar: SuperTooltip and SuperTooltipInfo. The tooltip shows its
// header, body and footer as the plain tooltip of a control, or of an item's ToolStrip view.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>The text and pictures of one tooltip.</summary>
    public class SuperTooltipInfo
    {
        public SuperTooltipInfo() { }

        public SuperTooltipInfo(string headerText, string bodyText, string footerText, Image bodyImage, Image footerImage, eTooltipColor color)
        {
            HeaderText = headerText;
            BodyText = bodyText;
            FooterText = footerText;
            BodyImage = bodyImage;
            FooterImage = footerImage;
            Color = color;
        }

        public SuperTooltipInfo(string headerText, string bodyText, string footerText, Image bodyImage, Image footerImage, eTooltipColor color,
            bool headerVisible, bool footerVisible, Size customSize)
            : this(headerText, bodyText, footerText, bodyImage, footerImage, color)
        {
            HeaderVisible = headerVisible;
            FooterVisible = footerVisible;
            CustomSize = customSize;
        }

        public string HeaderText { get; set; }
        public string BodyText { get; set; }
        public string FooterText { get; set; }
        public Image BodyImage { get; set; }
        public Image FooterImage { get; set; }
        public eTooltipColor Color { get; set; }
        public bool HeaderVisible { get; set; } = true;
        public bool FooterVisible { get; set; } = true;
        public Size CustomSize { get; set; }

        /// <summary>
        /// Images, Color and CustomSize are dropped here: only the header, body and footer text
        /// that is visible and not empty is joined, one part a line, into a plain ToolTip, whereas
        /// DotNetBar draws all of them in its own styled popup.
        /// </summary>
        internal string Join()
        {
            string[] parts = { HeaderVisible ? HeaderText : null, BodyText, FooterVisible ? FooterText : null };
            return string.Join(Environment.NewLine, parts.Where(p => !string.IsNullOrEmpty(p)));
        }
    }

    /// <summary>Gives controls and items their tooltips.</summary>
    public class SuperTooltip : Component
    {
        readonly ToolTip tip = new ToolTip();

        public SuperTooltip() { }
        public SuperTooltip(IContainer container) { if (container != null) container.Add(this); }

        public string LicenseKey { get; set; }

        public void SetSuperTooltip(IComponent component, SuperTooltipInfo info)
        {
            string text = info == null ? null : info.Join();
            Control control = component as Control;
            if (control != null) tip.SetToolTip(control, text);
            BaseItem item = component as BaseItem;
            if (item != null) item.Tooltip = text;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) tip.Dispose();
            base.Dispose(disposing);
        }
    }
}
