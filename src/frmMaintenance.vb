''' <summary>
''' Records maintenance for an asset whose number comes from a barcode scan, from typing, or from
''' the frmAsset picker. Load enables the scanner, points its listener at ScannerRead and fills the
''' condition list. After that, each scan fills the asset number and saves at once, through the same
''' btnSave_Click path that the Save button and the Enter key use. Picker dialogs hand their choice
''' back through the shared globals gStrAssetNo and gStrContactBarcode. Each global is cleared
''' before its dialog opens and again after the value is read.
''' </summary>
Public Class frmMaintenance

    ''' <summary>
    ''' Created with the form, it reports reads only after Load enables it and sets its listener,
    ''' and the Closing handler disposes it.
    ''' </summary>
    Public Scanner As New datalogic.pdc.DLScanner


#Region "Form Code"
    ''' <summary>
    ''' Shows each condition's description while keeping its ConditionPCID as the value that
    ''' btnSave_Click stores. On any error only a message is shown and the combo is not bound.
    ''' </summary>
    Private Sub PopulateConditionCombo()
        'THIS MODULE IS USED TO FILL A COMBOBOX ON A FORM
        Dim ds As DataSet
        Try
            ds = clsDatabaseFunctions.GetConditionDataSet()
            'SET THE DATASOURCE, DISPLAYMEMBER AND VALUEMEMBER
            'OF THE COMBOBOX
            cbCondition.DataSource = ds.Tables(0)
            cbCondition.DisplayMember = "ConditionDescription"
            cbCondition.ValueMember = "ConditionPCID"
        Catch ex As Exception
            MessageBox.Show("Error PopulateForm" & ex.Message)
        Finally
            If ds IsNot Nothing Then ds.Dispose()
        End Try
    End Sub
    Private Sub PopulateText(ByVal strAssetNo As String)
        Dim ds As DataSet
        ' The existence check sits outside the Try, so an exception it throws is not caught here
        ' and passes to the caller.
        If clsDatabaseFunctions.AssetExists(strAssetNo) Then
            Try
                ds = clsDatabaseFunctions.GetAssetDataSet(strAssetNo)
                ' AssetExists is checked first, so the row with this very number is expected; the
                ' lookup also returns numbers that end with it, and those are passed over.
                txtDescription.Text = ds.Tables(0).Select("AssetNo = '" & SqlText(strAssetNo) & "'")(0).Item("Description")
            Catch ex As Exception
                MessageBox.Show("Error PopulateText " & ex.Message)
            Finally
                If ds IsNot Nothing Then ds.Dispose()
            End Try
        Else
            MessageBox.Show("Asset does not exist")
        End If
    End Sub
    Private Sub btnCheckedOutTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckedOutTo.Click
        ' The choice rests on the combo's displayed text. Only the exact text "Employee:" opens
        ' the employee list, and any other text opens the company employee list.
        If cbCustEmp.Text = "Employee:" Then


            ' Clearing the global first means a value left from an earlier dialog can't be taken
            ' for a choice made in this one.
            gStrContactBarcode = ""
            Dim myForm As New frmEmployee
            myForm.ShowDialog()
            myForm.Dispose()
            ' An empty global after the dialog closes means nothing was picked, so the contact box
            ' keeps its value.
            If gStrContactBarcode = "" Then
            Else
                txtContact.Text = gStrContactBarcode
                gStrContactBarcode = ""

            End If
        Else
            gStrContactBarcode = ""
            Dim myForm As New frmCompanyEmployee
            myForm.ShowDialog()
            myForm.Dispose()
            If gStrContactBarcode = "" Then
            Else
                txtContact.Text = gStrContactBarcode
                gStrContactBarcode = ""

            End If
        End If
    End Sub
    Private Sub btnAssetNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetNo.Click
        gStrAssetNo = ""
        Dim Myform As New frmAsset
        Myform.ShowDialog()
        Myform.Dispose()
        If gStrAssetNo = "" Then
            Exit Sub
        Else
            ' The description is looked up first. If the asset is missing, PopulateText shows a
            ' message and the number is still put in the box.
            PopulateText(gStrAssetNo)
            txtAssetNo.Text = gStrAssetNo
            gStrAssetNo = ""
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If ValidateForm() Then
                ' SelectedValue holds the ConditionPCID column, which PopulateConditionCombo sets as
                ' the ValueMember.
                clsDatabaseFunctions.InsertMaintenance(txtAssetNo.Text, cbCondition.SelectedValue, txtNotes.Text, dtpCompletedOn.Value, txtContact.Text)
                ' Only the asset number is cleared after a save. Condition, notes, contact and
                ' date stay, so a run of scans records each asset with the same details.
                txtAssetNo.Text = ""
                txtAssetNo.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show("Error btnSave_Click " & ex.Message)
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub ScannerRead(ByVal scannerEvent As datalogic.pdc.DLScannerEvent, ByVal sender As datalogic.pdc.DLScanner)
        Dim Barcode As String = ""
        Try
            Select Case scannerEvent
                ' Only the read event is handled, and every other scanner event is ignored.
                Case datalogic.pdc.DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER
                    'START OF SCAN DATA
                    Barcode = sender.BarcodeDataAsText
                    ' A scan saves at once with whatever is on the form, with no confirmation. An
                    ' unknown barcode brings up both the PopulateText and the ValidateForm
                    ' messages, and nothing is inserted.
                    txtAssetNo.Text = Barcode
                    PopulateText(Barcode)
                    btnSave_Click(Nothing, Nothing)
            End Select

        Catch ex As Exception
            MsgBox("ScannerRead() : " & ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Only the asset number is checked, and the other fields go to InsertMaintenance as they
    ''' stand. A lookup that throws counts as invalid.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim blSucess As Boolean = True
        Try
            If Not clsDatabaseFunctions.AssetExists(txtAssetNo.Text) Then
                blSucess = False
                MessageBox.Show("Asset Does not exist.")
            End If
        Catch ex As Exception
            blSucess = False
            MessageBox.Show("Error ValidateForm " & ex.Message)
        End Try
        Return blSucess
    End Function
#End Region
    Private Sub clearAllValues()
        txtAssetNo.Text = ""
        txtDescription.Text = ""
        txtNotes.Text = ""
    End Sub
    ''' <summary>
    ''' Tapping the form background hides the input panel that the text boxes show when they get
    ''' focus.
    ''' </summary>
    Private Sub frmMaintenance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmMaintenance_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Scanner.Dispose()
    End Sub
    Private Sub frmMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProductName & " " & strVersion
        'ENABLE SCANNER SCANENABLE
        Scanner.scanEnable()
        'DEFINE A SCANNER LISTENER TO CHECK FOR A BARCODE SCAN
        Scanner.Listeners = AddressOf ScannerRead
        PopulateConditionCombo()
    End Sub
    ''' <summary>
    ''' Each text box shows the input panel while it has focus and hides it again when focus leaves.
    ''' </summary>
    Private Sub txtAssetNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetNo.GotFocus
        InputPanel1.Enabled = True
    End Sub
    Private Sub txtAssetNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetNo.LostFocus
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtContact_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtContact.GotFocus
        InputPanel1.Enabled = True
    End Sub
    Private Sub txtContact_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtContact.LostFocus
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtDescription_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.GotFocus
        InputPanel1.Enabled = True
    End Sub
    Private Sub txtDescription_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.LostFocus
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtNotes_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.GotFocus
        InputPanel1.Enabled = True
    End Sub
    Private Sub txtNotes_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.LostFocus
        InputPanel1.Enabled = False
    End Sub
    Private Sub frmMaintenance_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter saves just as the Save button does, and Escape only hides the input panel.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            btnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Windows.Forms.Keys.Escape Then
            InputPanel1.Enabled = False
        End If
    End Sub
End Class
