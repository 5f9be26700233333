<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSite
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
        Me.txtSite = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.dgSite = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.SiteID = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.SiteBarcode = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel()
        Me.SuspendLayout()
        '
        'txtSite
        '
        Me.txtSite.Location = New System.Drawing.Point(3, 3)
        Me.txtSite.Name = "txtSite"
        Me.txtSite.Size = New System.Drawing.Size(156, 21)
        Me.txtSite.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(165, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(72, 20)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "Search"
        '
        'dgSite
        '
        Me.dgSite.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgSite.Location = New System.Drawing.Point(3, 30)
        Me.dgSite.Name = "dgSite"
        Me.dgSite.Size = New System.Drawing.Size(234, 194)
        Me.dgSite.TabIndex = 4
        Me.dgSite.TableStyles.Add(Me.DataGridTableStyle1)
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.SiteID)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.SiteBarcode)
        Me.DataGridTableStyle1.MappingName = "Table"
        '
        'SiteID
        '
        Me.SiteID.Format = ""
        Me.SiteID.FormatInfo = Nothing
        Me.SiteID.HeaderText = "ID"
        Me.SiteID.MappingName = "SiteID"
        Me.SiteID.Width = 0
        '
        'SiteBarcode
        '
        Me.SiteBarcode.Format = ""
        Me.SiteBarcode.FormatInfo = Nothing
        Me.SiteBarcode.HeaderText = "Site"
        Me.SiteBarcode.MappingName = "SiteBarcode"
        Me.SiteBarcode.Width = 100
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(3, 230)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 20)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(165, 230)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 20)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmSite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dgSite)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSite)
        Me.KeyPreview = True
        Me.Name = "frmSite"
        Me.Text = "Site"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtSite As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgSite As System.Windows.Forms.DataGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents SiteID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents SiteBarcode As System.Windows.Forms.DataGridTextBoxColumn
End Class
