''' <summary>
''' Lets the user search for sites and pick one, storing its code in the shared gStrSiteCode that
''' frmNewLocation checks and saves against. The grid fills on load with the current search text and
''' refills on Search. OK, or the Enter key, copies column 1 of the selected row, and Cancel sets
''' the code to an empty string.
''' </summary>
Public Class frmSite

    Private Sub frmSite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        InputPanel1.Enabled = False

    End Sub

    Private Sub frmSite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProductName & " " & strVersion
        PopulateDG()
    End Sub
    Private Sub PopulateDG()
        Dim ds As DataSet = Nothing
        Try
            ds = GetSiteDataSet(txtSite.Text)
            ' Only the first table is bound, and the DataSet is disposed in Finally whether or not
            ' the fetch succeeds.
            dgSite.DataSource = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show("Error btnSearch_Click " & ex.Message)
        Finally
            If ds IsNot Nothing Then ds.Dispose()
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no selected row (index -1) or a null code cell, the form stays open and
        ' gStrSiteCode keeps its old value.
        If dgSite.CurrentRowIndex = -1 OrElse IsDBNull(dgSite.Item(dgSite.CurrentRowIndex, 1)) Then Exit Sub
        ' For example, with the third row selected, CurrentRowIndex is 2 and the code comes from
        ' cell (2, 1).
        gStrSiteCode = dgSite.Item(dgSite.CurrentRowIndex, 1)
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDG()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The empty code tells later readers of gStrSiteCode that no site was chosen.
        gStrSiteCode = ""
        Me.Close()
    End Sub

    Private Sub txtSite_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSite.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtSite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSite.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmSite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter confirms the selection just as the OK button does.
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            InputPanel1.Enabled = False
        End If

    End Sub
End Class
