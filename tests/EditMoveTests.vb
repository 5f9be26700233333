' Edit an asset found through the lookups, and move one.
Public Class EditMoveTests
    Inherits FormTest

    <Fact>
    Public Sub AnAssetFoundByNumberOpensFilledAndItsEditIsSaved()
        AddAsset("ED100", "S1", "L11")
        Dim f As frmEditAsset = Open(Of frmEditAsset)(Function(m) m.btnEditAsset)
        ' The asset lookup is searched and then confirmed with Enter rather than OK, which must
        ' also take the found row.
        Dialogs.Enqueue(Sub(d)
                            CType(d, frmAsset).txtAssetNo.Text = "ED100"
                            CType(d, frmAsset).btnSearch.PerformClick()
                            PressKey(d, Keys.Enter)
                        End Sub)
        f.btnAssetNo.PerformClick()
        Assert.Equal("ED100", f.txtAssetNo.Text)
        Dim shown As String = Nothing
        ' The edit form is read before anything changes, so shown proves it opened filled from the
        ' stored row; the handler has to be queued before btnEdit is clicked.
        Dialogs.Enqueue(Sub(d)
                            Dim edit As frmNewAsset = CType(d, frmNewAsset)
                            shown = edit.txtSite.Text & "/" & edit.txtLocation.Text & "/" & edit.txtDescription.Text
                            edit.txtLocation.Text = "L12"
                            edit.txtDescription.Text = "Edited"
                            edit.btnSave.PerformClick()
                        End Sub)
        f.btnEdit.PerformClick()
        ' S1/L11/Desc ED100 is exactly what AddAsset wrote for ED100.
        Assert.Equal("S1/L11/Desc ED100", shown)
        Dim asset As DataRow = Rows("SELECT * FROM Asset WHERE AssetNo = 'ED100'")(0)
        Assert.Equal({"S1", "L12", "Edited"}, {asset("SiteCode"), asset("LocationCode"), asset("Description")})
        Assert.Equal(2, Rows("SELECT * FROM EditAsset WHERE AssetNo = 'ED100'").Count)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub EditAssetOpensInAssetNumberModeAndSiteAndLocationTurnsItRound()
        Dim f As frmEditAsset = Open(Of frmEditAsset)(Function(m) m.btnEditAsset)
        ' Asset-number mode is the start: only the number box takes input.
        Assert.Equal({False, False, True}, {f.txtSite.Enabled, f.txtLocation.Enabled, f.txtAssetNo.Enabled})
        ' A number is typed first to show that switching mode clears it and unchecks the other
        ' box.
        f.txtAssetNo.Text = "X"
        f.chkSiteLocation.Checked = True
        Assert.Equal({True, True, False}, {f.txtSite.Enabled, f.txtLocation.Enabled, f.txtAssetNo.Enabled})
        Assert.False(f.chkAssetNo.Checked)
        Assert.Equal("", f.txtAssetNo.Text)
    End Sub

    <Fact>
    Public Sub AssetsAtASiteAndLocationFillTheGrid()
        AddAsset("ED200", "S2", "L21")
        AddAsset("ED201", "S2", "L22")
        Dim f As frmEditAsset = Open(Of frmEditAsset)(Function(m) m.btnEditAsset)
        f.chkSiteLocation.Checked = True
        Dialogs.Enqueue(PickSite("S2"))
        f.btnSite.PerformClick()
        Dialogs.Enqueue(PickLocation("L22"))
        f.btnLocation.PerformClick()
        ' Contains and DoesNotContain are used instead of an exact match, since other tests leave
        ' assets at S2/L22 in the shared database; ED200, at L21, must be filtered out.
        Dim grid As DataTable = CType(f.dgAsset.DataSource, DataTable)
        Assert.Equal("L22", f.txtLocation.Text)
        Assert.Contains(grid.Rows.Cast(Of DataRow)(), Function(r) r("AssetNo") = "ED201")
        Assert.DoesNotContain(grid.Rows.Cast(Of DataRow)(), Function(r) r("AssetNo") = "ED200")
    End Sub

    <Fact>
    Public Sub AMoveIsSavedAndTheAssetMoved()
        AddAsset("MV100", "S1", "L11")
        Dim f As frmMove = Open(Of frmMove)(Function(m) m.btnMove)
        ' The target site is typed, while the location and the asset are picked through lookups.
        f.txtToSite.Text = "S2"
        Dialogs.Enqueue(PickLocation("L21"))
        f.btnToLocation.PerformClick()
        Dialogs.Enqueue(PickAsset("MV100"))
        f.btnAssetNo.PerformClick()
        f.btnSave.PerformClick()
        Dim move As DataRow = Rows("SELECT * FROM Move WHERE AssetNo = 'MV100'")(0)
        ' The move row stores the codes S2 and L21 in its name columns, and the asset row itself
        ' is moved.
        Assert.Equal({"S2", "L21"}, {move("SiteName"), move("LocationName")})
        Dim asset As DataRow = Rows("SELECT * FROM Asset WHERE AssetNo = 'MV100'")(0)
        Assert.Equal({"S2", "L21"}, {asset("SiteCode"), asset("LocationCode")})
        Assert.Equal("", f.txtAssetNo.Text)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AMoveIsRefusedForAnUnknownSiteLocationOrAsset()
        AddAsset("MV200", "S1", "L11")
        Dim f As frmMove = Open(Of frmMove)(Function(m) m.btnMove)
        ' Each attempt has one bad value: the unknown site S9, L11, which is not a location at S2,
        ' or the unknown asset MV299.
        For Each attempt As String() In {New String() {"S9", "L21", "MV200"}, New String() {"S2", "L11", "MV200"}, New String() {"S2", "L21", "MV299"}}
            f.txtToSite.Text = attempt(0)
            f.txtToLocation.Text = attempt(1)
            f.txtAssetNo.Text = attempt(2)
            PressKey(f, Keys.Enter)
        Next
        Assert.Equal({"Site Does not exist.", "Location Does not exist.", "Asset Does not exist."}, Messages)
        ' A refused move writes no Move row and leaves the asset where it was.
        Assert.Empty(Rows("SELECT * FROM Move WHERE AssetNo LIKE 'MV2%'"))
        Assert.Equal("L11", Rows("SELECT * FROM Asset WHERE AssetNo = 'MV200'")(0)("LocationCode"))
    End Sub
End Class
