<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckIn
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dgCheckedIn = New System.Windows.Forms.DataGrid
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.btnAssetNo = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.lblLastTransaction = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.Text = "Asset No:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 20)
        Me.Label5.Text = "Assets Checked In:"
        '
        'dgCheckedIn
        '
        Me.dgCheckedIn.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgCheckedIn.Location = New System.Drawing.Point(3, 78)
        Me.dgCheckedIn.Name = "dgCheckedIn"
        Me.dgCheckedIn.Size = New System.Drawing.Size(229, 165)
        Me.dgCheckedIn.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(3, 249)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 20)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(160, 249)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 20)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Close"
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(73, 3)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(132, 21)
        Me.txtAssetNo.TabIndex = 0
        '
        'btnAssetNo
        '
        Me.btnAssetNo.Location = New System.Drawing.Point(211, 3)
        Me.btnAssetNo.Name = "btnAssetNo"
        Me.btnAssetNo.Size = New System.Drawing.Size(21, 21)
        Me.btnAssetNo.TabIndex = 1
        Me.btnAssetNo.Text = "i"
        '
        'lblLastTransaction
        '
        Me.lblLastTransaction.Location = New System.Drawing.Point(3, 27)
        Me.lblLastTransaction.Name = "lblLastTransaction"
        Me.lblLastTransaction.Size = New System.Drawing.Size(229, 28)
        '
        'frmCheckIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLastTransaction)
        Me.Controls.Add(Me.btnAssetNo)
        Me.Controls.Add(Me.txtAssetNo)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.dgCheckedIn)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "frmCheckIn"
        Me.Text = "Check-In"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgCheckedIn As System.Windows.Forms.DataGrid
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents btnAssetNo As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents lblLastTransaction As System.Windows.Forms.Label
End Class
