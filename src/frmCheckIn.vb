' Records asset check-ins from a form with a barcode scanner, then shows the checked-in records in
' a grid. An asset number can be typed, picked from a lookup form, or scanned. The Save button,
' the Enter key and each scanner read all call btnSave_Click. That handler runs ValidateForm
' before InsertCheckIn and then reloads the grid through PopulateDG. The scanner is enabled and
' given its listener in Load, and disposed in Closing.
Imports datalogic.pdc

Public Class frmCheckIn

    ''' <summary>
    ''' Created with the form and disposed when the form closes, so one scanner serves the whole
    ''' life of the form.
    ''' </summary>
    Public Scanner As DLScanner = New DLScanner()

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The sender and event arguments are never read, so the scanner and key handlers call this
    ''' with Nothing.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            'validate the form
            If ValidateForm() = True Then
                'Can Insert
                clsDatabaseFunctions.InsertCheckIn(txtAssetNo.Text)
                'Set checked in
                lblLastTransaction.Text = "Asset " + txtAssetNo.Text + " has been Checked In"
                'Populate last checked in in dg
                PopulateDG()
            End If

        Catch ex As Exception
            MsgBox("btnSave_Click() : " + ex.ToString)
        End Try
    End Sub

    Private Sub btnAssetNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetNo.Click
        ' The global is cleared first so a stale value is not taken for a selection. If it is
        ' still empty after the dialog closes, nothing was chosen and the text box is left
        ' unchanged.
        gStrAssetNo = ""
        Dim AssetLookUp As New frmAsset
        AssetLookUp.ShowDialog()
        AssetLookUp.Dispose()
        If Not gStrAssetNo = "" Then
            txtAssetNo.Text = gStrAssetNo
            ' Cleared after copying so a later lookup starts empty.
            gStrAssetNo = ""
        End If
    End Sub


    Private Sub frmCheckIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' Tapping the form background hides the input panel that the asset text box shows on
        ' focus.
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmCheckIn_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Scanner.Dispose()
    End Sub

    Private Sub frmCheckIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'setup scanner events
        Scanner.scanEnable()
        ' Every scanner event now goes to ScannerRead, which acts only on read events.
        Scanner.Listeners = New DLScannerListener(AddressOf ScannerRead)
        'Populate with the Checked Ins
        PopulateDG()

        Me.Text = strProductName + " " + strVersion
    End Sub


    ''' <summary>
    ''' Returns True only when the asset number is non-empty and AssetExists finds it. A message is
    ''' shown for each failure. An exception also returns False, so no insert happens.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        'validate the form to work out if we can insert / update the data
        Dim blnValok As Boolean
        blnValok = True
        Try

            If txtAssetNo.Text = "" Then
                MessageBox.Show("Must Select an Asset")
                blnValok = False
            ElseIf Not clsDatabaseFunctions.AssetExists(txtAssetNo.Text) Then
                MessageBox.Show("Must Select an Asset that exists")
                blnValok = False
            End If

        Catch ex As Exception
            blnValok = False
            MsgBox("ValidateForm : " + ex.ToString)
        End Try
        Return blnValok

    End Function

    Private Sub ScannerRead(ByVal scannerEvent As DLScannerEvent, ByVal sender As DLScanner)
        Dim strBarcode As String = ""

        Try
            ' Examine the event.
            Select Case (scannerEvent)
                ' Data is available; query the scanner object.
                Case DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER
                    ' The scanned text replaces whatever was typed and is saved at once, so each
                    ' read is a full check-in. If validation fails, the scanned value stays in the
                    ' box.
                    strBarcode = sender.BarcodeDataAsText
                    txtAssetNo.Text = strBarcode
                    Call btnSave_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception
            MsgBox("ScannerRead() : " + ex.ToString)
        End Try
    End Sub

    Private Sub PopulateDG()
        Dim ds As DataSet
        Try

            'PopulateDG with the records that have been Checked In
            ds = clsDatabaseFunctions.GetCheckedInDataSet("")
            ' Only the first table of the returned DataSet is bound to the grid.
            dgCheckedIn.DataSource = ds.Tables(0)
        Catch ex As Exception
            MsgBox("PopulateDG() : " + ex.ToString)
        Finally
            ' Runs even if the fetch throws, when ds is still Nothing, hence the check.
            If ds IsNot Nothing Then ds.Dispose()
        End Try
    End Sub

    Private Sub txtAssetNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtAssetNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtDescription_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtDescription_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtSite_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtSite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = True
    End Sub

    Private Sub frmCheckIn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter saves just as the Save button does, while Escape only hides the input panel.
        If e.KeyCode = Keys.Enter Then
            btnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            'Check to see if inputPanel is going
            InputPanel1.Enabled = False
        End If
    End Sub
End Class
