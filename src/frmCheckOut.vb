' Records the check-out of an asset to an employee or company contact from a handheld form. The
' contact and asset number can come from picker dialogs, typed text or barcode scans. A scan fills
' the contact first, and every later scan fills the asset number and saves at once. The picker
' dialogs return their choice through the shared globals gStrAssetNo and gStrContactBarcode, which
' are cleared before and after each dialog. Saving validates the fields and warns when the due
' date is longer than the asset's usual loan.
Option Explicit On

Imports datalogic.pdc

Public Class frmCheckOut

    ''' <summary>
    ''' The form owns this scanner: Load enables it and attaches the listener, and Closing disposes
    ''' it.
    ''' </summary>
    Public Scanner As New DLScanner

#Region "Event Functions"
    Private Sub frmCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Tapping the form background hides the soft keyboard.
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub frmCheckOut_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Scanner.Dispose()
    End Sub

    Private Sub frmCheckOut_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' This is the event to watch the Trigger
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the Save handler, which ignores its sender and event arguments, so
            ' passing Nothing is harmless.
            Me.btnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Hide the InputPanel
            Me.InputPanel1.Enabled = False
        End If
    End Sub

    Private Sub frmCheckOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Scanner.scanEnable()
        Me.Text = mdlSubMain.strProductName & " " & mdlSubMain.strVersion

        ' The listener is attached after scanEnable, so ScannerRead receives every read from then
        ' on.
        Scanner.Listeners = New datalogic.pdc.DLScannerListener(AddressOf ScannerRead)
        ' The label text set here is compared in btnCheckedOutTo_Click to choose the picker, so
        ' both strings must match exactly.
        If mdlSubMain.boolEmployeeIsDefault = True Then
            Me.cbCustEmp.Text = "Employee:"
        Else
            Me.cbCustEmp.Text = "Company:"
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnAssetNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetNo.Click
        ' Clearing first means an empty value after the dialog closes shows that nothing was
        ' chosen.
        gStrAssetNo = ""

        Dim frmO As New frmAsset
        frmO.ShowDialog()
        frmO.Dispose()
        If gStrAssetNo = "" Then Exit Sub
        Me.txtAssetNo.Text = gStrAssetNo
        ' Clearing again stops a stale asset number from reaching the next dialog.
        gStrAssetNo = ""
    End Sub

    Private Sub btnCheckedOutTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckedOutTo.Click
    
        ' "Employee:" opens the employee picker; any other label text falls through to the company
        ' picker below.
        If Me.cbCustEmp.Text = "Employee:" Then
            gStrContactBarcode = ""
            Dim frmO As New frmEmployee
            frmO.ShowDialog()
            frmO.Dispose()
            If gStrContactBarcode = "" Then Exit Sub
            Me.txtContact.Text = gStrContactBarcode
            gStrContactBarcode = ""
            Exit Sub
        End If

        ' This is the same clear, show, copy and clear pattern as the employee branch.
        gStrContactBarcode = ""
        Dim frmC As New frmCompanyEmployee
        frmC.ShowDialog()
        frmC.Dispose()
        If gStrContactBarcode = "" Then Exit Sub
        Me.txtContact.Text = gStrContactBarcode
        gStrContactBarcode = ""



    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim intNumOfDaysAllowed As Integer
        Dim intNumOfDaysDue As Integer
        Dim intChoose As Integer
        Try

            ' Validation shows its own message, so failing here just returns with the fields
            ' unchanged.
            If Not ValidateForm() Then Exit Sub
            'Check that the Dates do not exceed the usual number of days kept out
            intNumOfDaysAllowed = clsDatabaseFunctions.AssetGetNumberOfDays(Me.txtAssetNo.Text)
            intNumOfDaysDue = clsDatabaseFunctions.GetNumberOfDaysBetween(Date.Now, Me.dtpDueDate.Value)
            ' The prompt appears only when the due date is longer than the usual loan. With 7 days
            ' allowed, a due date 10 days out gives 7 < 10 and prompts, while exactly 7 days saves
            ' without asking.
            If intNumOfDaysAllowed < intNumOfDaysDue Then
                intChoose = MsgBox("This exceeds the normal Checkout for this Asset. Proceed?", MsgBoxStyle.OkCancel, "Checking Out Asset")
                Select Case intChoose
                    Case MsgBoxResult.Ok
                        'Ok, Checking out
                        clsDatabaseFunctions.InsertCheckOut(Me.txtAssetNo.Text, Me.txtContact.Text, Me.dtpDueDate.Value)
                        Me.lblLastTransaction.Text = "Asset " & Me.txtAssetNo.Text & " has been Checked Out"
                        ClearValues()
                    Case MsgBoxResult.Cancel
                        ' Cancel keeps both fields, so the user can change the due date and save
                        ' again.
                        Exit Sub
                End Select
            Else
                ' Checkingout
                clsDatabaseFunctions.InsertCheckOut(Me.txtAssetNo.Text, Me.txtContact.Text, Me.dtpDueDate.Value)
                Me.lblLastTransaction.Text = "Asset " & Me.txtAssetNo.Text & " has been Checked Out"
                ClearValues()
            End If

        Catch ex As Exception
            MsgBox("btnSave_Click() : " & ex.ToString)
        End Try
    End Sub

    Private Sub ScannerRead(ByVal scannerEvent As datalogic.pdc.DLScannerEvent, ByVal sender As datalogic.pdc.DLScanner)
        Dim strTemp As String = ""
        Try
            ' Form the string.
            Select Case scannerEvent
                ' Only read events are handled; any other scanner event falls through and does
                ' nothing.
                Case DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER
                    strTemp = sender.BarcodeDataAsText

                    ' The first scan always fills an empty contact field, so the first barcode
                    ' scanned after the contact is cleared must be the person.
                    If Me.txtContact.Text = "" Then
                        Me.txtContact.Text = strTemp
                        ' Exit Select skips the save, so the contact scan alone records nothing.
                        Exit Select
                    End If
                    Me.txtAssetNo.Text = strTemp
                    ' If validation fails, the scanned asset number stays in the field for
                    ' correction.
                    btnSave_Click(Nothing, Nothing)

            End Select
        Catch ex As Exception
            MsgBox("ScannerRead() : " & ex.ToString)
        End Try
    End Sub

    Private Sub ClearValues()

        Try
            ' Only the asset number is cleared and the contact stays, so a series of scans checks
            ' out several assets to the same person.
            Me.txtAssetNo.Text = ""
        Catch ex As Exception
            MsgBox("ClearValues() : " & ex.ToString)
        End Try

    End Sub

    Private Function ValidateForm() As Boolean
        ' The result starts as True. Each check sets it to False and exits at the first failure,
        ' so only one message ever shows.
        ValidateForm = True

        Try

            If Me.txtContact.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Must Select a Person to check out to")
                Exit Function
            End If
            If Me.txtAssetNo.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Must Select an Asset")
                Exit Function
            End If
            ' The database is queried only once both fields are non-empty; any exception there
            ' also returns False.
            If clsDatabaseFunctions.AssetExists(Me.txtAssetNo.Text) = False Then
                MessageBox.Show("Must Select an Asset that exists")
                ValidateForm = False
                Exit Function
            End If

        Catch ex As Exception
            ValidateForm = False
            MsgBox("ScannerRead() : " & ex.ToString)
        End Try
    End Function

#End Region

#Region "Lost and Got Focus"
    Private Sub txtAssetNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.GotFocus
        ' Each text box shows the soft keyboard while it has focus and hides it when focus leaves.
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtAssetNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.LostFocus
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txtDescription_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtDescription_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txtSite_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtSite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtContact_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContact.GotFocus
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtContact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContact.LostFocus
        Me.InputPanel1.Enabled = False
    End Sub

#End Region

End Class
