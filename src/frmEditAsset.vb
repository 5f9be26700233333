' Lets the user find an asset to edit, either by asset number or by a site and then a location,
' using typed text, lookup dialogs or barcode scans. Each selection reloads the grid through
' PopulateDG, which binds the first table returned by GetAssetSiteLocationDataSet. The lookup
' dialogs and the edit dialog exchange values with this form through the shared globals
' gStrAssetNo, gStrSiteCode and gStrLocationCode. The form reads each global after its dialog
' closes and then clears it. Two check boxes pick the search mode, and scanned barcodes are routed
' according to that mode.
Imports MobileAsset.clsDatabaseFunctions
Imports datalogic.pdc
Imports System.ComponentModel

Public Class frmEditAsset
    ''' <summary>
    ''' Load enables the scanner and attaches ScannerRead to it, and Closing disposes it, so it
    ''' lives exactly as long as the form.
    ''' </summary>
    Public Scanner As New DLScanner

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub btnAssetNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetNo.Click
        Try
            Dim frmSearchAssetNo As New frmAsset
            frmSearchAssetNo.ShowDialog()
            frmSearchAssetNo.Dispose()
            ' frmAsset leaves its choice in gStrAssetNo, and when that is empty the text box and
            ' grid keep their current contents.
            If gStrAssetNo = "" Then
                Exit Sub
            Else
                txtAssetNo.Text = gStrAssetNo
                PopulateDG(txtAssetNo.Text, "", "")
                ' The global is cleared so that a later dialog or form does not pick up this stale
                ' value.
                gStrAssetNo = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSite.Click
        Try
            Dim frmSearchSiteCode As New frmSite
            frmSearchSiteCode.ShowDialog()
            frmSearchSiteCode.Dispose()
            If gStrSiteCode = "" Then
                Exit Sub
            Else
                txtSite.Text = gStrSiteCode
                ' The grid is filtered by the asset number box and the new site, and then the
                ' location box is cleared because it belonged to the previous site.
                PopulateDG(txtAssetNo.Text, txtSite.Text, "")
                gStrSiteCode = ""
                txtLocation.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocation.Click
        Try
            If txtSite.Text = "" Then
                MessageBox.Show("Must select a site before a location")
                Exit Sub
            Else
                ' The site is written to gStrSiteCode before frmLocation is shown, so the global
                ' holds the current site while that dialog runs.
                gStrSiteCode = txtSite.Text
                Dim frmSearchLocationCode As New frmLocation
                frmSearchLocationCode.ShowDialog()
                frmSearchLocationCode.Dispose()
                If gStrLocationCode = "" Then
                    Exit Sub
                Else
                    txtLocation.Text = gStrLocationCode
                    ' An empty asset number is passed, so the grid is filtered by site and
                    ' location only.
                    PopulateDG("", txtSite.Text, txtLocation.Text)
                    gStrLocationCode = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' A CurrentRowIndex of -1 means no grid row is selected.
            If dgAsset.CurrentRowIndex = -1 Then
                MessageBox.Show("Please Select an Asset from the grid")
                Exit Sub
            Else
                ' Column 1 of the selected row is treated as the asset number and handed to
                ' frmNewAsset through gStrAssetNo. The global is cleared after the dialog closes,
                ' and the grid is not reloaded afterwards.
                gStrAssetNo = CStr(dgAsset.Item(dgAsset.CurrentRowIndex, 1))
                Dim frmAddAsset As New frmNewAsset
                frmAddAsset.ShowDialog()
                frmAddAsset.Dispose()
                gStrAssetNo = ""

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        gStrAssetNo = ""
        Close()
    End Sub

    ''' <summary>
    ''' The two check boxes behave like radio buttons. Unchecking the other box raises its handler,
    ''' but that handler only acts on Checked = True, so the two handlers do not call each other in
    ''' a loop.
    ''' </summary>
    Private Sub chkAssetNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAssetNo.CheckedChanged
        If chkAssetNo.Checked = True Then
            chkSiteLocation.Checked = False
            txtSite.Text = ""
            txtSite.Enabled = False
            txtLocation.Text = ""
            txtLocation.Enabled = False
            txtAssetNo.Enabled = True
        End If
    End Sub

    Private Sub chkSiteLocation_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSiteLocation.CheckedChanged
        If chkSiteLocation.Checked = True Then
            chkAssetNo.Checked = False
            txtSite.Text = ""
            txtSite.Enabled = True
            txtLocation.Text = ""
            txtLocation.Enabled = True
            txtAssetNo.Text = ""
            txtAssetNo.Enabled = False
        End If
    End Sub

    Private Sub frmEditAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' Tapping the form background hides the soft input panel.
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmEditAsset_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Any error while disposing the scanner is swallowed, so it cannot stop the form from
            ' closing.
            Scanner.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmEditAsset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Checking this box runs chkAssetNo_CheckedChanged, so the form starts in asset
            ' number mode with the site and location boxes disabled.
            chkAssetNo.Checked = True
            Me.Text = strProductName & " " & strVersion
            Scanner.scanEnable()
            Scanner.Listeners = AddressOf ScannerRead
        Catch ex As Exception
            MessageBox.Show("Error frmEditAsset_Load " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Callers pass an empty string for each filter they do not use. dsRetData starts as Nothing,
    ''' so if the query throws, the Finally block skips disposal. On success the data set is
    ''' disposed while the grid stays bound to its first table.
    ''' </summary>
    Public Sub PopulateDG(ByVal strAssetNo As String, ByVal strSiteCode As String, ByVal strLocationCode As String)
        Dim dsRetData As DataSet
        Try
            dsRetData = GetAssetSiteLocationDataSet(strAssetNo, strSiteCode, strLocationCode)
            dgAsset.DataSource = dsRetData.Tables(0)
        Catch ex As Exception
            MessageBox.Show("Error PopulateDG" & ex.Message)
        Finally
            If dsRetData IsNot Nothing Then
                dsRetData.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only read events are handled. In site/location mode, the first scan fills the site and later
    ''' scans replace the location. For example, scanning A and then B sets site A and location B,
    ''' and a third scan C reloads the grid for A and C.
    ''' </summary>
    Private Sub ScannerRead(ByVal scannerEvent As datalogic.pdc.DLScannerEvent, ByVal sender As datalogic.pdc.DLScanner)
        Dim strRetBarcode As String = ""
        Try
            Select Case scannerEvent
                Case DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER
                    strRetBarcode = sender.BarcodeDataAsText
                    If chkAssetNo.Checked = True Then
                        txtAssetNo.Text = strRetBarcode
                        PopulateDG(txtAssetNo.Text, "", "")
                    Else
                        If txtSite.Text = "" Then
                            txtSite.Text = strRetBarcode
                            PopulateDG("", txtSite.Text, "")
                        Else
                            txtLocation.Text = strRetBarcode
                            PopulateDG("", txtSite.Text, txtLocation.Text)
                        End If
                    End If
            End Select
        Catch ex As Exception
            MsgBox("ScannerRead() : " + ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Each text box shows the input panel when it gains focus and hides it when focus is lost.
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

    Private Sub txtAssetNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtSite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSite.LostFocus
        InputPanel1.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter acts like the Edit button, which ignores its sender and event arguments, so it is
    ''' called with Nothing. Escape only hides the input panel.
    ''' </summary>
    Private Sub frmEditAsset_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Escape Then
            InputPanel1.Enabled = False
        End If
    End Sub


End Class
