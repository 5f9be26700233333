' Check out to a contact picked through the lookups, and check in.
Public Class LoanTests
    Inherits FormTest

    ''' <summary>
    ''' Returns the CheckOut rows of one asset, with the number pasted into the query.
    ''' </summary>
    Private Shared Function CheckOuts(ByVal assetNo As String) As DataRowCollection
        Return Rows("SELECT * FROM CheckOut WHERE AssetNo = '" & assetNo & "'")
    End Function

    <Fact>
    Public Sub AnAssetIsCheckedOutToAPickedEmployeeOrCompany()
        AddAsset("CO100", "S1", "L11")
        Dim f As frmCheckOut = Open(Of frmCheckOut)(Function(m) m.btnCheckOut)
        Assert.Equal("Employee:", f.cbCustEmp.Text)
        ' The employee lookup is confirmed without a pick, and the contact it returns is 1008.
        Dialogs.Enqueue(Sub(d) CType(d, frmEmployee).btnOK.PerformClick())
        f.btnCheckedOutTo.PerformClick()
        Assert.Equal("1008", f.txtContact.Text)
        f.txtAssetNo.Text = "CO100"
        ' The due date is three days ahead, within what T1 allows, so saving asks nothing.
        f.dtpDueDate.Value = Date.Today.AddDays(3)
        f.btnSave.PerformClick()
        Assert.Equal("1008", CheckOuts("CO100")(0)("ContactCode"))
        Assert.Equal(Date.Today.AddDays(3), CDate(CheckOuts("CO100")(0)("DueDate")))
        Assert.Equal("", f.txtAssetNo.Text)

        ' The second loan goes to a company contact through the other lookup, 1011, and is saved
        ' with Enter instead of the Save button.
        f.cbCustEmp.Text = "Company:"
        Dialogs.Enqueue(Sub(d) CType(d, frmCompanyEmployee).btnOK.PerformClick())
        f.btnCheckedOutTo.PerformClick()
        f.txtAssetNo.Text = "CO100"
        PressKey(f, Keys.Enter)
        Assert.Equal("1011", CheckOuts("CO100")(1)("ContactCode"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ALoanLongerThanTheTypesDaysAsksFirst()
        AddAsset("CO200", "S1", "L11")
        Dim f As frmCheckOut = Open(Of frmCheckOut)(Function(m) m.btnCheckOut)
        ' The type T1 that AddAsset gives is expected to allow ten whole days: ten passes without
        ' a question, and eleven asks.
        f.txtContact.Text = "1008"
        f.txtAssetNo.Text = "CO200"
        ' The days between now and the due date count whole days; a minute more keeps them whole.
        f.dtpDueDate.Value = Date.Now.AddDays(10).AddMinutes(1)
        f.btnSave.PerformClick()
        Assert.Empty(Messages)
        Assert.Equal(1, CheckOuts("CO200").Count)

        f.txtAssetNo.Text = "CO200"
        f.dtpDueDate.Value = Date.Now.AddDays(11).AddMinutes(1)
        ' Cancel keeps the loan unsaved and the number in the box, so the next Save with OK
        ' retries the same loan; both questions are recorded.
        Answer = DialogResult.Cancel
        f.btnSave.PerformClick()
        Assert.Equal(1, CheckOuts("CO200").Count)
        Assert.Equal("CO200", f.txtAssetNo.Text)
        Answer = DialogResult.OK
        f.btnSave.PerformClick()
        Assert.Equal(2, CheckOuts("CO200").Count)
        Assert.Equal(2, Messages.Count)
        Assert.All(Messages, Sub(m) Assert.Equal("This exceeds the normal Checkout for this Asset. Proceed?", m))
    End Sub

    <Fact>
    Public Sub ACheckOutIsRefusedWithoutAContactOrAKnownAsset()
        Dim f As frmCheckOut = Open(Of frmCheckOut)(Function(m) m.btnCheckOut)
        ' A missing contact, a missing number and the unknown CO399 are each refused with their
        ' own message and no row.
        For Each attempt As String() In {New String() {"", "CO300"}, New String() {"1008", ""}, New String() {"1008", "CO399"}}
            f.txtContact.Text = attempt(0)
            f.txtAssetNo.Text = attempt(1)
            f.btnSave.PerformClick()
        Next
        Assert.Equal({"Must Select a Person to check out to", "Must Select an Asset", "Must Select an Asset that exists"}, Messages)
        Assert.Empty(Rows("SELECT * FROM CheckOut WHERE AssetNo LIKE 'CO3%'"))
    End Sub

    <Fact>
    Public Sub AnAssetIsCheckedInAndShownAndAnEmptyOrUnknownOneRefused()
        AddAsset("CI100", "S1", "L11")
        Dim f As frmCheckIn = Open(Of frmCheckIn)(Function(m) m.btnCheckIn)
        Dialogs.Enqueue(PickAsset("CI100"))
        ' After the pick, Save records the check-in, and the grid on the form lists CI100.
        f.btnAssetNo.PerformClick()
        f.btnSave.PerformClick()
        Assert.Equal(1, Rows("SELECT * FROM CheckIn WHERE AssetNo = 'CI100'").Count)
        Assert.Contains(CType(f.dgCheckedIn.DataSource, DataTable).Rows.Cast(Of DataRow)(), Function(r) r("AssetNo") = "CI100")
        Assert.Empty(Messages)

        ' An empty number is refused through Save and an unknown one through Enter.
        f.txtAssetNo.Text = ""
        f.btnSave.PerformClick()
        f.txtAssetNo.Text = "CI199"
        PressKey(f, Keys.Enter)
        Assert.Equal({"Must Select an Asset", "Must Select an Asset that exists"}, Messages)
        Assert.Empty(Rows("SELECT * FROM CheckIn WHERE AssetNo = 'CI199'"))
    End Sub

    <Fact>
    Public Sub AContactBarcodeIsStoredAsItIsRead()
        ' Codes with a leading zero or a letter must keep their exact text: 0108, added with 1, is
        ' found by the employee query, and C0100, added with 0, by the other-company one.
        clsDatabaseFunctions.InsertContacts("0108", 1)
        clsDatabaseFunctions.InsertContacts("C0100", 0)
        Assert.Single(clsDatabaseFunctions.GetEmployeeDataSet("0108").Tables(0).Rows)
        Assert.Single(clsDatabaseFunctions.GetOtherCompanyEmployeeDataSet("C0100").Tables(0).Rows)
    End Sub
End Class
