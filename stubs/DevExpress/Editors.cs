// Stand-in for the DevExpress editors (DevExpress.XtraEditors) on frmWizard, built on plain
// Windows Forms controls: TextEdit (a text box), CheckButton (a toggle button), LabelControl
// (a label with an optional line and height fitted to its text) and PanelControl (a panel).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles
    {
        Default,
        NoBorder,
        Simple,
        Flat,
        HotFlat,
        Style3D
    }
}

namespace DevExpress.XtraEditors
{
    public enum LabelAutoSizeMode
    {
        Default,
        None,
        Horizontal,
        Vertical
    }

    public enum LineLocation
    {
        Default,
        Left,
        Right,
        Top,
        Bottom,
        Center
    }

    public enum LabelLineOrientation
    {
        Default,
        Horizontal,
        Vertical
    }

    public class TextEdit : TextBox
    {
        private SuperToolTip superTip;

        public TextEdit()
        {
            Properties = new RepositoryItemTextEdit();
            Properties.Changed += delegate
            {
                PasswordChar = Properties.PasswordChar;
                Properties.Appearance.ApplyTo(this);
            };
        }

        public RepositoryItemTextEdit Properties { get; private set; }

        /// <summary>
        /// Reading gives back the text, so in this stub a number comes back as a string and null
        /// comes back as an empty string. DevExpress instead keeps the object that was assigned.
        /// </summary>
        public object EditValue
        {
            get { return Text; }
            set { Text = Convert.ToString(value); }
        }

        public SuperToolTip SuperTip
        {
            get { return superTip; }
            set { superTip = value; SuperToolTip.Attach(this, value); }
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Enter && Properties.ValidateOnEnterKey)
            {
                var args = new CancelEventArgs();
                OnValidating(args);
                if (!args.Cancel) OnValidated(EventArgs.Empty);
            }
        }
    }

    public class CheckButton : CheckBox
    {
        private BorderStyles buttonStyle;

        public CheckButton()
        {
            Appearance = System.Windows.Forms.Appearance.Button;
            TextAlign = ContentAlignment.MiddleCenter;
        }

        // A darker face shows the pressed (checked) state.
        protected override void OnCheckedChanged(EventArgs e)
        {
            // In this stub each change of Checked overwrites any BackColor the form has set.
            // DevExpress instead draws the pressed state through its skin and keeps back colours
            // in Appearance.
            BackColor = Checked ? SystemColors.ControlDark : SystemColors.Control;
            base.OnCheckedChanged(e);
        }

        // HotFlat, Flat and Simple give a flat button that lights up under the mouse.
        public BorderStyles ButtonStyle
        {
            get { return buttonStyle; }
            set
            {
                buttonStyle = value;
                FlatStyle = value == BorderStyles.HotFlat || value == BorderStyles.Flat || value == BorderStyles.Simple
                    ? FlatStyle.Flat : FlatStyle.Standard;
            }
        }
    }

    public class LabelControl : Label
    {
        private const int LineGap = 6;
        private SuperToolTip superTip;
        private LabelAutoSizeMode autoSizeMode;
        private BorderStyles borderStyle;
        private LineLocation lineLocation;
        private LabelLineOrientation lineOrientation;
        private bool lineVisible;

        public LabelControl()
        {
            AutoSize = true;
            Appearance = new AppearanceObject();
            Appearance.Changed += delegate { Appearance.ApplyTo(this); };
        }

        public AppearanceObject Appearance { get; private set; }

        public SuperToolTip SuperTip
        {
            get { return superTip; }
            set { superTip = value; SuperToolTip.Attach(this, value); }
        }

        // Default and Horizontal size the label to its text; Vertical keeps the width and fits
        // the height to the wrapped text; None keeps the size.
        public LabelAutoSizeMode AutoSizeMode
        {
            get { return autoSizeMode; }
            set
            {
                autoSizeMode = value;
                AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal;
                FitHeight();
            }
        }

        public new BorderStyles BorderStyle
        {
            get { return borderStyle; }
            set
            {
                borderStyle = value;
                base.BorderStyle = value == BorderStyles.Simple || value == BorderStyles.Flat || value == BorderStyles.HotFlat
                    ? System.Windows.Forms.BorderStyle.FixedSingle
                    : value == BorderStyles.Style3D ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.None;
            }
        }

        public LineLocation LineLocation
        {
            get { return lineLocation; }
            set { lineLocation = value; UpdateLine(); }
        }

        public LabelLineOrientation LineOrientation
        {
            get { return lineOrientation; }
            set { lineOrientation = value; UpdateLine(); }
        }

        public bool LineVisible
        {
            get { return lineVisible; }
            set { lineVisible = value; UpdateLine(); }
        }

        // Keeps the text clear of a line drawn on one side.
        private void UpdateLine()
        {
            bool on = lineVisible;
            Padding = new Padding(on && lineLocation == LineLocation.Left ? LineGap : 0,
                on && lineLocation == LineLocation.Top ? LineGap : 0,
                on && lineLocation == LineLocation.Right ? LineGap : 0,
                on && lineLocation == LineLocation.Bottom ? LineGap : 0);
            FitHeight();
            Invalidate();
        }

        private void FitHeight()
        {
            if (autoSizeMode != LabelAutoSizeMode.Vertical) return;
            int width = Math.Max(1, Width - Padding.Horizontal);
            Size text = TextRenderer.MeasureText(Text, Font, new Size(width, int.MaxValue), TextFormatFlags.WordBreak);
            int height = text.Height + Padding.Vertical;
            if (Height != height) Height = height;
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            FitHeight();
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            FitHeight();
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            FitHeight();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!lineVisible) return;
            bool vertical = lineOrientation == LabelLineOrientation.Vertical
                || (lineOrientation == LabelLineOrientation.Default && (lineLocation == LineLocation.Left || lineLocation == LineLocation.Right));
            int x = lineLocation == LineLocation.Left ? 1 : lineLocation == LineLocation.Right ? Width - 2 : Width / 2;
            int y = lineLocation == LineLocation.Top ? 1 : lineLocation == LineLocation.Bottom ? Height - 2 : Height / 2;
            if (vertical)
                e.Graphics.DrawLine(SystemPens.ControlDark, x, 0, x, Height);
            else
                e.Graphics.DrawLine(SystemPens.ControlDark, 0, y, Width, y);
        }
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        public PanelControl()
        {
            BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }
    }
}
