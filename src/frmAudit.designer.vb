<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAudit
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
        Me.Label5 = New System.Windows.Forms.Label
        Me.dgAudit = New System.Windows.Forms.DataGrid
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSite = New System.Windows.Forms.Button
        Me.btnLocation = New System.Windows.Forms.Button
        Me.btnAssetNo = New System.Windows.Forms.Button
        Me.txtSite = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.btnDone = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.lblLastTransaction = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 21)
        Me.Label1.Text = "Site:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 21)
        Me.Label2.Text = "Location:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 20)
        Me.Label3.Text = "Asset No:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(231, 20)
        Me.Label5.Text = "Assets not audited at location:"
        '
        'dgAudit
        '
        Me.dgAudit.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgAudit.Location = New System.Drawing.Point(3, 130)
        Me.dgAudit.Name = "dgAudit"
        Me.dgAudit.Size = New System.Drawing.Size(234, 105)
        Me.dgAudit.TabIndex = 9
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(89, 56)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(123, 21)
        Me.txtAssetNo.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(3, 241)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 20)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(165, 241)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 20)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "Close"
        '
        'btnSite
        '
        Me.btnSite.Location = New System.Drawing.Point(218, 3)
        Me.btnSite.Name = "btnSite"
        Me.btnSite.Size = New System.Drawing.Size(21, 21)
        Me.btnSite.TabIndex = 1
        Me.btnSite.Text = "i"
        '
        'btnLocation
        '
        Me.btnLocation.Location = New System.Drawing.Point(218, 30)
        Me.btnLocation.Name = "btnLocation"
        Me.btnLocation.Size = New System.Drawing.Size(21, 21)
        Me.btnLocation.TabIndex = 3
        Me.btnLocation.Text = "i"
        '
        'btnAssetNo
        '
        Me.btnAssetNo.Location = New System.Drawing.Point(218, 57)
        Me.btnAssetNo.Name = "btnAssetNo"
        Me.btnAssetNo.Size = New System.Drawing.Size(21, 21)
        Me.btnAssetNo.TabIndex = 5
        Me.btnAssetNo.Text = "i"
        '
        'txtSite
        '
        Me.txtSite.Location = New System.Drawing.Point(89, 3)
        Me.txtSite.Name = "txtSite"
        Me.txtSite.Size = New System.Drawing.Size(123, 21)
        Me.txtSite.TabIndex = 0
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(89, 30)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(123, 21)
        Me.txtLocation.TabIndex = 2
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(87, 241)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(72, 20)
        Me.btnDone.TabIndex = 7
        Me.btnDone.Text = "Done"
        '
        'lblLastTransaction
        '
        Me.lblLastTransaction.Location = New System.Drawing.Point(6, 81)
        Me.lblLastTransaction.Name = "lblLastTransaction"
        Me.lblLastTransaction.Size = New System.Drawing.Size(231, 20)
        '
        'frmAudit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLastTransaction)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.txtSite)
        Me.Controls.Add(Me.btnAssetNo)
        Me.Controls.Add(Me.btnLocation)
        Me.Controls.Add(Me.btnSite)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtAssetNo)
        Me.Controls.Add(Me.dgAudit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "frmAudit"
        Me.Text = "Audit"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgAudit As System.Windows.Forms.DataGrid
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSite As System.Windows.Forms.Button
    Friend WithEvents btnLocation As System.Windows.Forms.Button
    Friend WithEvents btnAssetNo As System.Windows.Forms.Button
    Friend WithEvents txtSite As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents lblLastTransaction As System.Windows.Forms.Label
End Class
