Imports datalogic.pdc
Imports System.ComponentModel


Public Class frmDispose
    ''' <summary>
    ''' The scanner is created with the form, enabled and given its listener on Load, and disposed
    ''' on Closing, so each barcode read reaches ScannerRead only while this form is open.
    ''' </summary>
    Public Scanner As New datalogic.pdc.DLScanner
    Private Sub btnAssetNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetNo.Click

        Dim fAsset As frmAsset

        ' gStrAssetNo is the shared value that frmAsset fills with the picked asset. Clearing it
        ' before the dialog means an empty value afterwards is read as no selection, so the asset
        ' box is left unchanged.
        gStrAssetNo = ""

        fAsset = New frmAsset

        fAsset.ShowDialog()
        fAsset.Dispose()
        If gStrAssetNo = "" Then Exit Sub
        txtAssetNo.Text = gStrAssetNo
        ' The value is cleared again after copying, so a later dialog does not see this asset.
        gStrAssetNo = ""

    End Sub

    ''' <summary>
    ''' Validates first, then looks up the reason row matching the combo text, and records the
    ''' disposal with that row's ReasonPCID.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dsReason As DataSet

        Try

            If ValidateForm() = False Then
                Exit Sub
            End If

            dsReason = clsDatabaseFunctions.GetReasonDataSet(cbReason.Text)


            ' Only the first returned row is used. If no row matches the text, Rows(0) throws
            ' before InsertDispose runs, and the Catch shows the error with nothing recorded.
            clsDatabaseFunctions.InsertDispose(txtAssetNo.Text, CInt(dsReason.Tables(0).Rows(0).Item("ReasonPCID")))


            lblLastTransaction.Text = "Asset :" & txtAssetNo.Text & " has been Disposed"
            ' Only the asset box is cleared. The chosen reason stays selected, so several assets
            ' can be disposed with the same reason in turn.
            ClearAll()

        Catch ex As Exception
            MsgBox("btnSave_Click() : " & ex.ToString)
        Finally
            If dsReason IsNot Nothing Then
                dsReason.Dispose()
            End If
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    Private Sub frmDispose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        ' Tapping the form background hides the soft keyboard.
        InputPanel1.Enabled = False

    End Sub

    Private Sub frmDispose_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Scanner.Dispose()
    End Sub

    Private Sub frmDispose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        Me.Text = strProductName & " " & strVersion

        Scanner.scanEnable()
        ' The scanner is enabled before the listener is set. From then on, each scanner event
        ' calls ScannerRead.
        Scanner.Listeners = AddressOf ScannerRead

        PopulateReasonCombo()

    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows its message and returns False. AssetExists
    ''' queries the database only when both fields are filled. Any exception also counts as invalid.
    ''' </summary>
    Private Function ValidateForm() As Boolean

        ValidateForm = True

        Try

            If txtAssetNo.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Asset Must Have an AssetNo")
            ElseIf cbReason.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Must Selectd Reasoin for Disposal")
            ElseIf clsDatabaseFunctions.AssetExists(txtAssetNo.Text) = False Then
                ValidateForm = False
                MessageBox.Show("Asset Must Exist")
            End If

        Catch ex As Exception
            ValidateForm = False
            MessageBox.Show("Error ValidateForm:" & ex.Message)
        End Try

    End Function

    Private Sub PopulateReasonCombo()
        Dim pdsChoice As DataSet

        Try

            pdsChoice = clsDatabaseFunctions.GetReasonDataSet("")

            ' The combo shows ReasonDescription and holds ReasonPCID as its value. btnSave_Click
            ' looks the reason up again by its text, not by SelectedValue.
            cbReason.DataSource = pdsChoice.Tables(0)
            cbReason.DisplayMember = "ReasonDescription"
            cbReason.ValueMember = "ReasonPCID"

        Catch ex As Exception
            MessageBox.Show("Error PopulateForm" & ex.Message)
        Finally
            If pdsChoice IsNot Nothing Then
                pdsChoice.Dispose()
            End If
        End Try


    End Sub

    Private Sub ClearAll()
        txtAssetNo.Text = ""
    End Sub

    Private Sub ScannerRead(ByVal scannerEvent As DLScannerEvent, ByVal sender As DLScanner)
        Dim strRead As String

        strRead = ""
        Try

            ' Events other than a completed read are ignored.
            Select Case scannerEvent

                Case DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER

                    strRead = sender.BarcodeDataAsText


                    txtAssetNo.Text = strRead

                    ' A scan fills the asset box and saves at once with the reason currently
                    ' selected, so no Save press is needed. A failed validation leaves the scanned
                    ' number in the box.
                    btnSave_Click(Nothing, Nothing)

            End Select

        Catch ex As Exception
            MsgBox("ScannerRead() : " & ex.ToString)
        End Try

    End Sub

    Private Sub txtAssetNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetNo.GotFocus
        ' The soft keyboard is shown only while the asset box has focus.
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtAssetNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetNo.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtDescription_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtDescription_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtSite_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtSite_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = True
    End Sub

    Private Sub frmDispose_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter saves through the same path as the Save button, and Escape only hides the
        ' keyboard.
        If e.KeyCode = Windows.Forms.Keys.Enter Then

            btnSave_Click(Nothing, Nothing)

        ElseIf e.KeyCode = Windows.Forms.Keys.Escape Then

            InputPanel1.Enabled = False

        End If

    End Sub
End Class
