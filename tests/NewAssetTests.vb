' A new asset, picked through the lookups, and the location and asset type that
' those lookups add.
Public Class NewAssetTests
    Inherits FormTest

    ''' <summary>
    ''' Every test here starts from the menu's New Asset button.
    ''' </summary>
    Private Function NewAssetForm() As frmNewAsset
        Return Open(Of frmNewAsset)(Function(m) m.btnNewAsset)
    End Function

    <Fact>
    Public Sub ANewAssetPickedThroughTheLookupsIsSavedAndTheFormClears()
        Dim f As frmNewAsset = NewAssetForm()
        Dialogs.Enqueue(PickSite("S2"))
        f.btnSite.PerformClick()
        Dialogs.Enqueue(PickLocation("L22"))
        f.btnLocation.PerformClick()
        ' The asset type lookup confirmed without a pick gives T1; the department lookup confirms
        ' through btnSave, not OK.
        Dialogs.Enqueue(Sub(d) CType(d, frmAssetType).btnOK.PerformClick())
        f.btnAssetType.PerformClick()
        Dialogs.Enqueue(Sub(d)
                            PickRow(CType(d, frmDepartment).dgDepartment, "DepartmentBarcode", "D2")
                            CType(d, frmDepartment).btnSave.PerformClick()
                        End Sub)
        f.btnDepartment.PerformClick()
        f.txtAssetNo.Text = "NA100"
        f.txtDescription.Text = "Scanner gun"
        f.txtSerial.Text = "SN-1"
        f.btnSave.PerformClick()

        Dim asset As DataRow = Rows("SELECT * FROM Asset WHERE AssetNo = 'NA100'")(0)
        ' Each value reaches its own column: the typed description and serial, T1, S2, L22 and the
        ' picked department D2.
        Assert.Equal({"T1", "S2", "L22", "Scanner gun", "SN-1", "D2"},
                     {asset("AssetTypeCode"), asset("SiteCode"), asset("LocationCode"), asset("Description"), asset("SerialNo"), asset("DepartmentCode")})
        Assert.Equal(1, Rows("SELECT * FROM EditAsset WHERE AssetNo = 'NA100'").Count)
        ' One save logs one EditAsset row and clears the five boxes for the next asset.
        Assert.Equal("", f.txtSite.Text & f.txtLocation.Text & f.txtAssetNo.Text & f.txtAssetType.Text & f.txtDescription.Text)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ANewAssetIsRefusedForADuplicateNumberAMissingFieldOrAnUnknownCode()
        AddAsset("NA200", "S1", "L11")
        Dim f As frmNewAsset = NewAssetForm()
        ' Each attempt spoils one field: a number AddAsset already used, an empty site, location,
        ' type or number, the unknown site S9, L21, which is not at S1, and the unknown type T9.
        ' The messages come one per attempt, in this order.
        Dim attempts As String()() = {
            New String() {"S1", "L11", "NA200", "T1"},
            New String() {"", "L11", "NA201", "T1"},
            New String() {"S1", "", "NA201", "T1"},
            New String() {"S1", "L11", "NA201", ""},
            New String() {"S1", "L11", "", "T1"},
            New String() {"S9", "L11", "NA201", "T1"},
            New String() {"S1", "L21", "NA201", "T1"},
            New String() {"S1", "L11", "NA201", "T9"}}
        For Each attempt As String() In attempts
            f.txtSite.Text = attempt(0)
            f.txtLocation.Text = attempt(1)
            f.txtAssetNo.Text = attempt(2)
            f.txtAssetType.Text = attempt(3)
            PressKey(f, Keys.Enter)
        Next
        Assert.Equal({"Asset Already exists", "Must Select A Site", "Must Select a Location", "Must Select an Asset Type",
                      "Asset Must Have an AssetNo", "Must Select A Site that Exists", "Must Select A Location that Exists at this Site",
                      "Must Select An Asset Type that Exists"}, Messages)
        ' No attempt saved NA201, the number used by every attempt except the duplicate and the
        ' empty-number case.
        Assert.Empty(Rows("SELECT * FROM Asset WHERE AssetNo = 'NA201'"))
        ' Cleared so that the location button's own refusal is checked alone: with an unknown
        ' site, it refuses before any lookup is shown.
        Messages.Clear()
        f.txtSite.Text = "S9"
        f.btnLocation.PerformClick()
        Assert.Equal({"Must select a Site that exists"}, Messages)
    End Sub

    <Fact>
    Public Sub ANewLocationIsAddedForTheChosenSiteOnceOnly()
        Dim f As frmNewAsset = NewAssetForm()
        f.txtSite.Text = "S2"
        ' The handler for frmNewLocation is queued from inside the location lookup's handler, just
        ' before btnNew opens it, so it does not reach the lookup itself.
        Dialogs.Enqueue(Sub(d)
                            Dialogs.Enqueue(Sub(n)
                                                Dim newLocation As frmNewLocation = CType(n, frmNewLocation)
                                                ' L29 is added for S2, the site typed in the asset
                                                ' form. Typed again, the same name is refused with a
                                                ' message, and Cancel returns to the lookup.
                                                newLocation.txtLocation.Text = "L29"
                                                newLocation.btnOK.PerformClick()
                                                ' Retyped so that the repeat does not rest on what
                                                ' the first OK leaves in the box.
                                                newLocation.txtLocation.Text = "L29"
                                                PressKey(newLocation, Keys.Enter)
                                                newLocation.btnCancel.PerformClick()
                                            End Sub)
                            CType(d, frmLocation).btnNew.PerformClick()
                            ' The lookup's grid now holds L29, and picking it fills the asset
                            ' form's location.
                            PickRow(CType(d, frmLocation).dgLocation, "LocationBarcode", "L29")
                            CType(d, frmLocation).btnOK.PerformClick()
                        End Sub)
        f.btnLocation.PerformClick()
        Assert.Equal("L29", f.txtLocation.Text)
        ' One Location row and one NewLocation row show that the refused repeat added nothing.
        Assert.Equal(1, Rows("SELECT * FROM Location WHERE SiteBarcode = 'S2' AND LocationBarcode = 'L29'").Count)
        Assert.Equal(1, Rows("SELECT * FROM NewLocation WHERE SiteCode = 'S2' AND LocationCode = 'L29'").Count)
        Assert.Equal({"Location Already Exists."}, Messages)
    End Sub

    <Fact>
    Public Sub ANewAssetTypeIsAddedOnceWithNumericDays()
        Dim f As frmNewAsset = NewAssetForm()
        Dialogs.Enqueue(Sub(d)
                            ' Queued as in the location test, so the frmNewAssetType opened by
                            ' btnNew takes this action.
                            Dialogs.Enqueue(Sub(n)
                                                Dim newType As frmNewAssetType = CType(n, frmNewAssetType)
                                                newType.txtAssetType.Text = "TX7"
                                                newType.txtDescription.Text = "Printer"
                                                newType.txtSerial.Text = "PR"
                                                newType.txtCODuration.Text = "5"
                                                newType.btnOK.PerformClick()
                                                ' Only the code and days are retyped: TX7 again is
                                                ' refused as existing, and TX8 with days five is
                                                ' refused as not a number.
                                                newType.txtAssetType.Text = "TX7"
                                                newType.txtCODuration.Text = "5"
                                                newType.btnOK.PerformClick()
                                                newType.txtAssetType.Text = "TX8"
                                                newType.txtCODuration.Text = "five"
                                                PressKey(newType, Keys.Enter)
                                                newType.btnCancel.PerformClick()
                                            End Sub)
                            Dim types As frmAssetType = CType(d, frmAssetType)
                            ' Back in the type lookup, TX7 is found by search and confirmed.
                            types.btnNew.PerformClick()
                            types.txtAssetType.Text = "TX7"
                            types.btnSearch.PerformClick()
                            types.btnOK.PerformClick()
                        End Sub)
        f.btnAssetType.PerformClick()
        Assert.Equal("TX7", f.txtAssetType.Text)
        Dim type As DataRow = Rows("SELECT * FROM AssetType WHERE AssetTypeBarcode = 'TX7'")(0)
        ' CategoryID is compared as text, and the test expects 1 though it never sets it.
        Assert.Equal({"Printer", "1", "PR", "5"}, {type("AssetTypeDescription"), type("CategoryID").ToString(), type("SerialNo"), type("CODuration")})
        Assert.Equal(1, Rows("SELECT * FROM NewAssetType WHERE AssetTypeCode = 'TX7'").Count)
        Assert.Empty(Rows("SELECT * FROM AssetType WHERE AssetTypeBarcode = 'TX8'"))
        ' Both messages keep their exact wording, the double space included.
        Assert.Equal({"Asset Type  already exists", "Duration must be a number"}, Messages)
    End Sub

    <Fact>
    Public Sub ALookupWhoseSearchFindsNothingStaysOpenOnOK()
        mdlSubMain.gStrSiteCode = "S1"
        For Each pick As Object() In {New Object() {New frmSite(), "txtSite"}, New Object() {New frmLocation(), "txtLocation"},
                                      New Object() {New frmAssetType(), "txtAssetType"}, New Object() {New frmDepartment(), "txtDepartment"},
                                      New Object() {New frmEmployee(), "txtContact"}, New Object() {New frmCompanyEmployee(), "txtContact"},
                                      New Object() {New frmAsset(), "txtAssetNo"}}
            ' Each lookup is shown directly rather than as a dialog, so the timer leaves it open;
            ' FormTest's Dispose closes them all after the test.
            Dim lookup As Form = CType(pick(0), Form)
            lookup.Show()
            ' A value that no row holds is searched for, and Enter must then leave the lookup
            ' open.
            lookup.Controls.Find(CStr(pick(1)), True)(0).Text = "none"
            CType(lookup.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            PressKey(lookup, Keys.Enter)
            ' The form's type name is the assertion's message, which tells which lookup closed.
            Assert.True(lookup.Visible, lookup.GetType().Name)
        Next
    End Sub
End Class
