Partial Class frmScreenArea
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents picScreenArea As System.Windows.Forms.PictureBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnStore As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmScreenArea))
        Me.picScreenArea = New System.Windows.Forms.PictureBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnStore = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'picScreenArea
        '
        Me.picScreenArea.BackColor = System.Drawing.Color.Transparent
        Me.picScreenArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picScreenArea.Location = New System.Drawing.Point(0, 0)
        Me.picScreenArea.Name = "picScreenArea"
        Me.picScreenArea.Size = New System.Drawing.Size(384, 318)
        Me.picScreenArea.TabIndex = 0
        Me.picScreenArea.TabStop = False
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(8, 80)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(56, 24)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClear, "Clear the drawing board.")
        '
        'btnStore
        '
        Me.btnStore.Location = New System.Drawing.Point(8, 16)
        Me.btnStore.Name = "btnStore"
        Me.btnStore.Size = New System.Drawing.Size(56, 24)
        Me.btnStore.TabIndex = 3
        Me.btnStore.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.btnStore, "Confirm the chosen layout.")
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(8, 48)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel and go back.")
        '
        'frmScreenArea
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 318)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnStore)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.picScreenArea)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScreenArea"
        Me.Opacity = 0.9
        Me.Text = "Valrolio BasicMouse and BasicBoard Freeware Version"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
