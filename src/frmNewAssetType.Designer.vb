<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewAssetType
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtAssetType = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.cbDepreciationClass = New System.Windows.Forms.ComboBox
        Me.cbCategory = New System.Windows.Forms.ComboBox
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.txtCODuration = New System.Windows.Forms.TextBox
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 21)
        Me.Label1.Text = "Asset Type:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 21)
        Me.Label2.Text = "Description:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.Text = "Depr.Class"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 22)
        Me.Label4.Text = "Category:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 21)
        Me.Label6.Text = "Serial #:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 21)
        Me.Label7.Text = "C.O. Duration:"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(3, 139)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 20)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(153, 139)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 20)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'txtAssetType
        '
        Me.txtAssetType.Location = New System.Drawing.Point(94, 3)
        Me.txtAssetType.Name = "txtAssetType"
        Me.txtAssetType.Size = New System.Drawing.Size(131, 21)
        Me.txtAssetType.TabIndex = 0
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(94, 30)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(131, 21)
        Me.txtDescription.TabIndex = 1
        '
        'cbDepreciationClass
        '
        Me.cbDepreciationClass.Location = New System.Drawing.Point(125, 161)
        Me.cbDepreciationClass.Name = "cbDepreciationClass"
        Me.cbDepreciationClass.Size = New System.Drawing.Size(100, 22)
        Me.cbDepreciationClass.TabIndex = 17
        Me.cbDepreciationClass.Visible = False
        '
        'cbCategory
        '
        Me.cbCategory.Location = New System.Drawing.Point(94, 57)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(131, 22)
        Me.cbCategory.TabIndex = 2
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(94, 85)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(131, 21)
        Me.txtSerial.TabIndex = 3
        '
        'txtCODuration
        '
        Me.txtCODuration.Location = New System.Drawing.Point(94, 112)
        Me.txtCODuration.Name = "txtCODuration"
        Me.txtCODuration.Size = New System.Drawing.Size(131, 21)
        Me.txtCODuration.TabIndex = 4
        '
        'frmNewAssetType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtCODuration)
        Me.Controls.Add(Me.txtSerial)
        Me.Controls.Add(Me.cbCategory)
        Me.Controls.Add(Me.cbDepreciationClass)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtAssetType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "frmNewAssetType"
        Me.Text = "New Asset Type"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtAssetType As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cbDepreciationClass As System.Windows.Forms.ComboBox
    Friend WithEvents cbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents txtCODuration As System.Windows.Forms.TextBox
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
End Class
