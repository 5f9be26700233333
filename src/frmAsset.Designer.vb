<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAsset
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtAssetNo = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgAsset = New System.Windows.Forms.DataGrid
        Me.btnOK = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(165, 247)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 20)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'txtAssetNo
        '
        Me.txtAssetNo.Location = New System.Drawing.Point(3, 3)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.Size = New System.Drawing.Size(156, 21)
        Me.txtAssetNo.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(165, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(72, 20)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "Search"
        '
        'dgAsset
        '
        Me.dgAsset.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgAsset.Location = New System.Drawing.Point(3, 30)
        Me.dgAsset.Name = "dgAsset"
        Me.dgAsset.Size = New System.Drawing.Size(234, 211)
        Me.dgAsset.TabIndex = 25
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(3, 247)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 20)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'frmAsset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dgAsset)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtAssetNo)
        Me.Controls.Add(Me.btnClose)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmAsset"
        Me.Text = "Asset"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgAsset As System.Windows.Forms.DataGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
End Class
