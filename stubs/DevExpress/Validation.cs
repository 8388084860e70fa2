// Stand-in for the DevExpress validation (DevExpress.XtraEditors.DXErrorProvider): rules kept per
// control, checked on Validate(), with each failing rule's text shown beside its control by a
// Windows Forms ErrorProvider.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraEditors.DXErrorProvider
{
    public enum ErrorType
    {
        Default,
        Information,
        Warning,
        Critical
    }

    public enum ValidationMode
    {
        Manual,
        Auto
    }

    public enum CompareControlOperator
    {
        Equals,
        NotEquals
    }

    public class DXErrorProvider : ErrorProvider
    {
        public DXErrorProvider()
        {
        }

        public DXErrorProvider(IContainer container) : base(container)
        {
        }
    }

    public abstract class ValidationRule
    {
        public string ErrorText { get; set; }

        public ErrorType ErrorType { get; set; }

        public abstract bool Validate(Control control, object value);

        // The value that a rule checks: an editor's EditValue, else the control's text.
        internal static object ValueOf(Control control)
        {
            var edit = control as TextEdit;
            return edit != null ? edit.EditValue : control.Text;
        }
    }

    // Passes when the value meets the condition; none is set here, so it always passes.
    public class ConditionValidationRule : ValidationRule
    {
        public override bool Validate(Control control, object value)
        {
            return true;
        }
    }

    // Compares the value with the value of another control, as text.
    public class CompareAgainstControlValidationRule : ValidationRule
    {
        public Control Control { get; set; }

        public CompareControlOperator CompareControlOperator { get; set; }

        public override bool Validate(Control control, object value)
        {
            object other = Control == null ? null : ValueOf(Control);
            bool equal = string.Equals(Convert.ToString(value), Convert.ToString(other), StringComparison.Ordinal);
            return CompareControlOperator == CompareControlOperator.Equals ? equal : !equal;
        }
    }

    public class DXValidationProvider : Component, ISupportInitialize
    {
        private readonly Dictionary<Control, ValidationRule> rules = new Dictionary<Control, ValidationRule>();
        private readonly List<Control> invalidControls = new List<Control>();
        private readonly Dictionary<ErrorType, ErrorProvider> errorProviders = new Dictionary<ErrorType, ErrorProvider>();

        public DXValidationProvider()
        {
        }

        public DXValidationProvider(IContainer container) : this()
        {
            container.Add(this);
        }

        // Kept as set; controls are checked when Validate() is called.
        public ValidationMode ValidationMode { get; set; }

        public ReadOnlyCollection<Control> InvalidControls
        {
            get { return invalidControls.AsReadOnly(); }
        }

        public void SetValidationRule(Control control, ValidationRule rule)
        {
            if (rule == null)
                rules.Remove(control);
            else
                rules[control] = rule;
        }

        // Checks every control against its rule and shows or clears its error; true when all pass.
        public bool Validate()
        {
            invalidControls.Clear();
            foreach (KeyValuePair<Control, ValidationRule> pair in rules)
            {
                foreach (ErrorProvider shown in errorProviders.Values)
                    shown.SetError(pair.Key, "");
                if (!pair.Value.Validate(pair.Key, ValidationRule.ValueOf(pair.Key)))
                {
                    invalidControls.Add(pair.Key);
                    ErrorProviderFor(pair.Value.ErrorType).SetError(pair.Key, pair.Value.ErrorText);
                }
            }
            return invalidControls.Count == 0;
        }

        private ErrorProvider ErrorProviderFor(ErrorType type)
        {
            ErrorProvider provider;
            if (!errorProviders.TryGetValue(type, out provider))
            {
                provider = new ErrorProvider { BlinkStyle = ErrorBlinkStyle.NeverBlink };
                if (type == ErrorType.Warning)
                    provider.Icon = SmallIcon(SystemIcons.Warning);
                else if (type == ErrorType.Information)
                    provider.Icon = SmallIcon(SystemIcons.Information);
                errorProviders.Add(type, provider);
            }
            return provider;
        }

        // The system icons are 32 pixels; an error icon beside a text box is 16.
        private static Icon SmallIcon(Icon icon)
        {
            using (Bitmap large = icon.ToBitmap())
            using (var bitmap = new Bitmap(large, 16, 16))
                return Icon.FromHandle(bitmap.GetHicon());
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                foreach (ErrorProvider provider in errorProviders.Values)
                    provider.Dispose();
                errorProviders.Clear();
            }
            base.Dispose(disposing);
        }
    }
}
