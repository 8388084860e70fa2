// Stand-in for the TaskBarNotifier component: a skinned pop-up window that rises at the bottom
// right of the screen, shows a title and a text, stays a while and sinks away again. Written
// from its callers in BasicMouse (frmBasicMouse*.vb).
using System;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

public class TaskBarNotifier : Form
{
    private enum State { Hidden, Appearing, Visible, Disappearing }

    private readonly Timer timer = new Timer();
    private readonly Stopwatch clock = new Stopwatch();
    private Bitmap background;
    private Bitmap closeButton;
    private Point closeLocation;
    private string title = "";
    private string text = "";
    private int showMs, stayMs, hideMs;
    private State state = State.Hidden;
    private double shownHeight;
    private double stayLeft;
    private bool overText;

    public Rectangle TitleRectangle { get; set; }
    public Rectangle TextRectangle { get; set; }
    public bool TitleClickEnabled { get; set; }
    public bool TextClickEnabled { get; set; }
    public bool CloseButtonClickEnabled { get; set; }
    public bool DrawTextFocusRect { get; set; }
    public bool KeepVisibleOnMouseOver { get; set; }
    public bool ReShowOnMouseOver { get; set; }

    public event EventHandler TitleClick;
    public event EventHandler TextClick;

    public TaskBarNotifier()
    {
        FormBorderStyle = FormBorderStyle.None;
        StartPosition = FormStartPosition.Manual;
        ShowInTaskbar = false;
        TopMost = true;
        DoubleBuffered = true;
        timer.Interval = 15;
        timer.Tick += Animate;
        // The handle binds the notifier to the creating thread; Show and Hide called on other
        // threads are passed to it.
        CreateHandle();
    }

    protected override bool ShowWithoutActivation
    {
        get { return true; }
    }

    /// <summary>The skin gives the window its size; pixels of the key colour are cut out.</summary>
    public void SetBackgroundBitmap(Image image, Color transparencyColor)
    {
        background = new Bitmap(image);
        Size = background.Size;
        GraphicsPath path = new GraphicsPath();
        for (int y = 0; y < background.Height; y++)
        {
            int x = 0;
            while (x < background.Width)
            {
                while (x < background.Width && background.GetPixel(x, y).ToArgb() == transparencyColor.ToArgb()) x++;
                int start = x;
                while (x < background.Width && background.GetPixel(x, y).ToArgb() != transparencyColor.ToArgb()) x++;
                if (x > start) path.AddRectangle(new Rectangle(start, y, x - start, 1));
            }
        }
        Region = new Region(path);
    }

    public void SetCloseBitmap(Image image, Color transparencyColor, Point position)
    {
        closeButton = new Bitmap(image);
        closeButton.MakeTransparent(transparencyColor);
        closeLocation = position;
    }

    /// <summary>Rises over timeToShow ms, stays timeToStay ms, sinks over timeToHide ms.</summary>
    public void Show(string titleText, string contentText, int timeToShow, int timeToStay, int timeToHide)
    {
        if (InvokeRequired)
        {
            BeginInvoke(new Action(() => Show(titleText, contentText, timeToShow, timeToStay, timeToHide)));
            return;
        }
        title = titleText;
        text = contentText;
        showMs = timeToShow;
        stayMs = timeToStay;
        hideMs = timeToHide;
        state = State.Appearing;
        Place();
        base.Show();
        Invalidate();
        clock.Restart();
        timer.Start();
    }

    public new void Hide()
    {
        if (InvokeRequired)
        {
            BeginInvoke(new Action(Hide));
            return;
        }
        timer.Stop();
        state = State.Hidden;
        shownHeight = 0;
        base.Hide();
    }

