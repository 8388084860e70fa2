<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScreenRes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScreenRes))
        Me.cboResolution = New System.Windows.Forms.ComboBox
        Me.chkShowAllRes = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnCurrentResolution = New System.Windows.Forms.Button
        Me.btnChangeRes = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboRefresh = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboBPP = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboResolution
        '
        Me.cboResolution.FormattingEnabled = True
        Me.cboResolution.Location = New System.Drawing.Point(75, 12)
        Me.cboResolution.Name = "cboResolution"
        Me.cboResolution.Size = New System.Drawing.Size(117, 21)
        Me.cboResolution.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboResolution, "Select a resolution from the dropdown list and click ChangeRes")
        '
        'chkShowAllRes
        '
        Me.chkShowAllRes.AutoSize = True
        Me.chkShowAllRes.Checked = True
        Me.chkShowAllRes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowAllRes.Location = New System.Drawing.Point(218, 14)
        Me.chkShowAllRes.Name = "chkShowAllRes"
        Me.chkShowAllRes.Size = New System.Drawing.Size(125, 17)
        Me.chkShowAllRes.TabIndex = 1
        Me.chkShowAllRes.Text = "Show All Resolutions"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Resolution:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnCurrentResolution, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnChangeRes, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnReset, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnExit, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 93)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 21
        '
        'btnCurrentResolution
        '
        Me.btnCurrentResolution.Location = New System.Drawing.Point(103, 53)
        Me.btnCurrentResolution.Name = "btnCurrentResolution"
        Me.btnCurrentResolution.Size = New System.Drawing.Size(94, 29)
        Me.btnCurrentResolution.TabIndex = 14
        Me.btnCurrentResolution.Text = "Current Res"
        Me.btnCurrentResolution.Visible = False
        '
        'btnChangeRes
        '
        Me.btnChangeRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeRes.Location = New System.Drawing.Point(3, 3)
        Me.btnChangeRes.Name = "btnChangeRes"
        Me.btnChangeRes.Size = New System.Drawing.Size(94, 29)
        Me.btnChangeRes.TabIndex = 8
        Me.btnChangeRes.Text = "Change" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(103, 3)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(94, 29)
        Me.btnReset.TabIndex = 9
        Me.btnReset.Text = "Reset"
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(3, 53)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(94, 29)
        Me.btnExit.TabIndex = 20
        Me.btnExit.Text = "Close"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(218, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(129, 136)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Refresh Rate:"
        '
        'cboRefresh
        '
        Me.cboRefresh.FormattingEnabled = True
        Me.cboRefresh.Location = New System.Drawing.Point(75, 39)
        Me.cboRefresh.Name = "cboRefresh"
        Me.cboRefresh.Size = New System.Drawing.Size(117, 21)
        Me.cboRefresh.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "BitsPerPixel:"
        '
        'cboBPP
        '
        Me.cboBPP.FormattingEnabled = True
        Me.cboBPP.Location = New System.Drawing.Point(75, 66)
        Me.cboBPP.Name = "cboBPP"
        Me.cboBPP.Size = New System.Drawing.Size(117, 21)
        Me.cboBPP.TabIndex = 26
        '
        'frmScreenRes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(362, 200)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboBPP)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboRefresh)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkShowAllRes)
        Me.Controls.Add(Me.cboResolution)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScreenRes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change screen resolution"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboResolution As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowAllRes As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCurrentResolution As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnChangeRes As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboRefresh As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboBPP As System.Windows.Forms.ComboBox
End Class
