// Stand-in for TopMostMessageBox: a message box that stays above every other window, also when
// it is shown from a timer thread.
using System.Windows.Forms;

namespace TopMostMessageBox
{
    public static class TopMostMessageBox
    {
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons)
        {
            // A window owned by a topmost window is kept above all others too; the owner itself
            // is never shown.
            using (Form owner = new Form())
            {
                owner.TopMost = true;
                owner.ShowInTaskbar = false;
                return MessageBox.Show(owner, text, caption, buttons);
            }
        }
    }
}
