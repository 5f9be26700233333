' Lets the user pick a department from a grid filtered by the text box and returns its code
' through the shared gStrDepartmentCode variable. The grid is filled on load and on each search
' from the current text. Save or Enter stores column 1 of the current row and closes the form;
' Close clears the shared value and closes. The InputPanel is enabled while the text box has focus
' and is turned off when focus leaves, the form is clicked or Escape is pressed.
Imports System.Data.SqlServerCe

Public Class frmDepartment
    Inherits System.Windows.Forms.Form

    Private Sub PopulateDG()
        Dim myDataSet As DataSet = Nothing
        Try
            ' Reads the filter straight from txtDepartment, so on load it uses whatever text the
            ' box starts with.
            myDataSet = clsDatabaseFunctions.GetDepartmentDataSet(txtDepartment.Text)

            dgDepartment.DataSource = myDataSet.Tables(0)
        Catch ex As Exception
            MessageBox.Show("Error btnSearch_Click " & ex.Message)
        Finally
            If myDataSet IsNot Nothing Then myDataSet.Dispose()
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is stored and the form stays open when no row is current or column 1 holds
        ' DBNull.
        If dgDepartment.CurrentRowIndex = -1 OrElse IsDBNull(dgDepartment.Item(dgDepartment.CurrentRowIndex, 1)) Then Exit Sub
        gStrDepartmentCode = dgDepartment.Item(dgDepartment.CurrentRowIndex, 1)

        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Clearing here stops a code from an earlier selection from being returned after Close.
        gStrDepartmentCode = ""
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDG()
    End Sub

    Private Sub frmDepartment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub frmDepartment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateDG()
        Me.Text = strProductName & " " & strVersion
    End Sub

    Private Sub txtDepartment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepartment.GotFocus
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtDepartment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepartment.LostFocus
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub frmDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter behaves like Save; the handler ignores its sender and event arguments, so
            ' Nothing is enough.
            btnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.InputPanel1.Enabled = False
        End If
    End Sub
End Class
