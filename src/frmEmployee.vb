' Lets the user pick an employee contact from a grid and passes the chosen barcode back through
' the shared gStrContactBarcode value before closing. On load the grid is filled with the full
' list. Search refills it using the typed text as a filter. OK, or Enter anywhere on the form,
' copies the third column of the selected row, and Cancel clears the value. The on-screen input
' panel is enabled only while the search box has focus.
Imports System.Data.SqlServerCe
Imports System.Math
Imports System.DBNull
Imports datalogic.pdc

Public Class frmEmployee
    Public Scanner As New datalogic.pdc.DLScanner

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.InputPanel1.Enabled = False
    End Sub


    Private Sub frmEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateDG()

        Me.Text = strProductName & " " & strVersion

    End Sub

    ''' <summary>
    ''' An empty code is the default, so load and a blank search make the same call. Any error is
    ''' shown in a message box and leaves the grid's data source unchanged.
    ''' </summary>
    Private Sub PopulateDG(Optional ByVal strEmployeeCode As String = "")
        Dim ds As DataSet = Nothing
        Try
            ds = clsDatabaseFunctions.GetEmployeeDataSet(strEmployeeCode)
            dgContactEmployee.DataSource = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show("Error PopulateDG " & ex.Message)
        Finally
            If ds IsNot Nothing Then
                ds.Dispose()
            End If
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDG(txtContact.Text)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Nothing is taken when no row is selected (index -1) or the barcode cell in column 2 is
        ' null, so the form stays open.
        If dgContactEmployee.CurrentRowIndex = -1 OrElse IsDBNull(dgContactEmployee.Item(dgContactEmployee.CurrentRowIndex, 2)) Then Exit Sub
        gStrContactBarcode = dgContactEmployee.Item(dgContactEmployee.CurrentRowIndex, 2)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        gStrContactBarcode = ""
        Me.Close()
    End Sub

    Private Sub txtContact_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContact.GotFocus
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtContact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContact.LostFocus
        Me.InputPanel1.Enabled = False
    End Sub


    Private Sub frmEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Nothing is passed for sender and args, which btnOK_Click never reads.
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.InputPanel1.Enabled = False
        End If
    End Sub
End Class
