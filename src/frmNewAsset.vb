''' <summary>
''' Lets the user enter a new asset or edit an existing one, and the mode depends on whether the
''' global gStrAssetNo is empty. The lookup buttons open modal picker forms, then copy the global
''' code each picker leaves into the matching text box. A Datalogic scanner fills the first empty
''' field among site, location, asset number, type and department. Save checks the fields against
''' the database through clsDatabaseFunctions. It then either inserts the asset and clears the form
''' for the next entry, or updates the asset and closes. The scanner is enabled on load and disposed
''' when the form closes, and focus changes, form clicks and Escape switch the on-screen input
''' panel.
''' </summary>
Public Class frmNewAsset
    ''' <summary>
    ''' Created with the form, given its listener in Load and disposed in Closing, so it lives as
    ''' long as the form.
    ''' </summary>
    Public Scanner As New datalogic.pdc.DLScanner()

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDepartment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepartment.Click
        Dim d As New frmDepartment()
        d.ShowDialog()
        d.Dispose()

        ' If gStrDepartmentCode is empty after the dialog, the text box keeps its current value.
        If gStrDepartmentCode = "" Then
            Return
        End If

        Me.txtDepartment.Text = gStrDepartmentCode

    End Sub

    Private Sub btnAssetType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetType.Click

        Dim d As New frmAssetType()
        d.ShowDialog()
        d.Dispose()

        If gStrAssetType = "" Then
            Return
        End If

        Me.txtAssetType.Text = gStrAssetType
    End Sub

    Private Sub btnLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocation.Click
        ' The site is checked before the dialog opens, so gStrSiteCode is only set to a site that
        ' SiteExists accepted.
        If txtSite.Text = "" Then
            MessageBox.Show("Must select a Site")
            Exit Sub
        End If

        If Not clsDatabaseFunctions.SiteExists(Me.txtSite.Text) Then
            MessageBox.Show("Must select a Site that exists")
            Exit Sub
        End If

        gStrSiteCode = Me.txtSite.Text

        Dim d As New frmLocation()
        d.ShowDialog()
        d.Dispose()

        If gStrLocationCode = "" Then
            Return
        End If

        Me.txtLocation.Text = gStrLocationCode

    End Sub

    Private Sub btnSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSite.Click
        ' Cleared first so that a dialog closed without a choice leaves it empty and the text box
        ' unchanged.
        gStrSiteCode = ""
        Dim d As New frmSite()
        d.ShowDialog()
        d.Dispose()

        If gStrSiteCode = "" Then
            Return
        End If

        Me.txtSite.Text = gStrSiteCode
        ' A new site drops the old location, because ValidateForm checks the location against its
        ' site.
        Me.txtLocation.Text = ""
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' If gStrAssetNo is empty, the asset is inserted and the fields are cleared for
            ' another entry. Otherwise the edited asset is updated and the form closes. Any
            ' exception from the database calls is shown, and the form keeps its values.
            If ValidateForm() Then
                If gStrAssetNo = "" Then
                    clsDatabaseFunctions.InsertAssets(Me.txtAssetNo.Text, Me.txtAssetType.Text, Me.txtSite.Text, Me.txtLocation.Text, Me.txtDescription.Text, Me.txtSerial.Text, Me.txtDepartment.Text)
                    clearAllValues()
                Else
                    clsDatabaseFunctions.UpdateAsset(Me.txtAssetNo.Text, Me.txtAssetType.Text, Me.txtSite.Text, Me.txtLocation.Text, Me.txtDescription.Text, Me.txtDepartment.Text, Me.txtSerial.Text)
                    Me.Close()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show("Error btnSave_Click:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns True only when the asset number passes the duplicate rule and site, location and
    ''' asset type are filled and exist. If any lookup throws, the error is shown and the result
    ''' is False.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ' The result starts True and each failed rule only sets it False, so one failure is final.
        ' One call can show several messages; for example, a duplicate number and an empty site
        ' give two boxes.
        ValidateForm = True
        Dim ds As DataSet = Nothing
        Try
            ds = clsDatabaseFunctions.GetAssetDataSet(Me.txtAssetNo.Text)
            ' The duplicate rule applies only to new assets. For example, a new asset A1 when the
            ' dataset holds a row with AssetNo A1 makes Select return one row, so the result is
            ' False.
            If gStrAssetNo = "" Then
                If ds.Tables(0).Select("AssetNo = '" & SqlText(Me.txtAssetNo.Text) & "'").Length = 0 Then
                    ValidateForm = True
                Else
                    ValidateForm = False
                    MessageBox.Show("Asset Already exists")
                End If
            End If
            ' Only the first empty field in this chain is reported. The database existence checks
            ' run only when site, location, type and number are all filled.
            If Me.txtSite.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Must Select A Site")
            ElseIf Me.txtLocation.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Must Select a Location")
            ElseIf Me.txtAssetType.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Must Select an Asset Type")
            ElseIf Me.txtAssetNo.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Asset Must Have an AssetNo")
            Else
                ' Existence is checked in order: site, location at that site, then asset type.
                ' Department, description and serial are not checked here.
                If Not clsDatabaseFunctions.SiteExists(Me.txtSite.Text) Then
                    MessageBox.Show("Must Select A Site that Exists")
                    ValidateForm = False
                ElseIf Not clsDatabaseFunctions.LocationExists(Me.txtSite.Text, Me.txtLocation.Text) Then
                    MessageBox.Show("Must Select A Location that Exists at this Site")
                    ValidateForm = False
                ElseIf Not clsDatabaseFunctions.AssetTypeExists(Me.txtAssetType.Text) Then
                    MessageBox.Show("Must Select An Asset Type that Exists")
                    ValidateForm = False
                End If

            End If
        Catch ex As Exception
            ValidateForm = False
            MessageBox.Show("Error ValidateForm:" & ex.Message)
        Finally
            ' Disposed in Finally so the dataset is released on both the success and the error
            ' path.
            If ds IsNot Nothing Then ds.Dispose()
        End Try
    End Function

    Private Sub frmNewAsset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmNewAsset_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Scanner.Dispose()
    End Sub

    Private Sub frmNewAsset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' In edit mode, PopulateForm later replaces this title with "Edit Asset".
        Me.Text = strProductName & " " & strVersion

        Scanner.scanEnable()
        Scanner.Listeners = New datalogic.pdc.DLScannerListener(AddressOf ScannerRead)
        ' A new asset starts with empty fields. Only edit mode loads the stored row.
        If gStrAssetNo = "" Then
            Exit Sub
        End If

        PopulateForm(gStrAssetNo)

    End Sub
    ''' <summary>
    ''' Copies the asset's columns into the text boxes and stores its site in gStrSiteCode. A DBNull
    ''' column makes CStr throw, which ends in the error message and leaves the remaining fields
    ''' unfilled.
    ''' </summary>
    Private Sub PopulateForm(ByVal strAssetNo As String)
        Dim ds As DataSet = Nothing
        Try

            ds = clsDatabaseFunctions.GetAssetDataSet(strAssetNo)
            ' Reads the row with this very number, not one that only ends with it. A missing row
            ' ends up in the error message.
            Dim row As DataRow = ds.Tables(0).Select("AssetNo = '" & SqlText(strAssetNo) & "'")(0)
            Me.txtAssetNo.Text = CStr(row.Item("AssetNo"))
            Me.txtAssetType.Text = CStr(row.Item("AssetTypeCode"))
            Me.txtSite.Text = CStr(row.Item("SiteCode"))
            Me.txtLocation.Text = CStr(row.Item("LocationCode"))
            Me.txtDescription.Text = CStr(row.Item("Description"))
            Me.txtSerial.Text = CStr(row.Item("SerialNo"))
            Me.txtDepartment.Text = CStr(row.Item("DepartmentCode"))
            Me.Text = "Edit Asset"
            gStrSiteCode = Me.txtSite.Text

        Catch ex As Exception
            MessageBox.Show("Error PopulateForm:" & ex.Message)
        Finally
            If ds IsNot Nothing Then
                ' The dataset is cleared and disposed on both the success and the error path.
                ds.Clear()
                ds.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only asset number, location, site and description turn the input panel on and off with
    ''' focus. The other boxes leave it as it is.
    ''' </summary>
    Private Sub txtAssetNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtSite_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSite.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtDescription_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtDescription_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtAssetNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetNo.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocation.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtSite_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSite.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub ScannerRead(ByVal scannerEvent As datalogic.pdc.DLScannerEvent, ByVal sender As datalogic.pdc.DLScanner)
        Dim barcodeText As String = ""
        Try
            ' Only read events are handled, and any other scanner event is ignored.
            If (scannerEvent = datalogic.pdc.DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER) Then
                barcodeText = sender.BarcodeDataAsText

                ' A scan fills the first empty field in the order site, location, asset number,
                ' type, department. For example, if the site is filled and the location is empty,
                ' the scan goes into location. When all five are filled, the scan is dropped.
                ' Scanned values are not checked until Save.
                If txtSite.Text = "" Then
                    txtSite.Text = barcodeText
                ElseIf txtLocation.Text = "" Then
                    txtLocation.Text = barcodeText
                ElseIf txtAssetNo.Text = "" Then
                    txtAssetNo.Text = barcodeText
                ElseIf txtAssetType.Text = "" Then
                    txtAssetType.Text = barcodeText
                ElseIf txtDepartment.Text = "" Then
                    txtDepartment.Text = barcodeText
                End If
            End If
        Catch ex As Exception
            ' Shows the full exception text, including the stack, rather than just the message.
            MsgBox("ScannerRead() : " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Clears all seven boxes but leaves gStrAssetNo alone, so the form stays in new-asset mode.
    ''' </summary>
    Private Sub clearAllValues()
        Me.txtAssetNo.Text = ""
        Me.txtAssetType.Text = ""
        Me.txtDepartment.Text = ""
        Me.txtDescription.Text = ""
        Me.txtLocation.Text = ""
        Me.txtSerial.Text = ""
        Me.txtSite.Text = ""
    End Sub

    Private Sub frmNewAsset_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter saves through the same path as the Save button, passing Nothing for sender and
        ' arguments. Escape only hides the input panel.
        If e.KeyCode = Keys.Enter Then
            btnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.InputPanel1.Enabled = False
        End If
    End Sub
End Class
