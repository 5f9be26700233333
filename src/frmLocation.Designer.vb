<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocation

	Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgLocation As System.Windows.Forms.DataGrid
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgLocation = New System.Windows.Forms.DataGrid
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.CEID = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Location = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Site = New System.Windows.Forms.DataGridTextBoxColumn
        Me.SuspendLayout()
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(3, 3)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(156, 21)
        Me.txtLocation.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(165, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(72, 20)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "Search"
        '
        'dgLocation
        '
        Me.dgLocation.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgLocation.Location = New System.Drawing.Point(3, 30)
        Me.dgLocation.Name = "dgLocation"
        Me.dgLocation.Size = New System.Drawing.Size(234, 182)
        Me.dgLocation.TabIndex = 5
        Me.dgLocation.TableStyles.Add(Me.DataGridTableStyle1)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(165, 218)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 20)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(87, 218)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 20)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(3, 218)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(72, 20)
        Me.btnNew.TabIndex = 2
        Me.btnNew.Text = "New"
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.CEID)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.Location)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.Site)
        Me.DataGridTableStyle1.MappingName = "Table"
        '
        'CEID
        '
        Me.CEID.Format = ""
        Me.CEID.FormatInfo = Nothing
        Me.CEID.MappingName = "LocationCEID"
        Me.CEID.Width = 0
        '
        'Location
        '
        Me.Location.Format = ""
        Me.Location.FormatInfo = Nothing
        Me.Location.HeaderText = "Location"
        Me.Location.MappingName = "LocationBarcode"
        Me.Location.Width = 100
        '
        'Site
        '
        Me.Site.Format = ""
        Me.Site.FormatInfo = Nothing
        Me.Site.HeaderText = "Site"
        Me.Site.MappingName = "SiteBarcode"
        Me.Site.Width = 100
        '
        'frmLocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96, 96)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dgLocation)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtLocation)
        Me.KeyPreview = True
        Me.Name = "frmLocation"
        Me.Text = "Location"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents CEID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Location As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Site As System.Windows.Forms.DataGridTextBoxColumn
End Class
