' Builds the main settings window, a partial form whose fields hold runtime state and whose
' designer-declared controls are created by InitializeComponent. The constructor first lets
' InitializeComponent build the controls, then creates a TaskBarNotifier and styles it from two
' bitmaps embedded in the assembly, placing its title, text and close button. Dispose releases the
' designer's component container and then hands off to the base form. The counter and flag fields
' start at their defaults, 0 and False, and are not changed during construction.
Imports BelraLio
Imports System.Windows.Forms
Imports System.Threading


Partial Public Class frmBasicMouse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as Nothing and is not assigned during construction, so any reader must check it or
    ''' set it first.
    ''' </summary>
    Dim MyTmpBM As System.Drawing.Bitmap
    Dim CurCounter As Integer
    ''' <summary>
    ''' Field initializers run right after MyBase.New and before InitializeComponent, so assem,
    ''' MyHashTable and MyRt already exist when the designer code runs. Because assem is typed
    ''' Object, any member reached through it is late-bound.
    ''' </summary>
    Dim assem As Object = Me.GetType.Assembly
    Dim MyHashTable As New Hashtable
    ''' <summary>
    ''' An IDictionaryEnumerator taken from a Hashtable becomes invalid once the table is changed,
    ''' so it has to be fetched again after any add or remove on MyHashTable.
    ''' </summary>
    Dim myEnumerator As IDictionaryEnumerator
    Dim TestStarted As Boolean
    ''' <summary>
    ''' Declared WithEvents so its events can be handled with Handles clauses. It stays Nothing
    ''' until the constructor assigns it after InitializeComponent, so designer code cannot rely on
    ''' it.
    ''' </summary>
    Private WithEvents taskbarNotifier1 As TaskBarNotifier
    Dim NotifierThread As Thread
    Dim FullyLoaded As Boolean
    Dim MyRt As New RegistryTool

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' InitializeComponent has to run before anything touches the controls, and the notifier is
    ''' built only after it.
    ''' </summary>
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        taskbarNotifier1 = New TaskBarNotifier
        ' Manifest resource names are the project's default namespace plus the file name. If a
        ' bitmap is renamed or the name differs, GetManifestResourceStream returns Nothing and the
        ' Bitmap constructor throws, so the form cannot be created. The same color, 255,0,255, is
        ' passed with both bitmaps.
        taskbarNotifier1.SetBackgroundBitmap(New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("BasicMouse.Myskin.bmp")), Color.FromArgb(255, 0, 255))
        taskbarNotifier1.SetCloseBitmap(New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("BasicMouse.close.bmp")), Color.FromArgb(255, 0, 255), New Point(127, 8))
        ' By these numbers the title area spans x 40 to 110 and y 9 to 34, and the text area spans
        ' x 8 to 141 and y 41 to 109. The two areas do not overlap, and the close bitmap at 127,8
        ' sits above the text area.
        taskbarNotifier1.TitleRectangle = New Rectangle(40, 9, 70, 25)
        taskbarNotifier1.TextRectangle = New Rectangle(8, 41, 133, 68)
        taskbarNotifier1.TextClickEnabled = True

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. On the finalizer path,
        ' where it is False, only the base class runs its cleanup.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The controls are Friend WithEvents so handlers in this form can bind with Handles. Assigning
    ''' a new instance to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents btnBlockAll As System.Windows.Forms.Button
    Friend WithEvents btnUnblockAll As System.Windows.Forms.Button
    Friend WithEvents tabKB2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Seventeen specialpicbox fields follow, one for each name in the spbNum series.
    ''' </summary>
    Friend WithEvents spbNumLock As BelraLio.specialpicbox
    Friend WithEvents spbNumDivide As BelraLio.specialpicbox
    Friend WithEvents spbNumMultiply As BelraLio.specialpicbox
    Friend WithEvents spbNumMinus As BelraLio.specialpicbox
    Friend WithEvents spbNumEnter As BelraLio.specialpicbox
    Friend WithEvents spbNumPlus As BelraLio.specialpicbox
    Friend WithEvents spbNum7 As BelraLio.specialpicbox
    Friend WithEvents spbNum8 As BelraLio.specialpicbox
    Friend WithEvents spbNum9 As BelraLio.specialpicbox
    Friend WithEvents spbNum1 As BelraLio.specialpicbox
    Friend WithEvents spbNum2 As BelraLio.specialpicbox
    Friend WithEvents spbNum3 As BelraLio.specialpicbox
    Friend WithEvents spbNum0 As BelraLio.specialpicbox
    Friend WithEvents spbNumPeriod As BelraLio.specialpicbox
    Friend WithEvents spbNum6 As BelraLio.specialpicbox
    Friend WithEvents spbNum5 As BelraLio.specialpicbox
    Friend WithEvents spbNum4 As BelraLio.specialpicbox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRestoreDefCursor As System.Windows.Forms.Button
    Friend WithEvents btnChangeCursor As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents GrpLicInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkBackground As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoSave As System.Windows.Forms.CheckBox
    Friend WithEvents grpSpecial As System.Windows.Forms.GroupBox
    Friend WithEvents spbEmail As BelraLio.specialpicbox
    Friend WithEvents spbInternet As BelraLio.specialpicbox
    Friend WithEvents spbVolUp As BelraLio.specialpicbox
    Friend WithEvents spbVolDown As BelraLio.specialpicbox
    Friend WithEvents spbVolMute As BelraLio.specialpicbox
    Friend WithEvents spbBrowSearch As BelraLio.specialpicbox
    Friend WithEvents btnSetCA As System.Windows.Forms.Button
    Friend WithEvents btnResetCA As System.Windows.Forms.Button
    Friend WithEvents grpMouseArea As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' picMouseArea uses a picture box type nested inside this form rather than the stock
    ''' PictureBox.
    ''' </summary>
    Friend WithEvents picMouseArea As BasicMouse.frmBasicMouse.MyPictureBox
    Friend WithEvents picAfbProg As System.Windows.Forms.PictureBox
    Friend WithEvents lblBasicMode As System.Windows.Forms.Label
    Friend WithEvents chkMergeButtons As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkPasswordEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkRunAtStartup As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBPro As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBLogo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsBuyShareIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsMailBug As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkWebSites As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnAddWebSite As System.Windows.Forms.Button
    Friend WithEvents txtWebSite As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRemoveWebSite As System.Windows.Forms.Button
    Friend WithEvents chkRunBrowser As System.Windows.Forms.CheckBox
    Friend WithEvents tsChangeRes As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtProxy As System.Windows.Forms.TextBox
    Friend WithEvents chkProxy As System.Windows.Forms.CheckBox
    Friend WithEvents txtRunProg As System.Windows.Forms.TextBox
    Friend WithEvents chkRunProg As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkBrowserPassword As System.Windows.Forms.CheckBox
    Friend WithEvents ShowWizardOnStartupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkSCKActive As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkStartMenu As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTaskMan As System.Windows.Forms.CheckBox
    Friend WithEvents ShowTipOnStartupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
