' Lets the user pick a company employee from a grid and returns the chosen value through the
' shared gStrContactBarcode variable. The grid is filled on load with an empty filter, and again
' on each search with the text box contents. OK or Enter stores column 2 of the current row and
' closes the form, while Cancel clears the shared value. The InputPanel is enabled only while the
' text box has focus.
Imports System.Data.SqlServerCe


Public Class frmCompanyEmployee
    Inherits System.Windows.Forms.Form

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDG(txtContact.Text)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Leaves the form open and gStrContactBarcode unchanged when no row is current or the
        ' column 2 cell is DBNull, so a null is never stored.
        If dgContactCompany.CurrentRowIndex = -1 OrElse IsDBNull(dgContactCompany.Item(dgContactCompany.CurrentRowIndex, 2)) Then Exit Sub
        gStrContactBarcode = dgContactCompany.Item(dgContactCompany.CurrentRowIndex, 2)

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the shared value stops a value left by an earlier selection from being returned
        ' after Cancel.
        gStrContactBarcode = ""
        Me.Close()
    End Sub

    Private Sub PopulateDG(ByVal strEmployeeCode As String)
        Dim myDataSet As DataSet = Nothing
        Try
            myDataSet = clsDatabaseFunctions.GetOtherCompanyEmployeeDataSet(strEmployeeCode)

            dgContactCompany.DataSource = myDataSet.Tables(0)
        Catch ex As Exception
            ' On failure the error is shown in a message box, and the grid keeps whatever it was
            ' bound to before.
            MessageBox.Show("Error PopulateDG " & ex.Message)
        Finally
            If myDataSet IsNot Nothing Then myDataSet.Dispose()
        End Try
    End Sub

    Private Sub frmCompanyEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub frmCompanyEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProductName & " " & strVersion
        PopulateDG("")
    End Sub

    Private Sub txtContact_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContact.GotFocus
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtContact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContact.LostFocus
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub frmCompanyEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Passing Nothing works because btnOK_Click never reads its arguments; Escape below
            ' only hides the input panel and does not cancel.
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.InputPanel1.Enabled = False
        End If
    End Sub
End Class
