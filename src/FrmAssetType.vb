' Lets the user pick an asset type from a grid filtered by the text box, and hands the choice back
' through gStrAssetType: OK sets it from the second column of the current row, and Cancel clears
' it. PopulateDG reloads the grid on load, on search and after the new-type dialog closes, so a
' newly added type appears. The InputPanel turns on when the search box gains focus and turns off
' after a search, a form click or Escape.
Imports System.Data.SqlServerCe

Public Class frmAssetType
    Private Sub PopulateDG()
        Dim objDataSet As DataSet = Nothing
        Try
            objDataSet = clsDatabaseFunctions.GetAssetTypeDataSet(Me.txtAssetType.Text)
            ' Only the first table of the returned set is bound to the grid.
            Me.dgAssetType.DataSource = objDataSet.Tables(0)
        Catch ex As Exception
            MessageBox.Show("Error btnSearch_Click " & ex.Message)
        Finally
            If objDataSet IsNot Nothing Then
                objDataSet.Dispose()
            End If
        End Try

    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDG()
        InputPanel1.Enabled = False
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no row selected or a null second column, this returns without closing, so
        ' gStrAssetType keeps its previous value.
        If Me.dgAssetType.CurrentRowIndex = -1 OrElse IsDBNull(Me.dgAssetType.Item(Me.dgAssetType.CurrentRowIndex, 1)) Then Exit Sub
        gStrAssetType = CStr(Me.dgAssetType.Item(Me.dgAssetType.CurrentRowIndex, 1))
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        gStrAssetType = ""
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim fNewAssetType As New frmNewAssetType
        fNewAssetType.ShowDialog()
        fNewAssetType.Dispose()
        PopulateDG()
    End Sub

    Private Sub frmAssetType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmAssetType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateDG()
        InputPanel1.Enabled = False
        Me.Text = strProductName & " " & strVersion
    End Sub

    Private Sub txtAssetType_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetType.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub frmAssetType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts as OK. Passing Nothing works because btnOK_Click never reads its
            ' arguments.
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            InputPanel1.Enabled = False
        End If

    End Sub
End Class
