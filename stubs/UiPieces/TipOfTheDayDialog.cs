// Stand-in for the TipOfTheDayDialog component: a modal "tip of the day" window. Its tips are
// the program's own data, one a line in Tips.txt beside the program.
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace TipOfTheDayDialog
{
    public class TipOfTheDayDialog : Form
    {
        private readonly string[] tips;
        private int current;
        private readonly Label tipLabel = new Label();
        private readonly CheckBox showCheckBox = new CheckBox();

        public TipOfTheDayDialog()
        {
            string file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tips.txt");
            tips = File.ReadAllLines(file).Where(line => line.Trim().Length > 0).ToArray();
            current = tips.Length > 0 ? new Random().Next(tips.Length) : 0;

            Text = "Tip of the Day";
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            MinimizeBox = false;
            ShowInTaskbar = false;
            ClientSize = new Size(400, 190);

            Label heading = new Label { Text = "Did you know...", Font = new Font(Font.FontFamily, 12f, FontStyle.Bold), Bounds = new Rectangle(12, 12, 376, 26) };
            tipLabel.Bounds = new Rectangle(12, 44, 376, 90);
            tipLabel.BorderStyle = BorderStyle.Fixed3D;
            tipLabel.BackColor = SystemColors.Window;
            tipLabel.Padding = new Padding(6);
            showCheckBox.Text = "Show tips on startup";
            showCheckBox.Bounds = new Rectangle(12, 150, 180, 24);
            Button nextButton = new Button { Text = "&Next Tip", Bounds = new Rectangle(226, 148, 78, 26) };
            nextButton.Click += (sender, e) => ShowTip(current + 1);
            Button closeButton = new Button { Text = "Close", Bounds = new Rectangle(310, 148, 78, 26), DialogResult = DialogResult.OK };
            Controls.AddRange(new Control[] { heading, tipLabel, showCheckBox, nextButton, closeButton });
            AcceptButton = closeButton;
            CancelButton = closeButton;
            ShowTip(current);
        }

        /// <summary>The "Show tips on startup" box.</summary>
        public bool ShowTOTD
        {
            get { return showCheckBox.Checked; }
            set { showCheckBox.Checked = value; }
        }

        private void ShowTip(int index)
        {
            if (tips.Length == 0) return;
            current = index % tips.Length;
            tipLabel.Text = tips[current];
        }
    }
}
