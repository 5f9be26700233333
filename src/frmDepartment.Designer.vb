Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDepartment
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
		Me.btnSearch = New System.Windows.Forms.Button
		Me.txtDepartment = New System.Windows.Forms.TextBox
		Me.dgDepartment = New System.Windows.Forms.DataGrid
		Me.btnClose = New System.Windows.Forms.Button
		Me.btnSave = New System.Windows.Forms.Button
		Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
		Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
		Me.ID = New System.Windows.Forms.DataGridTextBoxColumn
		Me.Code = New System.Windows.Forms.DataGridTextBoxColumn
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
		'txtDepartment
		'
		Me.txtDepartment.Location = New System.Drawing.Point(3, 3)
		Me.txtDepartment.Name = "txtDepartment"
		Me.txtDepartment.Size = New System.Drawing.Size(156, 21)
		Me.txtDepartment.TabIndex = 0
		'
		'dgDepartment
		'
		Me.dgDepartment.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.dgDepartment.Location = New System.Drawing.Point(3, 30)
		Me.dgDepartment.Name = "dgDepartment"
		Me.dgDepartment.Size = New System.Drawing.Size(234, 204)
		Me.dgDepartment.TabIndex = 4
		Me.dgDepartment.TableStyles.Add(Me.DataGridTableStyle1)
		'
		'btnClose
		'
		Me.btnClose.Location = New System.Drawing.Point(165, 240)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(72, 20)
		Me.btnClose.TabIndex = 3
		Me.btnClose.Text = "Close"
		'
		'btnSave
		'
		Me.btnSave.Location = New System.Drawing.Point(3, 240)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(72, 20)
		Me.btnSave.TabIndex = 2
		Me.btnSave.Text = "OK"
		'
		'DataGridTableStyle1
		'
		Me.DataGridTableStyle1.GridColumnStyles.Add(Me.ID)
		Me.DataGridTableStyle1.GridColumnStyles.Add(Me.Code)
		Me.DataGridTableStyle1.MappingName = "Table"
		'
		'ID
		'
		Me.ID.Format = ""
		Me.ID.FormatInfo = Nothing
		Me.ID.MappingName = "DepartmentID"
		Me.ID.Width = 0
		'
		'Code
		'
		Me.Code.Format = ""
		Me.Code.FormatInfo = Nothing
		Me.Code.HeaderText = "Department"
		Me.Code.MappingName = "DepartmentBarcode"
		Me.Code.Width = 100
		'
		'frmDepartment
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoScroll = True
		Me.ClientSize = New System.Drawing.Size(240, 280)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.dgDepartment)
		Me.Controls.Add(Me.txtDepartment)
		Me.Controls.Add(Me.btnSearch)
		Me.KeyPreview = True
		Me.Name = "frmDepartment"
		Me.Text = "Department"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents btnSearch As System.Windows.Forms.Button
	Friend WithEvents txtDepartment As System.Windows.Forms.TextBox
	Friend WithEvents dgDepartment As System.Windows.Forms.DataGrid
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
	Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
	Friend WithEvents ID As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents Code As System.Windows.Forms.DataGridTextBoxColumn
#End Region
End Class
