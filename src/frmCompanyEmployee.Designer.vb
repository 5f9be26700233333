Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompanyEmployee
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnSearch = New System.Windows.Forms.Button
		Me.txtContact = New System.Windows.Forms.TextBox
		Me.dgContactCompany = New System.Windows.Forms.DataGrid
		Me.btnOK = New System.Windows.Forms.Button
		Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
		Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
		Me.ContactsID = New System.Windows.Forms.DataGridTextBoxColumn
		Me.ContactIsEmployee = New System.Windows.Forms.DataGridTextBoxColumn
		Me.ContactBarcode = New System.Windows.Forms.DataGridTextBoxColumn
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.Location = New System.Drawing.Point(165, 236)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(72, 20)
		Me.btnCancel.TabIndex = 4
		Me.btnCancel.Text = "Close"
		'
		'btnSearch
		'
		Me.btnSearch.Location = New System.Drawing.Point(165, 4)
		Me.btnSearch.Name = "btnSearch"
		Me.btnSearch.Size = New System.Drawing.Size(72, 20)
		Me.btnSearch.TabIndex = 1
		Me.btnSearch.Text = "Search"
		'
		'txtContact
		'
		Me.txtContact.Location = New System.Drawing.Point(3, 4)
		Me.txtContact.Name = "txtContact"
		Me.txtContact.Size = New System.Drawing.Size(156, 21)
		Me.txtContact.TabIndex = 0
		'
		'dgContactCompany
		'
		Me.dgContactCompany.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.dgContactCompany.Location = New System.Drawing.Point(3, 30)
		Me.dgContactCompany.Name = "dgContactCompany"
		Me.dgContactCompany.Size = New System.Drawing.Size(234, 200)
		Me.dgContactCompany.TabIndex = 2
		Me.dgContactCompany.TableStyles.Add(Me.DataGridTableStyle1)
		'
		'btnOK
		'
		Me.btnOK.Location = New System.Drawing.Point(3, 236)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(72, 20)
		Me.btnOK.TabIndex = 3
		Me.btnOK.Text = "OK"
		'
		'DataGridTableStyle1
		'
		Me.DataGridTableStyle1.GridColumnStyles.Add(Me.ContactsID)
		Me.DataGridTableStyle1.GridColumnStyles.Add(Me.ContactIsEmployee)
		Me.DataGridTableStyle1.GridColumnStyles.Add(Me.ContactBarcode)
		Me.DataGridTableStyle1.MappingName = "Table"
		'
		'ContactsID
		'
		Me.ContactsID.Format = ""
		Me.ContactsID.FormatInfo = Nothing
		Me.ContactsID.MappingName = "ContactsID"
		Me.ContactsID.Width = 0
		'
		'ContactIsEmployee
		'
		Me.ContactIsEmployee.Format = ""
		Me.ContactIsEmployee.FormatInfo = Nothing
		Me.ContactIsEmployee.MappingName = "ContactIsEmployee"
		Me.ContactIsEmployee.Width = 0
		'
		'ContactBarcode
		'
		Me.ContactBarcode.Format = ""
		Me.ContactBarcode.FormatInfo = Nothing
		Me.ContactBarcode.HeaderText = "Company Code"
		Me.ContactBarcode.MappingName = "ContactBarcode"
		'
		'frmCompanyEmployee
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoScroll = True
		Me.ClientSize = New System.Drawing.Size(240, 280)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.dgContactCompany)
		Me.Controls.Add(Me.txtContact)
		Me.Controls.Add(Me.btnSearch)
		Me.Controls.Add(Me.btnCancel)
		Me.KeyPreview = True
		Me.Name = "frmCompanyEmployee"
		Me.Text = "Company Employee"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnSearch As System.Windows.Forms.Button
	Friend WithEvents txtContact As System.Windows.Forms.TextBox
	Friend WithEvents dgContactCompany As System.Windows.Forms.DataGrid
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
	Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
	Friend WithEvents ContactsID As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents ContactIsEmployee As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents ContactBarcode As System.Windows.Forms.DataGridTextBoxColumn
#End Region
End Class
