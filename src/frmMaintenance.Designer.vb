<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintenance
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.dtpCompletedOn = New System.Windows.Forms.DateTimePicker
        Me.cbCondition = New System.Windows.Forms.ComboBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnAssetNo = New System.Windows.Forms.Button
        Me.cbCustEmp = New System.Windows.Forms.ComboBox
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.btnCheckedOutTo = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 20)
        Me.Label1.Text = "Asset No:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 20)
        Me.Label2.Text = "Description:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 22)
        Me.Label3.Text = "Completed :"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 20)
        Me.Label4.Text = "Condition:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 15)
        Me.Label5.Text = "Notes:"
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(96, 3)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(115, 21)
        Me.txtAssetNo.TabIndex = 0
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(96, 30)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(115, 21)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.TabStop = False
        '
        'dtpCompletedOn
        '
        Me.dtpCompletedOn.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpCompletedOn.Location = New System.Drawing.Point(96, 57)
        Me.dtpCompletedOn.Name = "dtpCompletedOn"
        Me.dtpCompletedOn.Size = New System.Drawing.Size(114, 22)
        Me.dtpCompletedOn.TabIndex = 3
        '
        'cbCondition
        '
        Me.cbCondition.Location = New System.Drawing.Point(96, 85)
        Me.cbCondition.Name = "cbCondition"
        Me.cbCondition.Size = New System.Drawing.Size(114, 22)
        Me.cbCondition.TabIndex = 4
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(5, 155)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(231, 67)
        Me.txtNotes.TabIndex = 8
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(164, 228)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 20)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Close"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(5, 228)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 20)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'btnAssetNo
        '
        Me.btnAssetNo.Location = New System.Drawing.Point(215, 4)
        Me.btnAssetNo.Name = "btnAssetNo"
        Me.btnAssetNo.Size = New System.Drawing.Size(21, 21)
        Me.btnAssetNo.TabIndex = 1
        Me.btnAssetNo.Text = "i"
        '
        'cbCustEmp
        '
        Me.cbCustEmp.Items.Add("Employee:")
        Me.cbCustEmp.Items.Add("Company:")
        Me.cbCustEmp.Location = New System.Drawing.Point(5, 112)
        Me.cbCustEmp.Name = "cbCustEmp"
        Me.cbCustEmp.Size = New System.Drawing.Size(85, 22)
        Me.cbCustEmp.TabIndex = 5
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(96, 113)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(115, 21)
        Me.txtContact.TabIndex = 6
        '
        'btnCheckedOutTo
        '
        Me.btnCheckedOutTo.Location = New System.Drawing.Point(215, 113)
        Me.btnCheckedOutTo.Name = "btnCheckedOutTo"
        Me.btnCheckedOutTo.Size = New System.Drawing.Size(21, 21)
        Me.btnCheckedOutTo.TabIndex = 7
        Me.btnCheckedOutTo.Text = "i"
        '
        'frmMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCheckedOutTo)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.cbCustEmp)
        Me.Controls.Add(Me.btnAssetNo)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.cbCondition)
        Me.Controls.Add(Me.dtpCompletedOn)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtAssetNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmMaintenance"
        Me.Text = "Maintenance"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents dtpCompletedOn As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbCondition As System.Windows.Forms.ComboBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnAssetNo As System.Windows.Forms.Button
    Friend WithEvents cbCustEmp As System.Windows.Forms.ComboBox
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents btnCheckedOutTo As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
End Class
