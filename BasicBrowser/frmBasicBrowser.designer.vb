<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBasicBrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.Browser = New FlashBrowser.FlashBrowser
        Me.lstSites = New System.Windows.Forms.ListBox
        Me.pnlAddress = New System.Windows.Forms.Panel
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.btnGo = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'Browser
        '
        Me.Browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Browser.Name = "Browser"
        Me.Browser.TabIndex = 2
        '
        'lstSites
        '
        Me.lstSites.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstSites.Name = "lstSites"
        Me.lstSites.Size = New System.Drawing.Size(200, 400)
        Me.lstSites.TabIndex = 1
        '
        'pnlAddress
        '
        Me.pnlAddress.Controls.Add(Me.txtAddress)
        Me.pnlAddress.Controls.Add(Me.btnGo)
        Me.pnlAddress.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAddress.Name = "pnlAddress"
        Me.pnlAddress.Size = New System.Drawing.Size(800, 23)
        Me.pnlAddress.TabIndex = 0
        '
        'txtAddress
        '
        Me.txtAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.TabIndex = 0
        '
        'btnGo
        '
        Me.btnGo.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(60, 23)
        Me.btnGo.TabIndex = 1
        Me.btnGo.Text = "Go"
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(800, 20)
        Me.lblStatus.TabIndex = 3
        '
        'frmBasicBrowser
        '
        Me.AcceptButton = Me.btnGo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Browser)
        Me.Controls.Add(Me.lstSites)
        Me.Controls.Add(Me.pnlAddress)
        Me.Controls.Add(Me.lblStatus)
        Me.Name = "frmBasicBrowser"
        Me.Text = "BasicBrowser"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlAddress.ResumeLayout(False)
        Me.pnlAddress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Browser As FlashBrowser.FlashBrowser
    Friend WithEvents lstSites As System.Windows.Forms.ListBox
    Friend WithEvents pnlAddress As System.Windows.Forms.Panel
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label

End Class
