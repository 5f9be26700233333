<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewAsset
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.General = New System.Windows.Forms.TabPage
        Me.btnDepartment = New System.Windows.Forms.Button
        Me.btnAssetType = New System.Windows.Forms.Button
        Me.btnLocation = New System.Windows.Forms.Button
        Me.btnSite = New System.Windows.Forms.Button
        Me.txtDepartment = New System.Windows.Forms.TextBox
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtAssetType = New System.Windows.Forms.TextBox
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.txtSite = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.TabControl1.SuspendLayout()
        Me.General.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.General)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 228)
        Me.TabControl1.TabIndex = 2
        '
        'General
        '
        Me.General.Controls.Add(Me.btnDepartment)
        Me.General.Controls.Add(Me.btnAssetType)
        Me.General.Controls.Add(Me.btnLocation)
        Me.General.Controls.Add(Me.btnSite)
        Me.General.Controls.Add(Me.txtDepartment)
        Me.General.Controls.Add(Me.txtSerial)
        Me.General.Controls.Add(Me.txtDescription)
        Me.General.Controls.Add(Me.txtAssetType)
        Me.General.Controls.Add(Me.txtAssetNo)
        Me.General.Controls.Add(Me.txtLocation)
        Me.General.Controls.Add(Me.txtSite)
        Me.General.Controls.Add(Me.Label7)
        Me.General.Controls.Add(Me.Label6)
        Me.General.Controls.Add(Me.Label5)
        Me.General.Controls.Add(Me.Label4)
        Me.General.Controls.Add(Me.Label3)
        Me.General.Controls.Add(Me.Label2)
        Me.General.Controls.Add(Me.Label1)
        Me.General.Location = New System.Drawing.Point(0, 0)
        Me.General.Name = "General"
        Me.General.Size = New System.Drawing.Size(240, 205)
        Me.General.Text = "General"
        '
        'btnDepartment
        '
        Me.btnDepartment.Location = New System.Drawing.Point(204, 165)
        Me.btnDepartment.Name = "btnDepartment"
        Me.btnDepartment.Size = New System.Drawing.Size(21, 21)
        Me.btnDepartment.TabIndex = 10
        Me.btnDepartment.Text = "i"
        '
        'btnAssetType
        '
        Me.btnAssetType.Location = New System.Drawing.Point(204, 84)
        Me.btnAssetType.Name = "btnAssetType"
        Me.btnAssetType.Size = New System.Drawing.Size(21, 21)
        Me.btnAssetType.TabIndex = 6
        Me.btnAssetType.Text = "i"
        '
        'btnLocation
        '
        Me.btnLocation.Location = New System.Drawing.Point(204, 30)
        Me.btnLocation.Name = "btnLocation"
        Me.btnLocation.Size = New System.Drawing.Size(21, 21)
        Me.btnLocation.TabIndex = 3
        Me.btnLocation.Text = "i"
        '
        'btnSite
        '
        Me.btnSite.Location = New System.Drawing.Point(204, 3)
        Me.btnSite.Name = "btnSite"
        Me.btnSite.Size = New System.Drawing.Size(21, 21)
        Me.btnSite.TabIndex = 1
        Me.btnSite.Text = "i"
        '
        'txtDepartment
        '
        Me.txtDepartment.Location = New System.Drawing.Point(92, 165)
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.Size = New System.Drawing.Size(106, 21)
        Me.txtDepartment.TabIndex = 9
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(92, 138)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(106, 21)
        Me.txtSerial.TabIndex = 8
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(92, 111)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(106, 21)
        Me.txtDescription.TabIndex = 7
        '
        'txtAssetType
        '
        Me.txtAssetType.Location = New System.Drawing.Point(92, 84)
        Me.txtAssetType.Name = "txtAssetType"
        Me.txtAssetType.Size = New System.Drawing.Size(106, 21)
        Me.txtAssetType.TabIndex = 5
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(92, 57)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(106, 21)
        Me.txtAssetNo.TabIndex = 4
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(92, 30)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(106, 21)
        Me.txtLocation.TabIndex = 2
        '
        'txtSite
        '
        Me.txtSite.Location = New System.Drawing.Point(92, 3)
        Me.txtSite.Name = "txtSite"
        Me.txtSite.Size = New System.Drawing.Size(106, 21)
        Me.txtSite.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(7, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 21)
        Me.Label7.Text = "Department:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(7, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 21)
        Me.Label6.Text = "Serial #:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 21)
        Me.Label5.Text = "Description:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 21)
        Me.Label4.Text = "Asset Type:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 21)
        Me.Label3.Text = "Asset No:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 21)
        Me.Label2.Text = "Location:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 21)
        Me.Label1.Text = "Site:"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(3, 234)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 20)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(153, 234)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 20)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmNewAsset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "frmNewAsset"
        Me.Text = "New Asset"
        Me.TabControl1.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtAssetType As System.Windows.Forms.TextBox
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtSite As System.Windows.Forms.TextBox
    Friend WithEvents txtDepartment As System.Windows.Forms.TextBox
    Friend WithEvents btnDepartment As System.Windows.Forms.Button
    Friend WithEvents btnAssetType As System.Windows.Forms.Button
    Friend WithEvents btnLocation As System.Windows.Forms.Button
    Friend WithEvents btnSite As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
End Class
