Imports System.IO
Imports System.Linq

' First start and the SQL Server CE replacement, through mdlSQLCE and clsDatabaseFunctions.
Public Class StartTests
    Inherits FormTest

    ''' <summary>
    ''' Twenty table names, used both for the existence check and for the row counts; the test also
    ''' expects the database to hold exactly these tables.
    ''' </summary>
    Private Shared ReadOnly Tables As String() = {"Location", "Reason", "Condition", "Site", "Department", "Category",
        "DepreciationClass", "AssetType", "Asset", "Contacts", "Users", "NewLocation", "Move", "EditAsset", "Dispose",
        "CheckOut", "CheckIn", "Audit", "Maintenance", "NewAssetType"}

    ''' <summary>
    ''' The counts come back in the order of Tables, so two snapshots can be compared position by
    ''' position.
    ''' </summary>
    Private Shared Function Counts() As Integer()
        Return Tables.Select(Function(t) Rows("SELECT * FROM " & t).Count).ToArray()
    End Function

    <Fact>
    Public Sub FirstStartMakesTheDatabaseWithSampleRowsAndALaterStartKeepsIt()
        Assert.True(File.Exists(Path.Combine(DatabaseFolder, "Data", "MobileAsset.sdf")))
        Assert.All(Tables, Sub(t) Assert.True(mdlSQLCE.SQLCECheckTableExists(t, mdlSQLCE.strConnectionStringCE), t))
        ' The two sample sites must carry the ids 1 and 2.
        Assert.Equal({"1 S1", "2 S2"}, Rows("SELECT * FROM Site").Cast(Of DataRow).Select(Function(r) r("SiteID") & " " & r("SiteBarcode")))
        ' The filter on LocationCEID keeps only the first four ids, the sample locations.
        Assert.Equal({"S1 L11", "S1 L12", "S2 L21", "S2 L22"}, Rows("SELECT * FROM Location WHERE LocationCEID <= 4").Cast(Of DataRow).Select(Function(r) r("SiteBarcode") & " " & r("LocationBarcode")))
        ' CODuration is compared as the string "10".
        Assert.Equal("10", clsDatabaseFunctions.GetAssetTypeDataSet("T1").Tables(0).Rows(0)("CODuration"))
        Assert.Equal("1008", clsDatabaseFunctions.GetEmployeeDataSet("").Tables(0).Rows(0)("ContactBarcode"))
        Assert.Equal("1011", clsDatabaseFunctions.GetOtherCompanyEmployeeDataSet("").Tables(0).Rows(0)("ContactBarcode"))
        Assert.Equal(3, clsDatabaseFunctions.GetReasonDataSet("").Tables(0).Rows.Count)
        Assert.Equal(2, clsDatabaseFunctions.GetConditionDataSet().Tables(0).Rows.Count)
        Assert.Equal("admin", clsDatabaseFunctions.GetUserDataSet().Tables(0).Rows(0)("UsersUserName"))

        Dim before As Integer() = Counts()
        ' Running the create steps again must not change any row count, so an existing database is
        ' kept as it is.
        mdlSQLCE.CreateDatabase()
        mdlSQLCE.CreateTables()
        Assert.Equal(before, Counts())
        ' The schema count must equal the list length, so no table beyond the listed ones is
        ' created.
        Assert.Equal(Tables.Length, Rows("SELECT * FROM INFORMATION_SCHEMA.TABLES").Count)
    End Sub

    <Fact>
    Public Sub DeleteTableRecordsEmptiesATableAndAFailureIsShown()
        clsDatabaseFunctions.InsertDepreciationClass(7, "Straight line")
        ' The row is found by a part of its name and keeps the id 7 that was passed in.
        Assert.Equal(7L, clsDatabaseFunctions.GetDepreciationClassDataSet("Straight").Tables(0).Rows(0)("DepreciationClassPCID"))
        mdlSQLCE.SQLCEDeleteTableRecords("DepreciationClass", mdlSQLCE.strConnectionStringCE)
        Assert.Empty(clsDatabaseFunctions.GetDepreciationClassDataSet("").Tables(0).Rows)

        ' A statement against a missing table shows one message containing "no such table" instead
        ' of throwing.
        mdlSQLCE.SQLCEExecuteSQLStatement("INSERT INTO Nowhere (A) VALUES (1)", mdlSQLCE.strConnectionStringCE)
        Assert.Contains("no such table", Assert.Single(Messages))
    End Sub

    <Fact>
    Public Sub AnUnreadableDatabaseIsReportedWithoutACrash()
        AddAsset("UR100", "S1", "L11")
        ' The real connection string is kept so the Finally block can restore it for the rest of
        ' the run.
        Dim saved As String = mdlSQLCE.strConnectionStringCE
        Dim breakDatabase As Action = Sub() mdlSQLCE.strConnectionStringCE = "Data Source=Data/Missing.sdf"
        Try
            breakDatabase()
            ' With the file missing, every lookup returns False, or 0 for the day count, instead
            ' of throwing.
            Assert.False(clsDatabaseFunctions.SiteExists("S1"))
            Assert.False(clsDatabaseFunctions.LocationExists("S1", "L11"))
            Assert.False(clsDatabaseFunctions.AssetTypeExists("T1"))
            Assert.False(clsDatabaseFunctions.AssetExists("UR100"))
            Assert.Equal(0, clsDatabaseFunctions.AssetGetNumberOfDays("UR100"))
            mdlSQLCE.strConnectionStringCE = saved

            Dim audit As frmAudit = Open(Of frmAudit)(Function(m) m.btnAudit)
            audit.txtSite.Text = "S1"
            ' The connection breaks only once the location picker is open; the chosen location
            ' must still reach the form.
            Dialogs.Enqueue(Sub(d)
                                breakDatabase()
                                PickLocation("L11")(d)
                            End Sub)
            audit.btnLocation.PerformClick()
            Assert.Equal("L11", audit.txtLocation.Text)
            mdlSQLCE.strConnectionStringCE = saved
            ' Here the connection breaks after the asset is picked, and the picked number must
            ' still be shown.
            Dialogs.Enqueue(Sub(d)
                                PickAsset("UR100")(d)
                                breakDatabase()
                            End Sub)
            audit.btnAssetNo.PerformClick()
            Assert.Equal("UR100", audit.txtAssetNo.Text)
        Finally
            mdlSQLCE.strConnectionStringCE = saved
        End Try
    End Sub
End Class
