' Lets the user type or scan a location code and save it under the site held in gStrSiteCode. Load
' enables the scanner and registers ScannerRead, which puts each scanned barcode into txtLocation.
' Closing disposes the scanner. OK, or the Enter key, rejects a code already in that site, and
' otherwise runs both insert routines and clears the box for the next entry. The soft input panel
' is on only while txtLocation has focus.
Imports datalogic.pdc
Public Class frmNewLocation
    ''' <summary>
    ''' Created with the form and disposed in the Closing handler, so each form instance owns one
    ''' scanner object.
    ''' </summary>
    Public Scanner As New datalogic.pdc.DLScanner
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Duplicates are checked within the site chosen on frmSite, so gStrSiteCode must be set
        ' before this form opens. An empty box saves nothing.
        If txtLocation.Text = "" Then Exit Sub
        ' When the code already exists, the box keeps its text so the user can correct it.
        If LocationExists(gStrSiteCode, txtLocation.Text) Then
            MessageBox.Show("Location Already Exists.")
            Exit Sub
        Else
            ' InsertLocation takes the site first, while InsertNewLocation on the next line takes
            ' the location first.
            InsertLocation(gStrSiteCode, txtLocation.Text)
            InsertNewLocation(txtLocation.Text, gStrSiteCode)
            ' Clearing the box lets the next code be scanned or typed without reopening the form.
            txtLocation.Text = ""
        End If
    End Sub


    Private Sub frmNewLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmNewLocation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Scanner.Dispose()
    End Sub

    Private Sub frmNewLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProductName & " " & strVersion
        Scanner.scanEnable()
        ' From here on, scanner events arrive at ScannerRead.
        Scanner.Listeners = New DLScannerListener(AddressOf Me.ScannerRead)
    End Sub

    Private Sub ScannerRead(ByVal scannerEvent As DLScannerEvent, ByVal sender As DLScanner)
        Dim strBarcode As String = ""
        Try
            Select Case scannerEvent
                ' Only read events are handled; each read replaces the box text rather than
                ' appending to it.
                Case datalogic.pdc.DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER
                    strBarcode = sender.BarcodeDataAsText
                    txtLocation.Text = strBarcode
            End Select
        Catch ex As Exception
            ' The error is shown in a box and not rethrown out of the scanner callback.
            MsgBox("ScannerRead() : " & ex.ToString)
        End Try
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtLocation_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocation.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmNewLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter takes the same path as the OK button.
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape only hides the input panel and leaves the form open.
            InputPanel1.Enabled = False
        End If

    End Sub
End Class
