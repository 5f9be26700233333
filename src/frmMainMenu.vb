''' <summary>
''' Main menu that opens the program's asset task forms: each button click creates and shows a new,
''' non-modal instance, so several forms can be open at once. The new and edit handlers first empty
''' the shared gStrAssetNo so those forms start with no asset number. Exit closes this menu, and
''' load sets the window title from the shared product name and version.
''' </summary>
Public Class frmMainMenu

    Private Sub btnNewAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewAsset.Click
        ' Emptied before the form is created, so the new form cannot pick up an asset number still
        ' held in the shared field.
        gStrAssetNo = ""
        Dim fNewAsset As New frmNewAsset
        fNewAsset.Show()
    End Sub

    Private Sub btnEditAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAsset.Click
        ' Same reset as for a new asset.
        gStrAssetNo = ""
        Dim fEditAsset As New frmEditAsset
        fEditAsset.Show()
    End Sub

    Private Sub btnCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckOut.Click
        ' No reset here, so this form opens with whatever value gStrAssetNo still holds.
        Dim fCheckOut As New frmCheckOut
        fCheckOut.Show()
    End Sub

    Private Sub btnCheckIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckIn.Click
        Dim fCheckIn As New frmCheckIn
        fCheckIn.Show()
    End Sub

    Private Sub btnAudit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAudit.Click
        Dim fAudit As New frmAudit
        fAudit.Show()
    End Sub

    Private Sub btnDispose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispose.Click
        Dim fDispose As New frmDispose
        fDispose.Show()
    End Sub

    Private Sub btnMaintenance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaintenance.Click
        Dim fMaintenance As New frmMaintenance
        fMaintenance.Show()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        Dim fMove As New frmMove
        fMove.Show()
    End Sub

    Private Sub frmMainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is the product name and version joined by a single space.
        Me.Text = strProductName & " " & strVersion
    End Sub

End Class
