' Runs an asset audit on a handheld with a Datalogic scanner. The user fixes a site, then a
' location, then records assets one by one, each written as an audit row whose status code depends
' on whether the asset exists and whether it is listed at that site and location. Values come
' either from modal picker forms, which hand their choice back through shared global strings, or
' from scans, which fill the first empty field in site, location, asset order. The grid of items
' still to audit is reloaded when a location is set and after each asset is recorded. Done marks
' every remaining item with code 1.
Imports System.Data
Imports System.ComponentModel
Imports System.Reflection
Imports datalogic.pdc

Public Class frmAudit
    ''' <summary>
    ''' Created with the form; Load enables it and attaches ScannerRead as its listener, and Closing
    ''' disposes it.
    ''' </summary>
    Public Scanner As New DLScanner

    Private Sub btnSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSite.Click
        ' Select A Site
        Dim frmSiteSelect As frmSite

        ' Cleared before the picker opens, so any non-empty value after the dialog closes is read
        ' as a fresh pick; otherwise txtSite keeps its old text.
        gStrSiteCode = ""

        frmSiteSelect = New frmSite

        frmSiteSelect.ShowDialog()
        frmSiteSelect.Dispose()

        If gStrSiteCode <> "" Then
            txtSite.Text = gStrSiteCode

            ' Reset so a later picker does not see this site as its own result.
            gStrSiteCode = ""

        End If


    End Sub

    Private Sub btnLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocation.Click
        ' Select A Location
        Dim frmLocationSelect As frmLocation
        ' Make sure Site is selected
        If txtSite.Text = "" Then
            MessageBox.Show("Must select a Site")
            Exit Sub
        End If
        ' Typed text is not trusted to be a real site, so it is checked before the location picker
        ' is given it.
        If Not clsDatabaseFunctions.SiteExists(txtSite.Text) Then
            MessageBox.Show("Must select a Site that exists")
            Exit Sub
        End If
        ' The location picker reads the site through this global.
        gStrSiteCode = txtSite.Text
        frmLocationSelect = New frmLocation
        frmLocationSelect.ShowDialog()
        frmLocationSelect.Dispose()

        ' On an empty result both globals are left as they are and nothing else changes.
        If gStrLocationCode = "" Then
            ' Person skipped the select - dont complain just let then try again
        Else
            txtLocation.Text = gStrLocationCode
            ' Once a location is chosen the grid lists what is still to audit there.
            PopulateDG(txtSite.Text, txtLocation.Text)
            gStrLocationCode = ""
            gStrSiteCode = ""

        End If
    End Sub

    Private Sub btnAssetNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetNo.Click
        ' Select an Asset
        Dim frmAssetSelect As frmAsset

        ' Same clear, show, read back pattern as the site picker.
        gStrAssetNo = ""

        frmAssetSelect = New frmAsset

        frmAssetSelect.ShowDialog()
        frmAssetSelect.Dispose()

        If gStrAssetNo <> "" Then
            txtAssetNo.Text = gStrAssetNo

            gStrAssetNo = ""

            PopulateForm(txtAssetNo.Text)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strAssetNo As String


        Try

            strAssetNo = txtAssetNo.Text
            ' ValidateForm shows its own message on failure, so nothing more is reported here; the
            ' grid is still reloaded below.
            If ValidateForm() Then

                ' Codes chosen here: an unknown asset number gets 3; a known asset found at this
                ' site and location gets 4; a known asset not found there gets 2.
                If Not clsDatabaseFunctions.AssetExists(strAssetNo) Then
                    clsDatabaseFunctions.InsertAudit(strAssetNo, 3, txtSite.Text, txtLocation.Text)
                    lblLastTransaction.Text = "Asset:" & strAssetNo & " Inserted as Unknown"
                Else
                    Dim ds As DataSet
                    ds = clsDatabaseFunctions.GetAssetSiteLocationDataSet(strAssetNo, txtSite.Text, txtLocation.Text)
                    ' Exactly one matching row is needed for code 4. Zero rows or duplicate rows
                    ' both fall through to code 2. Example: asset A1 is registered at another
                    ' location, so the dataset has no A1 row and it is recorded as Wrong Location.
                    If ds.Tables(0).Select("AssetNo = '" & SqlText(strAssetNo) & "'").Length = 1 Then
                        clsDatabaseFunctions.InsertAudit(strAssetNo, 4, txtSite.Text, txtLocation.Text)
                        lblLastTransaction.Text = "Asset:" & strAssetNo & " Inserted as Completed Audit"
                    Else
                        clsDatabaseFunctions.InsertAudit(strAssetNo, 2, txtSite.Text, txtLocation.Text)
                        lblLastTransaction.Text = "Asset:" & strAssetNo & " Inserted as Wrong Location"
                    End If
                    ds.Dispose()

                End If
            End If
            ' Runs whether or not anything was inserted, so an audited asset drops out of the
            ' grid.
            PopulateDG(txtSite.Text, txtLocation.Text)
        Catch ex As Exception
            MessageBox.Show("Error btnOK_Click:" & ex.Message)
        Finally
        End Try


    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Dim ds As DataSet
        Dim intResult As Integer
        Dim strAssetNo As String
        Dim dr As DataRow
        Try
            ' Only OK proceeds; Cancel or closing the box writes nothing.
            intResult = MsgBox("This will mark all unaudited items as missing. Proceed?", MsgBoxStyle.OKCancel, "Auditing")
            Select Case intResult
                ' Cancel or closing the box falls through and marks nothing.
                Case MsgBoxResult.Ok
                    ' Uses the same yet-to-audit query as the grid, so exactly the rows still
                    ' listed for this site and location are marked with code 1.
                    ds = clsDatabaseFunctions.GetYetToAuditDataSet(txtSite.Text, txtLocation.Text)
                    strAssetNo = ""
                    For Each dr In ds.Tables(0).Rows
                        strAssetNo = CType(dr("AssetNo"), String)
                        clsDatabaseFunctions.InsertAudit(strAssetNo, 1, txtSite.Text, txtLocation.Text)
                    Next
                    ds.Dispose()
            End Select
        Catch ex As Exception
            MessageBox.Show("Error btnDone_Click:" & ex.Message)
        Finally

        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure with a single message. The
    ''' database lookups run only after all three fields are non-empty, and any exception also
    ''' returns False.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        Try
            If txtSite.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Must Select A Site")
                Exit Function
            End If
            If txtLocation.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Must Select a Location")
                Exit Function
            End If
            If txtAssetNo.Text = "" Then
                ValidateForm = False
                MessageBox.Show("Asset Must Have an AssetNo")
                Exit Function
            End If
            If Not clsDatabaseFunctions.SiteExists(txtSite.Text) Then
                MessageBox.Show("Must Select A Site that Exists")
                ValidateForm = False
                Exit Function
            End If
            If Not clsDatabaseFunctions.LocationExists(txtSite.Text, txtLocation.Text) Then
                MessageBox.Show("Must Select A Location that Exists at this Site")
                ValidateForm = False
            End If

        Catch ex As Exception
            ValidateForm = False
            MessageBox.Show("Error ValidateForm:" & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tapping the form background hides the on-screen keyboard; the text box focus handlers below
    ''' show it again.
    ''' </summary>
    Private Sub frmAudit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmAudit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Scanner.Dispose()
    End Sub

    ''' <summary>
    ''' Fetches the asset's dataset and disposes it in Finally. A lookup error is shown to the user.
    ''' </summary>
    Private Sub PopulateForm(ByVal strAssetNo As String)
        Dim ds As DataSet
        Try

            ds = clsDatabaseFunctions.GetAssetDataSet(strAssetNo)
        Catch ex As Exception
            MessageBox.Show("Error PopulateForm" & ex.Message)
        Finally
            If ds IsNot Nothing Then ds.Dispose()
        End Try

    End Sub

    Private Sub frmAudit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Open the scanner
        Scanner.scanEnable()
        ' Every scanner event is routed to ScannerRead.
        Scanner.Listeners = New DLScannerListener(AddressOf ScannerRead)
        Me.Text = strProductName & " " & strVersion
    End Sub

    ''' <summary>
    ''' Each scan fills the first empty field: site, then location, then asset. Once site and
    ''' location are both set, every further scan is treated as an asset and recorded at once.
    ''' Scanning a new site or location therefore requires clearing the field first.
    ''' </summary>
    Private Sub ScannerRead(ByVal scannerEvent As DLScannerEvent, ByVal sender As DLScanner)
        Dim strText As String = ""

        Try
            Select Case scannerEvent
                Case DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER
                    strText = sender.BarcodeDataAsText
                    ' A scan that is not a known site leaves the field empty, so the next scan is
                    ' again read as a site.
                    If txtSite.Text = "" Then
                        If Not clsDatabaseFunctions.SiteExists(strText) Then
                            txtSite.Text = ""
                            MessageBox.Show("Must Select a Site that exists")
                        Else
                            txtSite.Text = strText
                        End If

                    ElseIf txtLocation.Text = "" Then
                        ' A location scan is accepted only if it exists at the current site.
                        If Not clsDatabaseFunctions.LocationExists(txtSite.Text, strText) Then
                            MessageBox.Show("Must Select A Location that Exists at this Site")
                            txtLocation.Text = ""
                        Else
                            txtLocation.Text = strText
                            PopulateDG(txtSite.Text, txtLocation.Text)
                        End If
                    Else
                        ' The asset field is overwritten by each scan, so the last scan is the one
                        ' recorded.
                        txtAssetNo.Text = strText
                        PopulateForm(strText)
                        PopulateDG(txtSite.Text, txtLocation.Text)
                        ' The handler ignores its arguments, so passing Nothing is enough to run
                        ' the same insert path as the OK button.
                        btnOK_Click(Nothing, Nothing)
                    End If
            End Select
        Catch ex As Exception
            MsgBox("ScannerRead() : " & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Binds the first table of the yet-to-audit dataset to the grid. On error a message is shown
    ''' and the grid keeps its previous source.
    ''' </summary>
    Private Sub PopulateDG(ByVal strSiteCode As String, ByVal strLocationCode As String)
        Dim ds As DataSet

        Try
            ds = clsDatabaseFunctions.GetYetToAuditDataSet(strSiteCode, strLocationCode)
            dgAudit.DataSource = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show("Error PopulateDG" & ex.Message)
        Finally
            If ds IsNot Nothing Then ds.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Each entry text box shows the on-screen keyboard while it has focus and hides it when focus
    ''' leaves.
    ''' </summary>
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

    Private Sub txtLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtSite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSite.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtSite_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSite.GotFocus
        InputPanel1.Enabled = True
    End Sub

    ''' <summary>
    ''' Enter records the current asset exactly as the OK button does; Escape only hides the
    ''' keyboard.
    ''' </summary>
    Private Sub frmAudit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
            Exit Sub
        End If
        If e.KeyCode = Keys.Escape Then
            InputPanel1.Enabled = False
            Exit Sub
        End If
    End Sub
End Class
