<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainMenu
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
        Me.btnNewAsset = New System.Windows.Forms.Button()
        Me.btnEditAsset = New System.Windows.Forms.Button()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.btnCheckOut = New System.Windows.Forms.Button()
        Me.btnCheckIn = New System.Windows.Forms.Button()
        Me.btnAudit = New System.Windows.Forms.Button()
        Me.btnDispose = New System.Windows.Forms.Button()
        Me.btnMaintenance = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnNewAsset
        '
        Me.btnNewAsset.Location = New System.Drawing.Point(29, 3)
        Me.btnNewAsset.Name = "btnNewAsset"
        Me.btnNewAsset.Size = New System.Drawing.Size(190, 21)
        Me.btnNewAsset.TabIndex = 0
        Me.btnNewAsset.Text = "New Asset"
        '
        'btnEditAsset
        '
        Me.btnEditAsset.Location = New System.Drawing.Point(29, 30)
        Me.btnEditAsset.Name = "btnEditAsset"
        Me.btnEditAsset.Size = New System.Drawing.Size(190, 21)
        Me.btnEditAsset.TabIndex = 1
        Me.btnEditAsset.Text = "Edit Asset"
        '
        'btnMove
        '
        Me.btnMove.Location = New System.Drawing.Point(29, 57)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(190, 21)
        Me.btnMove.TabIndex = 2
        Me.btnMove.Text = "Move"
        '
        'btnCheckOut
        '
        Me.btnCheckOut.Location = New System.Drawing.Point(29, 84)
        Me.btnCheckOut.Name = "btnCheckOut"
        Me.btnCheckOut.Size = New System.Drawing.Size(190, 21)
        Me.btnCheckOut.TabIndex = 3
        Me.btnCheckOut.Text = "Check Out"
        '
        'btnCheckIn
        '
        Me.btnCheckIn.Location = New System.Drawing.Point(29, 111)
        Me.btnCheckIn.Name = "btnCheckIn"
        Me.btnCheckIn.Size = New System.Drawing.Size(190, 21)
        Me.btnCheckIn.TabIndex = 4
        Me.btnCheckIn.Text = "Check In"
        '
        'btnAudit
        '
        Me.btnAudit.Location = New System.Drawing.Point(29, 138)
        Me.btnAudit.Name = "btnAudit"
        Me.btnAudit.Size = New System.Drawing.Size(190, 21)
        Me.btnAudit.TabIndex = 5
        Me.btnAudit.Text = "Audit"
        '
        'btnDispose
        '
        Me.btnDispose.Location = New System.Drawing.Point(29, 165)
        Me.btnDispose.Name = "btnDispose"
        Me.btnDispose.Size = New System.Drawing.Size(190, 21)
        Me.btnDispose.TabIndex = 6
        Me.btnDispose.Text = "Dispose"
        '
        'btnMaintenance
        '
        Me.btnMaintenance.Location = New System.Drawing.Point(29, 192)
        Me.btnMaintenance.Name = "btnMaintenance"
        Me.btnMaintenance.Size = New System.Drawing.Size(190, 21)
        Me.btnMaintenance.TabIndex = 7
        Me.btnMaintenance.Text = "Maintenance"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(29, 219)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(190, 21)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "Exit"
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnMaintenance)
        Me.Controls.Add(Me.btnDispose)
        Me.Controls.Add(Me.btnAudit)
        Me.Controls.Add(Me.btnCheckIn)
        Me.Controls.Add(Me.btnCheckOut)
        Me.Controls.Add(Me.btnMove)
        Me.Controls.Add(Me.btnEditAsset)
        Me.Controls.Add(Me.btnNewAsset)
        Me.MinimizeBox = False
        Me.Name = "frmMainMenu"
        Me.Text = "Main Menu"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnNewAsset As System.Windows.Forms.Button
    Friend WithEvents btnEditAsset As System.Windows.Forms.Button
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents btnCheckOut As System.Windows.Forms.Button
    Friend WithEvents btnCheckIn As System.Windows.Forms.Button
    Friend WithEvents btnAudit As System.Windows.Forms.Button
    Friend WithEvents btnDispose As System.Windows.Forms.Button
    Friend WithEvents btnMaintenance As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