    private void Animate(object sender, EventArgs e)
    {
        double ms = clock.Elapsed.TotalMilliseconds;
        clock.Restart();
        bool mouseOver = Bounds.Contains(MousePosition);
        int fullHeight = background != null ? background.Height : Height;
        switch (state)
        {
            case State.Appearing:
                shownHeight += fullHeight * ms / Math.Max(1, showMs);
                if (shownHeight >= fullHeight)
                {
                    shownHeight = fullHeight;
                    state = State.Visible;
                    stayLeft = stayMs;
                }
                break;
            case State.Visible:
                stayLeft = KeepVisibleOnMouseOver && mouseOver ? stayMs : stayLeft - ms;
                if (stayLeft <= 0) state = State.Disappearing;
                break;
            case State.Disappearing:
                if (ReShowOnMouseOver && mouseOver)
                {
                    state = State.Appearing;
                    break;
                }
                shownHeight -= fullHeight * ms / Math.Max(1, hideMs);
                if (shownHeight <= 0)
                {
                    Hide();
                    return;
                }
                break;
        }
        Place();
    }

    /// <summary>Bottom right of the working area, as much of the skin's height as is shown.</summary>
    private void Place()
    {
        Rectangle area = Screen.PrimaryScreen.WorkingArea;
        int width = background != null ? background.Width : Width;
        int height = Math.Max(1, (int)shownHeight);
        Bounds = new Rectangle(area.Right - width, area.Bottom - height, width, height);
    }

    protected override void OnPaintBackground(PaintEventArgs e)
    {
        if (background == null)
            base.OnPaintBackground(e);
        else
            e.Graphics.DrawImage(background, 0, 0, background.Width, background.Height);
    }

    protected override void OnPaint(PaintEventArgs e)
    {
        if (closeButton != null)
            e.Graphics.DrawImage(closeButton, closeLocation.X, closeLocation.Y, closeButton.Width, closeButton.Height);
        using (Font titleFont = new Font(Font, FontStyle.Bold))
        using (Font textFont = new Font(Font, overText ? FontStyle.Underline : FontStyle.Regular))
        using (StringFormat centred = new StringFormat())
        {
            centred.Alignment = StringAlignment.Center;
            centred.LineAlignment = StringAlignment.Center;
            e.Graphics.DrawString(title, titleFont, SystemBrushes.ControlText, TitleRectangle);
            e.Graphics.DrawString(text, textFont, SystemBrushes.ControlText, TextRectangle, centred);
        }
        if (overText && DrawTextFocusRect)
            ControlPaint.DrawFocusRectangle(e.Graphics, TextRectangle);
    }

    private Rectangle CloseRectangle
    {
        get { return closeButton == null ? Rectangle.Empty : new Rectangle(closeLocation, closeButton.Size); }
    }

    protected override void OnMouseMove(MouseEventArgs e)
    {
        base.OnMouseMove(e);
        bool onText = TextClickEnabled && TextRectangle.Contains(e.Location);
        bool onTitle = TitleClickEnabled && TitleRectangle.Contains(e.Location);
        bool onClose = CloseButtonClickEnabled && CloseRectangle.Contains(e.Location);
        Cursor = onText || onTitle || onClose ? Cursors.Hand : Cursors.Default;
        if (onText != overText)
        {
            overText = onText;
            Invalidate();
        }
    }

    protected override void OnMouseLeave(EventArgs e)
    {
        base.OnMouseLeave(e);
        Cursor = Cursors.Default;
        if (overText)
        {
            overText = false;
            Invalidate();
        }
    }

    protected override void OnMouseUp(MouseEventArgs e)
    {
        base.OnMouseUp(e);
        if (e.Button != MouseButtons.Left) return;
        if (CloseButtonClickEnabled && CloseRectangle.Contains(e.Location))
            Hide();
        else if (TitleClickEnabled && TitleRectangle.Contains(e.Location))
            TitleClick?.Invoke(this, EventArgs.Empty);
        else if (TextClickEnabled && TextRectangle.Contains(e.Location))
            TextClick?.Invoke(this, EventArgs.Empty);
    }

    protected override void Dispose(bool disposing)
    {
        if (disposing) timer.Dispose();
        base.Dispose(disposing);
    }
}
