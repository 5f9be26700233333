' Audit a site and location, dispose of an asset and log its maintenance.
Public Class AuditDisposeTests
    Inherits FormTest

    ''' <summary>
    ''' Writes each audit row whose number starts with the prefix as
    ''' AssetNo:AuditTypeID@SiteCode/LocationCode, in AuditID order; the prefix goes straight into
    ''' the LIKE pattern, just before the %.
    ''' </summary>
    Private Shared Function AuditCodes(ByVal prefix As String) As String()
        Return Rows("SELECT * FROM Audit WHERE AssetNo LIKE '" & prefix & "%' ORDER BY AuditID").Cast(Of DataRow)().
            Select(Function(r) CStr(r("AssetNo") & ":" & r("AuditTypeID") & "@" & r("SiteCode") & "/" & r("LocationCode"))).ToArray()
    End Function

    <Fact>
    Public Sub AnAuditRecordsEachAssetByWhereItIsAndDoneMarksTheRest()
        ' AU100 and AU102 sit at the audited S2/L22, AU101 sits at S2/L21, and AU199 is never
        ' added, so the scans below meet three different cases.
        AddAsset("AU100", "S2", "L22")
        AddAsset("AU101", "S2", "L21")
        AddAsset("AU102", "S2", "L22")
        Dim f As frmAudit = Open(Of frmAudit)(Function(m) m.btnAudit)
        Dialogs.Enqueue(PickSite("S2"))
        f.btnSite.PerformClick()
        Dialogs.Enqueue(PickLocation("L22"))
        f.btnLocation.PerformClick()
        For Each assetNo As String In {"AU100", "AU101", "AU199"}
            f.txtAssetNo.Text = assetNo
            f.btnOK.PerformClick()
        Next
        ' Only AU1 numbers are compared, because other tests put their own assets at S2/L22 in the
        ' shared database; of this test's assets, only the unscanned AU102 is still listed.
        Assert.Equal({"AU102"}, CType(f.dgAudit.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("AssetNo"))).Where(Function(a) a.StartsWith("AU1")))
        f.btnDone.PerformClick()
        ' Done's confirmation is answered with the default Answer, OK, and AU102 is added last.
        ' Every row holds the audited S2/L22, even AU101's, and AU100, AU101, AU199 and AU102 get
        ' codes 4, 2, 3 and 1.
        Assert.Equal({"AU100:4@S2/L22", "AU101:2@S2/L22", "AU199:3@S2/L22", "AU102:1@S2/L22"}, AuditCodes("AU1"))
        Assert.Equal({"This will mark all unaudited items as missing. Proceed?"}, Messages)
    End Sub

    <Fact>
    Public Sub AnAuditNeedsAKnownSiteAndLocationAndDoneCanBeCancelled()
        AddAsset("AU200", "S1", "L12")
        Dim f As frmAudit = Open(Of frmAudit)(Function(m) m.btnAudit)
        ' Each attempt spoils one field: an empty site, location or number, the unknown site S9,
        ' or L21, which exists but not at S1. Each Enter raises one message.
        For Each attempt As String() In {New String() {"", "L12", "AU200"}, New String() {"S1", "", "AU200"}, New String() {"S1", "L12", ""},
                                         New String() {"S9", "L12", "AU200"}, New String() {"S1", "L21", "AU200"}}
            f.txtSite.Text = attempt(0)
            f.txtLocation.Text = attempt(1)
            f.txtAssetNo.Text = attempt(2)
            PressKey(f, Keys.Enter)
        Next
        Assert.Equal({"Must Select A Site", "Must Select a Location", "Asset Must Have an AssetNo", "Must Select A Site that Exists",
                      "Must Select A Location that Exists at this Site"}, Messages)
        ' The last attempt left S1 and L21, so L12 completes a valid pair. With Cancel answering
        ' the confirmation, Done writes nothing, and AU200 was refused every time above.
        f.txtLocation.Text = "L12"
        Answer = DialogResult.Cancel
        f.btnDone.PerformClick()
        Assert.Empty(AuditCodes("AU2"))
    End Sub

    <Fact>
    Public Sub ADisposalStoresTheReasonsPCIDAndNeedsAKnownAsset()
        AddAsset("DI100", "S1", "L11")
        Dim f As frmDispose = Open(Of frmDispose)(Function(m) m.btnDispose)
        ' Queued before the click, since the timer hands each newly shown form the action at the
        ' head of Dialogs.
        Dialogs.Enqueue(PickAsset("DI100"))
        f.btnAssetNo.PerformClick()
        f.cbReason.Text = "Destroyed"
        f.btnSave.PerformClick()
        Assert.Equal("", f.txtAssetNo.Text)
        f.cbReason.Text = "None"
        f.txtAssetNo.Text = "DI100"
        PressKey(f, Keys.Enter)
        ' Destroyed is stored as ReasonID 2 and None as 1; CLng lets the values match the Long
        ' literals whatever integer type comes back.
        Assert.Equal({2L, 1L}, Rows("SELECT * FROM Dispose WHERE AssetNo = 'DI100' ORDER BY DisposeID").Cast(Of DataRow)().Select(Function(r) CLng(r("ReasonID"))))
        Assert.Empty(Messages)

        f.txtAssetNo.Text = ""
        f.btnSave.PerformClick()
        f.txtAssetNo.Text = "DI199"
        f.btnSave.PerformClick()
        Assert.Equal({"Asset Must Have an AssetNo", "Asset Must Exist"}, Messages)
        Assert.Empty(Rows("SELECT * FROM Dispose WHERE AssetNo = 'DI199'"))
    End Sub

    <Fact>
    Public Sub MaintenanceIsLoggedWithTheConditionsPCIDForAKnownAsset()
        AddAsset("MA100", "S1", "L11")
        Dim f As frmMaintenance = Open(Of frmMaintenance)(Function(m) m.btnMaintenance)
        Dialogs.Enqueue(PickAsset("MA100"))
        f.btnAssetNo.PerformClick()
        Assert.Equal("Desc MA100", f.txtDescription.Text)
        ' Condition index 1 is stored as ConditionID 2, and the employee lookup confirmed without
        ' a pick gives contact 1008.
        f.cbCondition.SelectedIndex = 1
        f.dtpCompletedOn.Value = Date.Today.AddDays(-2)
        f.cbCustEmp.Text = "Employee:"
        Dialogs.Enqueue(Sub(d) CType(d, frmEmployee).btnOK.PerformClick())
        f.btnCheckedOutTo.PerformClick()
        f.txtNotes.Text = "New battery"
        f.btnSave.PerformClick()
        Dim row As DataRow = Rows("SELECT * FROM Maintenance WHERE AssetNo = 'MA100'")(0)
        Assert.Equal({"2", "1008", "New battery"}, {row("ConditionID").ToString(), row("ContactCode"), row("MaintenanceNotes")})
        Assert.Equal(Date.Today.AddDays(-2), CDate(row("MaintenanceCompletedDate")))
        Assert.Empty(Messages)

        ' An unknown number sent with Enter is refused and logs nothing.
        f.txtAssetNo.Text = "MA199"
        PressKey(f, Keys.Enter)
        Assert.Equal({"Asset Does not exist."}, Messages)
        Assert.Empty(Rows("SELECT * FROM Maintenance WHERE AssetNo = 'MA199'"))
    End Sub
End Class
