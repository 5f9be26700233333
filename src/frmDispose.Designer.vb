<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDispose
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.btnAssetNo = New System.Windows.Forms.Button
        Me.cbReason = New System.Windows.Forms.ComboBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.lblLastTransaction = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.Text = "Asset No:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(13, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 22)
        Me.Label5.Text = "Reason:"
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(90, 31)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(120, 21)
        Me.txtAssetNo.TabIndex = 0
        '
        'btnAssetNo
        '
        Me.btnAssetNo.Location = New System.Drawing.Point(216, 31)
        Me.btnAssetNo.Name = "btnAssetNo"
        Me.btnAssetNo.Size = New System.Drawing.Size(21, 21)
        Me.btnAssetNo.TabIndex = 1
        Me.btnAssetNo.Text = "i"
        '
        'cbReason
        '
        Me.cbReason.Location = New System.Drawing.Point(90, 3)
        Me.cbReason.Name = "cbReason"
        Me.cbReason.Size = New System.Drawing.Size(120, 22)
        Me.cbReason.TabIndex = 2
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(13, 95)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 20)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(165, 95)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 20)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "Close"
        '
        'lblLastTransaction
        '
        Me.lblLastTransaction.Location = New System.Drawing.Point(13, 55)
        Me.lblLastTransaction.Name = "lblLastTransaction"
        Me.lblLastTransaction.Size = New System.Drawing.Size(224, 37)
        '
        'frmDispose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLastTransaction)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cbReason)
        Me.Controls.Add(Me.btnAssetNo)
        Me.Controls.Add(Me.txtAssetNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "frmDispose"
        Me.Text = "Dispose"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents btnAssetNo As System.Windows.Forms.Button
    Friend WithEvents cbReason As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents lblLastTransaction As System.Windows.Forms.Label
End Class
