<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMove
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtToSite = New System.Windows.Forms.TextBox
        Me.txtToLocation = New System.Windows.Forms.TextBox
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.btnToSite = New System.Windows.Forms.Button
        Me.btnToLocation = New System.Windows.Forms.Button
        Me.btnAssetNo = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.lblLastTransaction = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 21)
        Me.Label1.Text = "To Site:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 21)
        Me.Label2.Text = "To Location :"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 21)
        Me.Label3.Text = "Asset No:"
        '
        'txtToSite
        '
        Me.txtToSite.Location = New System.Drawing.Point(89, 3)
        Me.txtToSite.Name = "txtToSite"
        Me.txtToSite.Size = New System.Drawing.Size(124, 21)
        Me.txtToSite.TabIndex = 0
        '
        'txtToLocation
        '
        Me.txtToLocation.Location = New System.Drawing.Point(89, 30)
        Me.txtToLocation.Name = "txtToLocation"
        Me.txtToLocation.Size = New System.Drawing.Size(124, 21)
        Me.txtToLocation.TabIndex = 2
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(89, 57)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(124, 21)
        Me.txtAssetNo.TabIndex = 4
        '
        'btnToSite
        '
        Me.btnToSite.Location = New System.Drawing.Point(219, 3)
        Me.btnToSite.Name = "btnToSite"
        Me.btnToSite.Size = New System.Drawing.Size(21, 21)
        Me.btnToSite.TabIndex = 1
        Me.btnToSite.Text = "i"
        '
        'btnToLocation
        '
        Me.btnToLocation.Location = New System.Drawing.Point(219, 30)
        Me.btnToLocation.Name = "btnToLocation"
        Me.btnToLocation.Size = New System.Drawing.Size(21, 21)
        Me.btnToLocation.TabIndex = 3
        Me.btnToLocation.Text = "i"
        '
        'btnAssetNo
        '
        Me.btnAssetNo.Location = New System.Drawing.Point(219, 57)
        Me.btnAssetNo.Name = "btnAssetNo"
        Me.btnAssetNo.Size = New System.Drawing.Size(21, 21)
        Me.btnAssetNo.TabIndex = 5
        Me.btnAssetNo.Text = "i"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(3, 133)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 20)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(164, 133)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(76, 20)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'lblLastTransaction
        '
        Me.lblLastTransaction.Location = New System.Drawing.Point(3, 81)
        Me.lblLastTransaction.Name = "lblLastTransaction"
        Me.lblLastTransaction.Size = New System.Drawing.Size(237, 49)
        '
        'frmMove
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLastTransaction)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnAssetNo)
        Me.Controls.Add(Me.btnToLocation)
        Me.Controls.Add(Me.btnToSite)
        Me.Controls.Add(Me.txtAssetNo)
        Me.Controls.Add(Me.txtToLocation)
        Me.Controls.Add(Me.txtToSite)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "frmMove"
        Me.Text = "Move"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtToSite As System.Windows.Forms.TextBox
    Friend WithEvents txtToLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents btnToSite As System.Windows.Forms.Button
    Friend WithEvents btnToLocation As System.Windows.Forms.Button
    Friend WithEvents btnAssetNo As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents lblLastTransaction As System.Windows.Forms.Label
End Class
