' Barcodes read through the scanner stand-in, a line at a time, by the forms as the main
' menu opens them.
Public Class ScanTests
    Inherits FormTest

    ''' <summary>
    ''' Each refused scan leaves the form waiting for the same kind of code, so the next scan is
    ''' again read as a site or a location.
    ''' </summary>
    <Fact>
    Public Sub MoveTakesSiteLocationThenSavesEachScannedAsset()
        AddAsset("SM100", "S1", "L11")
        AddAsset("SM101", "S1", "L12")
        Dim f As frmMove = Open(Of frmMove)(Function(m) m.btnMove)
        ' The order matters: unknown site S9, then S2, unknown location L90, then L22, and only
        ' after that the two assets, which are saved straight away.
        For Each barcode As String In {"S9", "S2", "L90", "L22", "SM100", "SM101"}
            Scan(f.Scanner, barcode)
        Next
        ' One message for each refused scan, in the order they were scanned.
        Assert.Equal({"Must Select a Site that exists", "Must Select A Location that Exists at this Site"}, Messages)
        ' The Move rows record the target in SiteName and LocationName, while the Asset rows below
        ' are updated through SiteCode and LocationCode.
        Assert.Equal(2, Rows("SELECT * FROM Move WHERE AssetNo LIKE 'SM1%' AND SiteName = 'S2' AND LocationName = 'L22'").Count)
        Assert.Equal(2, Rows("SELECT * FROM Asset WHERE AssetNo LIKE 'SM1%' AND SiteCode = 'S2' AND LocationCode = 'L22'").Count)
    End Sub

    <Fact>
    Public Sub CheckOutTakesTheContactThenChecksOutEachScannedAsset()
        AddAsset("SC100", "S1", "L11")
        AddAsset("SC101", "S1", "L11")
        Dim f As frmCheckOut = Open(Of frmCheckOut)(Function(m) m.btnCheckOut)
        ' The first scan is taken as the contact, and every later scan checks out one asset to
        ' that contact.
        For Each barcode As String In {"1011", "SC100", "SC101"}
            Scan(f.Scanner, barcode)
        Next
        Assert.Equal("1011", f.txtContact.Text)
        Assert.Equal(2, Rows("SELECT * FROM CheckOut WHERE AssetNo LIKE 'SC1%' AND ContactCode = '1011'").Count)
        ' Both checkouts must pass with no message shown.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AuditRefusesAnUnknownSiteAndReadsTheNextScanAsASiteAgain()
        AddAsset("SA100", "S1", "L12")
        Dim f As frmAudit = Open(Of frmAudit)(Function(m) m.btnAudit)
        ' After S7 is refused, S1 must still be read as the site and not as a location.
        For Each barcode As String In {"S7", "S1", "L12", "SA100"}
            Scan(f.Scanner, barcode)
        Next
        Assert.Equal({"Must Select a Site that exists"}, Messages)
        ' The expected value is a Long literal, because Assert.Equal compares it with the boxed
        ' column value and an Integer 4 would not be equal to it.
        Assert.Equal(4L, Rows("SELECT * FROM Audit WHERE AssetNo = 'SA100' AND SiteCode = 'S1' AND LocationCode = 'L12'")(0)("AuditTypeID"))
    End Sub

    <Fact>
    Public Sub NewAssetFillsItsFieldsInOrderAndNewLocationTakesTheScannedCode()
        Dim f As frmNewAsset = Open(Of frmNewAsset)(Function(m) m.btnNewAsset)
        ' The five scans fill the five boxes in order; the sixth scan, "extra", must leave all of
        ' them unchanged.
        For Each barcode As String In {"S1", "L11", "SN100", "T1", "D1", "extra"}
            Scan(f.Scanner, barcode)
        Next
        Assert.Equal({"S1", "L11", "SN100", "T1", "D1"}, {f.txtSite.Text, f.txtLocation.Text, f.txtAssetNo.Text, f.txtAssetType.Text, f.txtDepartment.Text})
        ' Enter saves the asset from the filled boxes.
        PressKey(f, Keys.Enter)
        Assert.Equal(1, Rows("SELECT * FROM Asset WHERE AssetNo = 'SN100'").Count)

        f.txtSite.Text = "S1"
        ' Each queued handler runs when a dialog opens; the inner one is queued before btnNew is
        ' clicked, because that click opens frmNewLocation, which takes the next handler from the
        ' queue.
        Dialogs.Enqueue(Sub(d)
                            Dialogs.Enqueue(Sub(n)
                                                ' The barcode scanned into the new-location form
                                                ' becomes the LocationBarcode of the row checked
                                                ' below.
                                                Scan(CType(n, frmNewLocation).Scanner, "L18")
                                                CType(n, frmNewLocation).btnOK.PerformClick()
                                                n.Close()
                                            End Sub)
                            CType(d, frmLocation).btnNew.PerformClick()
                            d.Close()
                        End Sub)
        f.btnLocation.PerformClick()
        Assert.Equal(1, Rows("SELECT * FROM Location WHERE SiteBarcode = 'S1' AND LocationBarcode = 'L18'").Count)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub EditAssetListsTheScannedAssetOrSiteThenLocation()
        AddAsset("SE100", "S2", "L21")
        AddAsset("SE101", "S2", "L22")
        ' The move form stays open behind the edit form, so the final scan can show which form the
        ' scanner reaches after the edit form closes.
        Dim move As frmMove = Open(Of frmMove)(Function(m) m.btnMove)
        Dim f As frmEditAsset = Open(Of frmEditAsset)(Function(m) m.btnEditAsset)
        Scan(f.Scanner, "SE100")
        ' With the asset mode, one scanned asset number lists just that asset.
        Assert.Equal({"SE100"}, CType(f.dgAsset.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("AssetNo"))))
        ' Ticking the box switches the scans to a site and then a location.
        f.chkSiteLocation.Checked = True
        Scan(f.Scanner, "S2")
        Scan(f.Scanner, "L22")
        Assert.Equal({"S2", "L22"}, {f.txtSite.Text, f.txtLocation.Text})
        Dim listed = CType(f.dgAsset.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("AssetNo")))
        Assert.Contains("SE101", listed)
        ' SE100 is at L21, so filtering by S2 and L22 must leave it out while SE101 is listed.
        Assert.DoesNotContain("SE100", listed)
        f.Close()
        ' Once the edit form is closed, the scan goes to the move form and fills its target site.
        Scan(move.Scanner, "S1")
        Assert.Equal("S1", move.txtToSite.Text)
    End Sub

    <Fact>
    Public Sub CheckInDisposeAndMaintenanceSaveEachScan()
        AddAsset("SS100", "S1", "L11")
        Dim checkIn As frmCheckIn = Open(Of frmCheckIn)(Function(m) m.btnCheckIn)
        Scan(checkIn.Scanner, "SS100")
        Assert.Equal(1, Rows("SELECT * FROM CheckIn WHERE AssetNo = 'SS100'").Count)
        checkIn.Close()

        Dim dispose As frmDispose = Open(Of frmDispose)(Function(m) m.btnDispose)
        ' The reason is chosen before the scan, and the test expects the "Stolen" reason to be
        ' stored as ReasonID 2.
        dispose.cbReason.Text = "Stolen"
        Scan(dispose.Scanner, "SS100")
        Assert.Equal(2L, Rows("SELECT * FROM Dispose WHERE AssetNo = 'SS100'")(0)("ReasonID"))
        dispose.Close()

        Dim maintenance As frmMaintenance = Open(Of frmMaintenance)(Function(m) m.btnMaintenance)
        maintenance.cbCondition.SelectedIndex = 0
        Scan(maintenance.Scanner, "SS100")
        ' The scan also fills the description box, here "Desc SS100" for the seeded asset.
        Assert.Equal("Desc SS100", maintenance.txtDescription.Text)
        Assert.Equal(1L, Rows("SELECT * FROM Maintenance WHERE AssetNo = 'SS100'")(0)("ConditionID"))
        Assert.Empty(Messages)
    End Sub
End Class
