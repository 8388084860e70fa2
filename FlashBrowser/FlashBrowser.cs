/*
 * A WebBrowser control that passes mouse-activation and mouse-button-down messages to default
 * window handling, skipping the WebBrowser's own processing of them.
 */
using System.Windows.Forms;

namespace FlashBrowser {
	public class FlashBrowser : WebBrowser {
		public FlashBrowser () { }

		protected override void WndProc (ref Message m)
		{
			switch (m.Msg) {
			case 0x0021: // WM_MOUSEACTIVATE
			case 0x0201: // WM_LBUTTONDOWN
			case 0x0204: // WM_RBUTTONDOWN
			case 0x0207: // WM_MBUTTONDOWN
				// DefWndProc sends the message to the window's default procedure and bypasses
				// base.WndProc for these four messages.
				DefWndProc (ref m);
				break;
			default:
				base.WndProc (ref m);
				break;
			}
		}
	}
}
