<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAsset
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.chkAssetNo = New System.Windows.Forms.CheckBox
        Me.chkSiteLocation = New System.Windows.Forms.CheckBox
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.txtSite = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dgAsset = New System.Windows.Forms.DataGrid
        Me.btnAssetNo = New System.Windows.Forms.Button
        Me.btnSite = New System.Windows.Forms.Button
        Me.btnLocation = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.AssetNo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridTextBoxColumn
        Me.AssetID = New System.Windows.Forms.DataGridTextBoxColumn
        Me.SuspendLayout()
        '
        'chkAssetNo
        '
        Me.chkAssetNo.Location = New System.Drawing.Point(4, 3)
        Me.chkAssetNo.Name = "chkAssetNo"
        Me.chkAssetNo.Size = New System.Drawing.Size(90, 21)
        Me.chkAssetNo.TabIndex = 0
        Me.chkAssetNo.Text = "Asset No:"
        '
        'chkSiteLocation
        '
        Me.chkSiteLocation.Location = New System.Drawing.Point(4, 30)
        Me.chkSiteLocation.Name = "chkSiteLocation"
        Me.chkSiteLocation.Size = New System.Drawing.Size(206, 20)
        Me.chkSiteLocation.TabIndex = 0
        Me.chkSiteLocation.Text = "Site and Location"
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(108, 3)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(102, 21)
        Me.txtAssetNo.TabIndex = 1
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(108, 80)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(102, 21)
        Me.txtLocation.TabIndex = 5
        '
        'txtSite
        '
        Me.txtSite.Location = New System.Drawing.Point(108, 53)
        Me.txtSite.Name = "txtSite"
        Me.txtSite.Size = New System.Drawing.Size(102, 21)
        Me.txtSite.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(37, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 20)
        Me.Label1.Text = "Site:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(36, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 20)
        Me.Label2.Text = "Location:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 20)
        Me.Label3.Text = "Asset List:"
        '
        'dgAsset
        '
        Me.dgAsset.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgAsset.Location = New System.Drawing.Point(3, 127)
        Me.dgAsset.Name = "dgAsset"
        Me.dgAsset.Size = New System.Drawing.Size(234, 109)
        Me.dgAsset.TabIndex = 0
        Me.dgAsset.TableStyles.Add(Me.DataGridTableStyle1)
        '
        'btnAssetNo
        '
        Me.btnAssetNo.Location = New System.Drawing.Point(216, 3)
        Me.btnAssetNo.Name = "btnAssetNo"
        Me.btnAssetNo.Size = New System.Drawing.Size(21, 21)
        Me.btnAssetNo.TabIndex = 2
        Me.btnAssetNo.Text = "i"
        '
        'btnSite
        '
        Me.btnSite.Location = New System.Drawing.Point(216, 53)
        Me.btnSite.Name = "btnSite"
        Me.btnSite.Size = New System.Drawing.Size(21, 21)
        Me.btnSite.TabIndex = 4
        Me.btnSite.Text = "i"
        '
        'btnLocation
        '
        Me.btnLocation.Location = New System.Drawing.Point(216, 80)
        Me.btnLocation.Name = "btnLocation"
        Me.btnLocation.Size = New System.Drawing.Size(21, 21)
        Me.btnLocation.TabIndex = 6
        Me.btnLocation.Text = "i"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(165, 242)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 20)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(4, 242)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(72, 20)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "Edit"
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.AssetID)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.AssetNo)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.Description)
        Me.DataGridTableStyle1.MappingName = "Table"
        '
        'AssetNo
        '
        Me.AssetNo.Format = ""
        Me.AssetNo.FormatInfo = Nothing
        Me.AssetNo.HeaderText = "AssetNo"
        Me.AssetNo.MappingName = "AssetNo"
        '
        'Description
        '
        Me.Description.Format = ""
        Me.Description.FormatInfo = Nothing
        Me.Description.HeaderText = "Description"
        Me.Description.MappingName = "Description"
        Me.Description.Width = 100
        '
        'AssetID
        '
        Me.AssetID.Format = ""
        Me.AssetID.FormatInfo = Nothing
        Me.AssetID.MappingName = "AssetID"
        Me.AssetID.Width = 0
        '
        'frmEditAsset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLocation)
        Me.Controls.Add(Me.btnSite)
        Me.Controls.Add(Me.btnAssetNo)
        Me.Controls.Add(Me.dgAsset)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSite)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.txtAssetNo)
        Me.Controls.Add(Me.chkSiteLocation)
        Me.Controls.Add(Me.chkAssetNo)
        Me.KeyPreview = True
        Me.Name = "frmEditAsset"
        Me.Text = "Edit Asset"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAssetNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkSiteLocation As System.Windows.Forms.CheckBox
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtSite As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgAsset As System.Windows.Forms.DataGrid
    Friend WithEvents btnAssetNo As System.Windows.Forms.Button
    Friend WithEvents btnSite As System.Windows.Forms.Button
    Friend WithEvents btnLocation As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents AssetNo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents AssetID As System.Windows.Forms.DataGridTextBoxColumn
End Class
