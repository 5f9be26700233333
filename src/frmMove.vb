''' <summary>
''' Records moves of assets to a chosen destination site and location on a handheld device with a
''' barcode scanner. The destination and asset number come from lookup dialogs, typing or scans.
''' Lookups return their choice through the shared globals gStrSiteCode, gStrLocationCode and
''' gStrAssetNo. Scans fill the site first, then the location, and after that each scan is treated
''' as an asset and saved at once. Saving checks that all three values exist, records the move and
''' then updates the asset. The scanner is enabled on load and released on closing, and the
''' on-screen keyboard is shown only while a text field has focus.
''' </summary>
Public Class frmMove

    ''' <summary>
    ''' Created with the form, given its listener in frmMove_Load and disposed in frmMove_Closing,
    ''' so one scanner instance serves the whole life of the form.
    ''' </summary>
    Public Scanner As New datalogic.pdc.DLScanner

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' ValidateForm shows its own message when a check fails, so nothing is written and no
            ' other message is needed here.
            If ValidateForm() = True Then

                ' Both calls receive the same three values: InsertMove records the move, then
                ' MoveAsset updates the asset itself.
                clsDatabaseFunctions.InsertMove(txtAssetNo.Text, txtToSite.Text, txtToLocation.Text)
                clsDatabaseFunctions.MoveAsset(txtAssetNo.Text, txtToSite.Text, txtToLocation.Text)

                lblLastTransaction.Text = "Asset:" & txtAssetNo.Text & vbNewLine & _
                                          "Moved To Site:" & txtToSite.Text & vbNewLine & _
                                          "Location:" & txtToLocation.Text
                ' Only the asset number is cleared, so site and location stay filled and the next
                ' asset goes to the same place; the next scan therefore falls through to the asset
                ' branch of ScannerRead.
                txtAssetNo.Text = ""
                txtAssetNo.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show("Error btnSave_Click :retriving GetAssetDataSet " & ex.Message)
        End Try
    End Sub

    Private Sub btnToSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToSite.Click
        ' The global is shared with frmSite. Clearing it first means a dialog closed without a
        ' choice leaves it empty, so the text box keeps its old value.
        gStrSiteCode = ""

        Dim windowSearch As New frmSite
        windowSearch.ShowDialog()
        windowSearch.Dispose()

        If gStrSiteCode = "" Then
            Exit Sub
        Else
            txtToSite.Text = gStrSiteCode
            ' Reset so a later lookup cannot pick up this code as if it were a new choice.
            gStrSiteCode = ""
        End If

    End Sub


    Private Sub btnToLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToLocation.Click

        If txtToSite.Text = "" Then
            MessageBox.Show("Must select a Site before a Location")
        Else
            ' Hands the selected site to frmLocation through the shared global before the dialog
            ' opens.
            gStrSiteCode = txtToSite.Text
            Dim windowSearch As New frmLocation
            windowSearch.ShowDialog()
            windowSearch.Dispose()

            If gStrLocationCode = "" Then
                Exit Sub
            Else
                txtToLocation.Text = gStrLocationCode
                gStrLocationCode = ""
                gStrSiteCode = ""
            End If
        End If
    End Sub


    Private Sub btnAssetNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetNo.Click
        ' Same pattern as the site lookup, using gStrAssetNo to carry the choice back from
        ' frmAsset.
        gStrAssetNo = ""

        Dim windowSearch As New frmAsset
        windowSearch.ShowDialog()
        windowSearch.Dispose()

        If gStrAssetNo = "" Then
            Exit Sub
        Else
            txtAssetNo.Text = gStrAssetNo
            gStrAssetNo = ""
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
            Me.Close()
    End Sub

    ''' <summary>
    ''' The checks run in order: site, then location within that site, then asset. The first failure
    ''' shows one message and skips the rest; for example, a valid site with an unknown location
    ''' reports only the location. An exception also counts as invalid.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim blnvalid As Boolean = True
        Try
            'validation
            'check that the site entered actually exists
            If clsDatabaseFunctions.SiteExists(Me.txtToSite.Text) = False Then
                blnvalid = False
                MessageBox.Show("Site Does not exist.")

                'check that the location entered actually exists
                'with the chosen site from the previous check
            ElseIf clsDatabaseFunctions.LocationExists(Me.txtToSite.Text, Me.txtToLocation.Text) = False Then
                blnvalid = False
                MessageBox.Show("Location Does not exist.")
                'check that the asset entered actually exists
            ElseIf clsDatabaseFunctions.AssetExists(Me.txtAssetNo.Text) = False Then
                blnvalid = False
                MessageBox.Show("Asset Does not exist.")

            End If

        Catch ex As Exception
            blnvalid = False
            MessageBox.Show("Error ValidateForm " & ex.Message)
        End Try
        Return blnvalid

    End Function

    Private Sub frmMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        ' Tapping the form background hides the on-screen keyboard.
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub frmMove_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Releases the scanner when the form closes.
        Scanner.Dispose()
    End Sub

    Private Sub frmMove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = strProductName & " " & strVersion
        ' The scanner is enabled first, and then ScannerRead is registered to receive its events.
        Scanner.scanEnable()
        Scanner.Listeners = New datalogic.pdc.DLScannerListener(AddressOf ScannerRead)
    End Sub

    Private Sub ScannerRead(ByVal scannerEvent As datalogic.pdc.DLScannerEvent, ByVal sender As datalogic.pdc.DLScanner)
        Dim strBarcode As String = ""
        Try

            ' Only read events are handled; any other event falls through and does nothing.
            Select Case scannerEvent

                Case datalogic.pdc.DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER

                    strBarcode = sender.BarcodeDataAsText
                    'Continuous ScannerData scanning
                    If txtToSite.Text = "" Then
                        If Not clsDatabaseFunctions.SiteExists(strBarcode) Then
                            ' A rejected code leaves the field empty, so the next scan is tried as
                            ' a site again.
                            txtToSite.Text = ""
                            MessageBox.Show("Must Select a Site that exists")
                        Else
                            txtToSite.Text = strBarcode
                        End If

                    ElseIf txtToLocation.Text = "" Then
                        ' The location is checked against the site already filled in, not on its
                        ' own.
                        If Not clsDatabaseFunctions.LocationExists(txtToSite.Text, strBarcode) Then
                            MessageBox.Show("Must Select A Location that Exists at this Site")
                            txtToLocation.Text = ""

                        Else
                            txtToLocation.Text = strBarcode
                        End If

                    Else
                        txtAssetNo.Text = strBarcode
                        ' The save handler is called directly with Nothing arguments, because it
                        ' uses neither sender nor e.
                        btnSave_Click(Nothing, Nothing)
                    End If
            End Select
        Catch ex As Exception
            MsgBox("ScannerRead() : " & ex.ToString)

        End Try
    End Sub

    Private Sub txtAssetNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.GotFocus
        ' The keyboard appears while this field has focus, and the matching LostFocus handler
        ' hides it again.
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtAssetNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.LostFocus
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txtDescription_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = True
    End Sub


    Private Sub txtFromSite_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtToLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToLocation.GotFocus
        Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txtToSite_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToSite.GotFocus
        Me.InputPanel1.Enabled = True
    End Sub


    Private Sub txtDescription_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txtFromSite_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = False
    End Sub


    Private Sub txtLocation_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txtToLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToLocation.LostFocus
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txtToSite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToSite.LostFocus
        Me.InputPanel1.Enabled = False
    End Sub

    Private Sub frmMove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter saves, just as the Save button does, including validation; Escape only hides the
        ' keyboard.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            btnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.InputPanel1.Enabled = False
        End If
    End Sub
End Class
