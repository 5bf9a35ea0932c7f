// Stand-in for DevComponents DotNetBar Validator: SuperValidator, RequiredFieldValidator,
// RegularExpressionValidator and Highlighter. A control is checked when it validates; a failure is
// reported through the ErrorProvider and outlined in the highlight colour.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Validator
{
    /// <summary>
    /// Only None and Red exist here; DotNetBar's eHighlightColor also has Blue, Green, Orange and
    /// Custom.
    /// </summary>
    public enum eHighlightColor { None, Red }

    /// <summary>When the validators run: as each control validates (and block leaving it), or for all
    /// controls when the container validates.</summary>
    public enum eValidationType { ValidatingEventOnContainer, ValidatingEventPerControl }

    /// <summary>A rule that a control's text must meet.</summary>
    public abstract class ValidatorBase : Component
    {
        public string ErrorMessage { get; set; }
        public eHighlightColor HighlightColor { get; set; }
        public abstract bool Validate(Control control);
    }

    /// <summary>The control must not be empty.</summary>
    public class RequiredFieldValidator : ValidatorBase
    {
        public RequiredFieldValidator() { }
        public RequiredFieldValidator(string errorMessage) { ErrorMessage = errorMessage; }

        public override bool Validate(Control control)
        {
            MaskedTextBox masked = control as MaskedTextBox;
            string text = masked != null && masked.Mask != "" ? masked.Text.Replace(masked.PromptChar.ToString(), "") : control.Text;
            return (text ?? "").Trim() != "";
        }
    }

    /// <summary>The control's text, when there is any, must match the expression.</summary>
    public class RegularExpressionValidator : ValidatorBase
    {
        public string ValidationExpression { get; set; }

        public override bool Validate(Control control)
        {
            string text = control.Text ?? "";
            return text == "" || string.IsNullOrEmpty(ValidationExpression) || Regex.IsMatch(text, ValidationExpression);
        }
    }

    /// <summary>Runs the validators given to the controls of a container.</summary>
    public class SuperValidator : Component
    {
        readonly Dictionary<Control, ValidatorBase> validators = new Dictionary<Control, ValidatorBase>();
        Control container;

        public SuperValidator() { }
        public SuperValidator(IContainer container) { if (container != null) container.Add(this); }

        public ErrorProvider ErrorProvider { get; set; }
        public Highlighter Highlighter { get; set; }
        public string LicenseKey { get; set; }
        public eValidationType ValidationType { get; set; }

        public Control ContainerControl
        {
            get { return container; }
            set
            {
                if (container != null) container.Validating -= ContainerValidating;
                container = value;
                if (container != null) container.Validating += ContainerValidating;
            }
        }

        /// <summary>Gives a control its (first) validator.</summary>
        public void SetValidator1(Control control, ValidatorBase validator)
        {
            // A control holds one validator here, and a second call replaces the first; DotNetBar
            // also offers SetValidator2 and SetValidator3, so a control can have up to three.
            control.Validating -= ControlValidating;
            if (validator == null) { validators.Remove(control); return; }
            validators[control] = validator;
            control.Validating += ControlValidating;
        }

        bool Check(Control control)
        {
            ValidatorBase validator = validators[control];
            bool ok = validator.Validate(control);
            if (ErrorProvider != null) ErrorProvider.SetError(control, ok ? "" : validator.ErrorMessage ?? "");
            if (Highlighter != null) Highlighter.SetHighlightColor(control, ok ? eHighlightColor.None : validator.HighlightColor);
            return ok;
        }

        void ControlValidating(object sender, CancelEventArgs e)
        {
            if (!Check((Control)sender) && ValidationType == eValidationType.ValidatingEventPerControl) e.Cancel = true;
        }

        void ContainerValidating(object sender, CancelEventArgs e)
        {
            if (ValidationType != eValidationType.ValidatingEventOnContainer) return;
            bool ok = true;
            foreach (Control control in new List<Control>(validators.Keys)) ok &= Check(control);
            if (!ok) e.Cancel = true;
        }
    }

    /// <summary>Outlines the focused control, and controls given a highlight colour.</summary>
    public class Highlighter : Component
    {
        readonly HashSet<Control> onFocus = new HashSet<Control>();
        readonly Dictionary<Control, eHighlightColor> colors = new Dictionary<Control, eHighlightColor>();
        readonly HashSet<Control> parents = new HashSet<Control>();

        public Highlighter() { }
        public Highlighter(IContainer container) { if (container != null) container.Add(this); }

        public Control ContainerControl { get; set; }
        public string LicenseKey { get; set; }

        public void SetHighlightOnFocus(Control control, bool highlight)
        {
            if (highlight) onFocus.Add(control); else onFocus.Remove(control);
            Watch(control);
        }

        public void SetHighlightColor(Control control, eHighlightColor color)
        {
            colors[control] = color;
            Watch(control);
            Redraw(control);
        }

        void Watch(Control control)
        {
            control.GotFocus -= FocusChanged;
            control.LostFocus -= FocusChanged;
            control.ParentChanged -= FocusChanged;
            control.GotFocus += FocusChanged;
            control.LostFocus += FocusChanged;
            control.ParentChanged += FocusChanged;
            HookParent(control.Parent);
        }

        void HookParent(Control parent)
        {
            if (parent == null || !parents.Add(parent)) return;
            parent.Paint += ParentPaint;
        }

        void FocusChanged(object sender, EventArgs e)
        {
            Control control = (Control)sender;
            HookParent(control.Parent);
            Redraw(control);
        }

        static void Redraw(Control control)
        {
            if (control.Parent == null) return;
            Rectangle r = control.Bounds;
            r.Inflate(3, 3);
            control.Parent.Invalidate(r);
        }

        void ParentPaint(object sender, PaintEventArgs e)
        {
            Control parent = (Control)sender;
            foreach (Control control in parent.Controls)
            {
                if (!control.Visible) continue;
                eHighlightColor color;
                Color pen = Color.Empty;
                if (colors.TryGetValue(control, out color) && color == eHighlightColor.Red) pen = Color.Red;
                else if (onFocus.Contains(control) && control.ContainsFocus) pen = Color.DodgerBlue;
                if (pen.IsEmpty) continue;
                Rectangle r = control.Bounds;
                r.Inflate(1, 1);
                using (Pen p = new Pen(pen, 2)) e.Graphics.DrawRectangle(p, r);
            }
        }
    }
}
