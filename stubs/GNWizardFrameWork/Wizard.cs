// Stand-in for GNWizardFrameWork, the wizard control of frmWizard, built on plain Windows Forms
// controls: a WizardTemplate shows one WizardPage of its Pages at a time with a banner (for
// Standard pages) and Previous / Next / Finish / Cancel buttons as the page asks for them.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace GNWizardFrameWork
{
    public enum PageStyle
    {
        Standard,
        Custom
    }

    public delegate void WizardPageEventHandler(WizardPage page);

    public class WizardPage : Panel
    {
        private bool hasPreviousButton;
        private bool hasNextButton;
        private bool hasFinishButton;
        private bool hasCancelButton;
        private string headerCaption;
        private string subHeaderCaption;
        private PageStyle pageStyle;

        // Raised when a setting that the template shows for this page changes.
        internal event EventHandler Changed;

        public bool HasPreviousButton
        {
            get { return hasPreviousButton; }
            set { hasPreviousButton = value; OnChanged(); }
        }

        public bool HasNextButton
        {
            get { return hasNextButton; }
            set { hasNextButton = value; OnChanged(); }
        }

        public bool HasFinishButton
        {
            get { return hasFinishButton; }
            set { hasFinishButton = value; OnChanged(); }
        }

        public bool HasCancelButton
        {
            get { return hasCancelButton; }
            set { hasCancelButton = value; OnChanged(); }
        }

        public string HeaderCaption
        {
            get { return headerCaption; }
            set { headerCaption = value; OnChanged(); }
        }

        public string SubHeaderCaption
        {
            get { return subHeaderCaption; }
            set { subHeaderCaption = value; OnChanged(); }
        }

        // Standard pages sit under the template's banner; Custom pages fill the whole area.
        public PageStyle PageStyle
        {
            get { return pageStyle; }
            set { pageStyle = value; OnChanged(); }
        }

        private void OnChanged()
        {
            if (Changed != null) Changed(this, EventArgs.Empty);
        }
    }

    public class WizardTemplate : Panel
    {
        private const int BannerHeight = 56;
        private const int ButtonBarHeight = 40;

        private readonly Panel banner = new Panel();
        private readonly Label header = new Label();
        private readonly Label subHeader = new Label();
        private readonly PictureBox bannerPicture = new PictureBox();
        private readonly FlowLayoutPanel buttonBar = new FlowLayoutPanel();
        private readonly Button previousButton = new Button();
        private readonly Button nextButton = new Button();
        private readonly Button finishButton = new Button();
        private readonly Button cancelButton = new Button();
        private WizardPage current;
        private int currentIndex = -1;

        public WizardTemplate()
        {
            Pages = new List<WizardPage>();

            banner.Dock = DockStyle.Top;
            banner.Height = BannerHeight;
            banner.BackColor = Color.White;
            header.SetBounds(12, 8, 400, 18);
            header.Font = new Font(Font, FontStyle.Bold);
            subHeader.SetBounds(24, 28, 400, 26);
            bannerPicture.Dock = DockStyle.Right;
            bannerPicture.SizeMode = PictureBoxSizeMode.CenterImage;
            banner.Controls.Add(bannerPicture);
            banner.Controls.Add(header);
            banner.Controls.Add(subHeader);

            // Right to left, so the visible buttons line up from the right edge.
            buttonBar.Dock = DockStyle.Bottom;
            buttonBar.Height = ButtonBarHeight;
            buttonBar.FlowDirection = FlowDirection.RightToLeft;
            buttonBar.Padding = new Padding(4, 6, 4, 0);
            AddButton(cancelButton, "Cancel", delegate { if (CancelClick != null) CancelClick(this, EventArgs.Empty); });
            AddButton(finishButton, "Finish", delegate { if (FinishClick != null) FinishClick(this, EventArgs.Empty); });
            AddButton(nextButton, "Next >", delegate { MoveNext(); });
            AddButton(previousButton, "< Back", delegate { MovePrevious(); });

            Controls.Add(banner);
            Controls.Add(buttonBar);
        }

        public event WizardPageEventHandler OnMoveNext;

        public event WizardPageEventHandler OnMovePrevious;

        public event EventHandler FinishClick;

        public event EventHandler CancelClick;

        public List<WizardPage> Pages { get; private set; }

        public int StartItemIndex { get; set; }

        public Image BannerImage
        {
            get { return bannerPicture.Image; }
            set { bannerPicture.Image = value; }
        }

        // Shows the page at index without raising OnMoveNext or OnMovePrevious.
        public void GotoPage(int index)
        {
            WizardPage page = Pages[index];
            if (current != null)
            {
                current.Changed -= CurrentPageChanged;
                if (current != page) current.Visible = false;
            }
            current = page;
            currentIndex = index;
            if (page.Parent != this) Controls.Add(page);
            page.Changed += CurrentPageChanged;
            page.Visible = true;
            ShowPageSettings();
        }

        private void MoveNext()
        {
            if (currentIndex + 1 >= Pages.Count) return;
            GotoPage(currentIndex + 1);
            if (OnMoveNext != null) OnMoveNext(current);
        }

        private void MovePrevious()
        {
            if (currentIndex <= 0) return;
            GotoPage(currentIndex - 1);
            if (OnMovePrevious != null) OnMovePrevious(current);
        }

        private void AddButton(Button button, string text, EventHandler click)
        {
            button.Text = text;
            button.Size = new Size(75, 23);
            button.Click += click;
            buttonBar.Controls.Add(button);
        }

        private void CurrentPageChanged(object sender, EventArgs e)
        {
            ShowPageSettings();
        }

        private void ShowPageSettings()
        {
            previousButton.Visible = current.HasPreviousButton;
            nextButton.Visible = current.HasNextButton;
            finishButton.Visible = current.HasFinishButton;
            cancelButton.Visible = current.HasCancelButton;
            header.Text = current.HeaderCaption;
            subHeader.Text = current.SubHeaderCaption;
            banner.Visible = current.PageStyle == PageStyle.Standard;
            PerformLayout();
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is WizardPage && e.Control != current) e.Control.Visible = false;
        }

        protected override void OnCreateControl()
        {
            if (current == null && StartItemIndex < Pages.Count) GotoPage(StartItemIndex);
            base.OnCreateControl();
        }

        // Places the shown page under the banner (Standard) or at the top (Custom), above the buttons.
        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            if (current == null) return;
            int top = current.PageStyle == PageStyle.Standard ? BannerHeight : 0;
            current.SetBounds(0, top, ClientSize.Width, Math.Max(0, ClientSize.Height - ButtonBarHeight - top));
        }
    }
}
