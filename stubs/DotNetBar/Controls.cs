// Stand-in for DevComponents DotNetBar: the plain controls and forms (LabelX, ButtonX, PanelEx,
// Balloon, OfficeForm, Office2007Form, Office2007RibbonForm). Each derives from the WinForms
// control it resembles; the style members keep their values.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>A label.</summary>
    public class LabelX : Label
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();

        /// <summary>Horizontal alignment of the text.</summary>
        public StringAlignment TextAlignment
        {
            get { return TextAlign == ContentAlignment.MiddleCenter ? StringAlignment.Center : TextAlign == ContentAlignment.MiddleRight ? StringAlignment.Far : StringAlignment.Near; }
            set { TextAlign = value == StringAlignment.Center ? ContentAlignment.MiddleCenter : value == StringAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft; }
        }
    }

    /// <summary>A button; with sub items it drops a menu of them when clicked.</summary>
    public class ButtonX : Button
    {
        readonly ContextMenuStrip menu = new ContextMenuStrip();
        Image image;
        Size imageFixedSize;

        public ButtonX()
        {
            SubItems = new SubItemsCollection();
            SubItems.Changed += (s, e) => ItemViews.Fill(menu.Items, SubItems);
        }

        public eButtonColor ColorTable { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public SubItemsCollection SubItems { get; }

        public new Image Image { get { return image; } set { image = value; ShowImage(); } }

        /// <summary>Size the image is drawn at; empty keeps its own size.</summary>
        public Size ImageFixedSize { get { return imageFixedSize; } set { imageFixedSize = value; ShowImage(); } }

        void ShowImage()
        {
            base.Image = image == null || imageFixedSize.IsEmpty ? image : new Bitmap(image, imageFixedSize);
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (SubItems.Count > 0) menu.Show(this, 0, Height);
        }
    }

    /// <summary>A panel.</summary>
    public class PanelEx : Panel
    {
        public ItemStyle Style { get; } = new ItemStyle();
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
    }

    /// <summary>A balloon-shaped popup window.</summary>
    public class Balloon : Form { }

    /// <summary>A form in the Office style.</summary>
    public class OfficeForm : Form { }

    /// <summary>A form in the Office 2007 style.</summary>
    public class Office2007Form : Form { }

    /// <summary>A form that holds a ribbon.</summary>
    public class Office2007RibbonForm : Form { }
}
