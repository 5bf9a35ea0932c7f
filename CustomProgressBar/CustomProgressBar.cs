/*
 * Draws a horizontal gradient bar whose width is Value's share of the MinValue to MaxValue range.
 * Setting any of those three properties raises ValueChanged and then redraws at once, and resizing
 * or painting also redraws. Each redraw makes its own Graphics, clears to BackColor, then fills
 * from the left edge. StartColor and EndColor only show on the next redraw, as their setters do
 * not repaint.
 */
#pragma warning disable 0414, 0108
namespace CustomProgressBar
{
	using System;
	using System.Drawing;
	using System.Windows.Forms;

	public class CustomProgressBar : System.Windows.Forms.UserControl
	{
		public delegate void ValueChangedEventHandler();
		/// <summary>
		/// Holds the ValueChanged subscribers; it is null while there are none, which is why the
		/// setters invoke it with ?.
		/// </summary>
		private ValueChangedEventHandler ValueChangedEvent;
		private System.ComponentModel.IContainer components;

		public event ValueChangedEventHandler ValueChanged
		{
			add { ValueChangedEvent += value; }
			remove { ValueChangedEvent -= value; }
		}

		public CustomProgressBar() : base()
		{
			// The bar width is a fraction of the control width, so each size change must redraw.
			base.Resize += CustomProgressBar_Resize;
			InitializeComponent();
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing) {
				if (components is object) components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.BackColor = System.Drawing.Color.White;
			this.Name = "CustomProgressBar";
			this.Size = new System.Drawing.Size(280, 16);
		}

		private int xMinValue;

		public int MinValue {
			get { return xMinValue; }
			// The event fires before the redraw, so handlers still run if drawing throws.
			set { xMinValue = value; ValueChangedEvent?.Invoke(); UpdateGraphics(); }
		}

		private int xMaxValue = 100;

		public int MaxValue {
			get { return xMaxValue; }
			set { xMaxValue = value; ValueChangedEvent?.Invoke(); UpdateGraphics(); }
		}

		private int xValue;

		public int Value {
			get { return xValue; }
			set { xValue = value; ValueChangedEvent?.Invoke(); UpdateGraphics(); }
		}

		private Color xStartColor = System.Drawing.Color.Blue;

		public Color StartColor {
			get { return xStartColor; }
			set { xStartColor = value; }
		}

		private Color xEndColor = System.Drawing.Color.Red;

		public Color EndColor {
			get { return xEndColor; }
			set { xEndColor = value; }
		}

		private void UpdateGraphics()
		{
			var grfx = this.CreateGraphics();
			grfx.Clear(this.BackColor);

			// A Value of zero or below only clears, even when MinValue is negative: MinValue -10
			// and Value 0 draw no bar.
			if (Value > 0) {
				int intWidth;
				int intHeight;
				Rectangle recRectangle;
				System.Drawing.Drawing2D.LinearGradientBrush brushPBar;

				// Bar width scales Value less MinValue by the span MaxValue minus MinValue, e.g.
				// width 280, Value 100, range 50 to 150 gives 140. The subtraction is checked and
				// throws on overflow; an equal min and max makes the ratio infinite, and
				// Convert.ToInt32 then throws.
				intWidth = Convert.ToInt32(this.Size.Width * ((double) (Value - MinValue) / (double) checked(MaxValue - MinValue)));
				intHeight = this.Size.Height;
				recRectangle = new Rectangle(0, 0, intWidth, intHeight);
				// Value below MinValue gives a width of zero or less, and the gradient brush is
				// built only for a positive width.
				if (intWidth > 0) {
					brushPBar = new System.Drawing.Drawing2D.LinearGradientBrush(recRectangle, StartColor, EndColor, System.Drawing.Drawing2D.LinearGradientMode.Horizontal);
					grfx.FillRectangle(brushPBar, recRectangle);
					brushPBar.Dispose();
				}
			}

			grfx.Dispose();
		}

		private void CustomProgressBar_Resize(object sender, System.EventArgs e)
		{
			UpdateGraphics();
		}
		protected override void OnPaint(PaintEventArgs e)
		{
			UpdateGraphics();
		}
	}
}
