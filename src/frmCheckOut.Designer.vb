<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckOut
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.cbCustEmp = New System.Windows.Forms.ComboBox
        Me.dtpDueDate = New System.Windows.Forms.DateTimePicker
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCheckedOutTo = New System.Windows.Forms.Button
        Me.btnAssetNo = New System.Windows.Forms.Button
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.lblLastTransaction = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 20)
        Me.Label2.Text = "Asset No:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 22)
        Me.Label6.Text = "Due Date:"
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(97, 30)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(116, 21)
        Me.txtAssetNo.TabIndex = 3
        '
        'cbCustEmp
        '
        Me.cbCustEmp.Items.Add("Employee:")
        Me.cbCustEmp.Items.Add("Company:")
        Me.cbCustEmp.Location = New System.Drawing.Point(6, 4)
        Me.cbCustEmp.Name = "cbCustEmp"
        Me.cbCustEmp.Size = New System.Drawing.Size(85, 22)
        Me.cbCustEmp.TabIndex = 0
        '
        'dtpDueDate
        '
        Me.dtpDueDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDueDate.Location = New System.Drawing.Point(97, 56)
        Me.dtpDueDate.Name = "dtpDueDate"
        Me.dtpDueDate.Size = New System.Drawing.Size(116, 22)
        Me.dtpDueDate.TabIndex = 5
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(165, 137)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 20)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Close"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(6, 137)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 20)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        '
        'btnCheckedOutTo
        '
        Me.btnCheckedOutTo.Location = New System.Drawing.Point(216, 4)
        Me.btnCheckedOutTo.Name = "btnCheckedOutTo"
        Me.btnCheckedOutTo.Size = New System.Drawing.Size(21, 21)
        Me.btnCheckedOutTo.TabIndex = 2
        Me.btnCheckedOutTo.Text = "i"
        '
        'btnAssetNo
        '
        Me.btnAssetNo.Location = New System.Drawing.Point(216, 31)
        Me.btnAssetNo.Name = "btnAssetNo"
        Me.btnAssetNo.Size = New System.Drawing.Size(21, 21)
        Me.btnAssetNo.TabIndex = 4
        Me.btnAssetNo.Text = "i"
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(97, 4)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(116, 21)
        Me.txtContact.TabIndex = 1
        '
        'lblLastTransaction
        '
        Me.lblLastTransaction.Location = New System.Drawing.Point(6, 81)
        Me.lblLastTransaction.Name = "lblLastTransaction"
        Me.lblLastTransaction.Size = New System.Drawing.Size(231, 53)
        '
        'frmCheckOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLastTransaction)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.btnAssetNo)
        Me.Controls.Add(Me.btnCheckedOutTo)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dtpDueDate)
        Me.Controls.Add(Me.cbCustEmp)
        Me.Controls.Add(Me.txtAssetNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.KeyPreview = True
        Me.Name = "frmCheckOut"
        Me.Text = "Check-Out"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents cbCustEmp As System.Windows.Forms.ComboBox
    Friend WithEvents dtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCheckedOutTo As System.Windows.Forms.Button
    Friend WithEvents btnAssetNo As System.Windows.Forms.Button
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents lblLastTransaction As System.Windows.Forms.Label
End Class
