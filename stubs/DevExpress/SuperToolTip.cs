// Stand-in for the DevExpress "super tip" (DevExpress.Utils): a list of title, text and separator
// items that an editor shows, one item a line, as its plain Windows Forms tool tip.
using System.Collections.Generic;
using System.Text;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public class SuperToolTip
    {
        private const int LineWidth = 60;
        private static readonly ToolTip Shown = new ToolTip();

        public SuperToolTip()
        {
            Items = new List<BaseToolTipItem>();
        }

        public List<BaseToolTipItem> Items { get; private set; }

        public override string ToString()
        {
            var text = new StringBuilder();
            foreach (BaseToolTipItem item in Items)
            {
                if (text.Length > 0) text.AppendLine();
                item.AppendTo(text);
            }
            return text.ToString();
        }

        // Shows the tip's items as the control's tool tip; Nothing removes it.
        internal static void Attach(Control control, SuperToolTip tip)
        {
            Shown.SetToolTip(control, tip == null ? null : tip.ToString());
        }

        // Breaks a long text at spaces into lines of about LineWidth characters.
        internal static void AppendWrapped(StringBuilder text, string value, string indent)
        {
            int lineStart = text.Length;
            text.Append(indent);
            foreach (string word in (value ?? "").Split(' '))
            {
                if (text.Length - lineStart > indent.Length && text.Length - lineStart + word.Length > LineWidth)
                {
                    text.AppendLine();
                    lineStart = text.Length;
                    text.Append(indent);
                }
                else if (text.Length - lineStart > indent.Length)
                {
                    text.Append(' ');
                }
                text.Append(word);
            }
        }
    }

    public abstract class BaseToolTipItem
    {
        internal abstract void AppendTo(StringBuilder text);
    }

    public class ToolTipItem : BaseToolTipItem
    {
        public string Text { get; set; }

        // Indent of the text in pixels; shown as one space for every 3 pixels.
        public int LeftIndent { get; set; }

        internal override void AppendTo(StringBuilder text)
        {
            SuperToolTip.AppendWrapped(text, Text, new string(' ', LeftIndent / 3));
        }
    }

    public class ToolTipTitleItem : ToolTipItem
    {
    }

    public class ToolTipSeparatorItem : BaseToolTipItem
    {
        internal override void AppendTo(StringBuilder text)
        {
            text.Append(new string('-', 40));
        }
    }
}
