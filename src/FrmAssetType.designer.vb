<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetType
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
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtAssetType = New System.Windows.Forms.TextBox
        Me.dgAssetType = New System.Windows.Forms.DataGrid
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.AssetTypeID = New System.Windows.Forms.DataGridTextBoxColumn
        Me.AssetTypeBarcode = New System.Windows.Forms.DataGridTextBoxColumn
        Me.AssetTypeDescription = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DeprecationClassID = New System.Windows.Forms.DataGridTextBoxColumn
        Me.CategoryID = New System.Windows.Forms.DataGridTextBoxColumn
        Me.SerialNo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.CODuration = New System.Windows.Forms.DataGridTextBoxColumn
        Me.SuspendLayout()
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(165, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(72, 20)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "Search"
        '
        'txtAssetType
        '
        Me.txtAssetType.Location = New System.Drawing.Point(3, 3)
        Me.txtAssetType.Name = "txtAssetType"
        Me.txtAssetType.Size = New System.Drawing.Size(146, 21)
        Me.txtAssetType.TabIndex = 0
        '
        'dgAssetType
        '
        Me.dgAssetType.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgAssetType.Location = New System.Drawing.Point(3, 30)
        Me.dgAssetType.Name = "dgAssetType"
        Me.dgAssetType.Size = New System.Drawing.Size(234, 192)
        Me.dgAssetType.TabIndex = 5
        Me.dgAssetType.TableStyles.Add(Me.DataGridTableStyle1)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(165, 228)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 20)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(87, 228)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 20)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(3, 228)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(72, 20)
        Me.btnNew.TabIndex = 2
        Me.btnNew.Text = "New"
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.AssetTypeID)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.AssetTypeBarcode)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.AssetTypeDescription)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DeprecationClassID)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.CategoryID)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.SerialNo)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.CODuration)
        Me.DataGridTableStyle1.MappingName = "Table"
        '
        'AssetTypeID
        '
        Me.AssetTypeID.Format = ""
        Me.AssetTypeID.FormatInfo = Nothing
        Me.AssetTypeID.MappingName = "AssetTypeID"
        Me.AssetTypeID.Width = 0
        '
        'AssetTypeBarcode
        '
        Me.AssetTypeBarcode.Format = ""
        Me.AssetTypeBarcode.FormatInfo = Nothing
        Me.AssetTypeBarcode.HeaderText = "Barcode"
        Me.AssetTypeBarcode.MappingName = "AssetTypeBarcode"
        '
        'AssetTypeDescription
        '
        Me.AssetTypeDescription.Format = ""
        Me.AssetTypeDescription.FormatInfo = Nothing
        Me.AssetTypeDescription.HeaderText = "Description"
        Me.AssetTypeDescription.MappingName = "AssetTypeDescription"
        Me.AssetTypeDescription.Width = 100
        '
        'DeprecationClassID
        '
        Me.DeprecationClassID.Format = ""
        Me.DeprecationClassID.FormatInfo = Nothing
        Me.DeprecationClassID.MappingName = "DeprecationClassID"
        Me.DeprecationClassID.Width = 0
        '
        'CategoryID
        '
        Me.CategoryID.Format = ""
        Me.CategoryID.FormatInfo = Nothing
        Me.CategoryID.MappingName = "CategoryID"
        Me.CategoryID.Width = 0
        '
        'SerialNo
        '
        Me.SerialNo.Format = ""
        Me.SerialNo.FormatInfo = Nothing
        Me.SerialNo.MappingName = "SerialNo"
        Me.SerialNo.Width = 0
        '
        'CODuration
        '
        Me.CODuration.Format = ""
        Me.CODuration.FormatInfo = Nothing
        Me.CODuration.HeaderText = "Duration"
        Me.CODuration.MappingName = "CODuration"
        Me.CODuration.Width = 60
        '
        'frmAssetType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dgAssetType)
        Me.Controls.Add(Me.txtAssetType)
        Me.Controls.Add(Me.btnSearch)
        Me.KeyPreview = True
        Me.Name = "frmAssetType"
        Me.Text = "Asset Type"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtAssetType As System.Windows.Forms.TextBox
    Friend WithEvents dgAssetType As System.Windows.Forms.DataGrid
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents AssetTypeID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents AssetTypeBarcode As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents AssetTypeDescription As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DeprecationClassID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents CategoryID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents CODuration As System.Windows.Forms.DataGridTextBoxColumn
End Class
