' Creates a local SQL Server Compact database file on first run, builds a fixed set of tables in
' it and seeds them with starter rows. CreateDatabase is the entry point: only when the file is
' absent does it call SQLCECreateDatabase, then CreateTables, then CreateTestData. Each
' CreateTable routine checks the file and asks SQLCECheckTableExists before sending CREATE TABLE
' through SQLCEExecuteSQLStatement, so existing tables are skipped. The three module fields hold
' the shared path and connection string that every helper reads. Caught errors are shown in a
' message box and not rethrown, so callers carry on after a failure.
Imports System.IO
Imports System.Data.SqlServerCe

Module mdlSQLCE

    ''' <summary>
    ''' Copied from strDatabaseDirectory when the module is first used; because strings are
    ''' references, later reassigning that source variable does not change this field.
    ''' </summary>
    Public strSQLCEDatabaseDir As String = strDatabaseDirectory
    ''' <summary>
    ''' Full path of the database file; every existence check in this module tests this path,
    ''' whatever connection string a caller passes.
    ''' </summary>
    Public strSQLCEDatabase As String = strDatabaseFile
    ''' <summary>
    ''' Used directly by CreateDatabase, SQLCEReturnDataSet and the CreateTable routines; the other
    ''' helpers take a connection string as a parameter instead.
    ''' </summary>
    Public strConnectionStringCE As String = strConnectionString

    ''' <summary>
    ''' Runs the whole first-time setup; an existing file is left untouched, even if some of its
    ''' tables are missing.
    ''' </summary>
    Public Sub CreateDatabase()
        Try
            If File.Exists(strSQLCEDatabase) = False Then
                SQLCECreateDatabase(strSQLCEDatabaseDir, strSQLCEDatabase, strConnectionStringCE)
                ' Tables must exist before CreateTestData runs, because the seeding inserts rows
                ' into them.
                Call CreateTables()
                Call CreateTestData()

            End If
        Catch sqlexception As SqlCeException
            ' Only SqlCeException is handled here; the helpers called above catch their own
            ' errors, so this handler mostly sees nothing.
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub

    ''' <summary>
    ''' strPath is the directory to create and strNameAndPath the file to test; the engine itself
    ''' creates whatever file the connection string names, so both must describe the same file.
    ''' </summary>
    Public Sub SQLCECreateDatabase(ByVal strPath As String, ByVal strNameAndPath As String, ByVal strConnectionStringCE As String)

        Try
            ' Repeats the caller's existence test so this routine can also be called on its own
            ' without failing on an existing file.
            If File.Exists(strNameAndPath) = True Then
                Exit Sub
            End If
            ' Creates any missing parent folders and does nothing when the directory already
            ' exists.
            Directory.CreateDirectory(strPath)

            Dim engine As SqlCeEngine = New SqlCeEngine(strConnectionStringCE)
            engine.CreateDatabase()
            engine.Dispose()

        Catch sqlexception As SqlCeException

            MessageBox.Show(sqlexception.Message)

        Catch exception As System.Exception
            ' Catches everything else, such as an IO error from CreateDirectory when the path is
            ' invalid or not writable.
            MessageBox.Show(exception.Message)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Asks the engine's INFORMATION_SCHEMA.TABLES catalogue whether a table with this exact name
    ''' exists. It returns True only when exactly one row matches, and False when the database file
    ''' is missing or a SqlCeException occurs.
    ''' </summary>
    Public Function SQLCECheckTableExists(ByVal strTableName As String, ByVal strConnectionStringCE As String) As Boolean
        Dim dsTable As New DataSet("dsTable")
        Dim rowCount As Integer
        Dim blnTableExist As Boolean

        Try
            ' Starts as False so that a missing file or a caught error both report "no table".
            blnTableExist = False
            ' Check database has been created
            If File.Exists(strSQLCEDatabase) = True Then

                Dim connection As New SqlCeConnection(strConnectionStringCE)
                connection.Open()

                Dim strSQL As String

                ' The table name is bound as the @TableName parameter rather than pasted into the
                ' text.
                strSQL = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @TableName"
                Dim mySqlCeDataAdapter As New SqlCeDataAdapter(strSQL, connection)
                ' A Nothing name is sent as an empty string, which matches none of the table names
                ' created in this module, so the result is False.
                mySqlCeDataAdapter.SelectCommand.Parameters.Add(New SqlCeParameter("@TableName", If(strTableName, String.Empty)))
                mySqlCeDataAdapter.Fill(dsTable, "dsTable")
                rowCount = dsTable.Tables("dsTable").Rows.Count
                ' Example: after CreateTableAsset has run, checking "Asset" fills one row,
                ' rowCount is 1 and the result is True.
                If rowCount = 1 Then
                    blnTableExist = True
                End If

                connection.Close()
                connection.Dispose()
                mySqlCeDataAdapter.Dispose()

            End If

        Catch sqlexception As SqlCeException

            MessageBox.Show(sqlexception.Message)
        Finally

        End Try
        ' Reached on every path, including after a caught exception, so callers always get a
        ' Boolean.
        Return (blnTableExist)
    End Function

    ''' <summary>
    ''' Removes every row from the named table but keeps its definition; does nothing when
    ''' SQLCECheckTableExists reports the table missing.
    ''' </summary>
    Public Sub SQLCEDeleteTableRecords(ByVal strTableName As String, ByVal strConnectionStringCE As String)
        Dim connection As New SqlCeConnection(strConnectionStringCE)
        Try
            If SQLCECheckTableExists(strTableName, strConnectionStringCE) Then
                Dim command As SqlCeCommand
                ' The name is joined into the statement text because a table name cannot be passed
                ' as a SQL parameter; it must be a bare table name.
                Dim strSQL As String = "DELETE " + strTableName

                connection.Open()

                command = New SqlCeCommand(strSQL, connection)
                command.ExecuteNonQuery()
                command.Dispose()
                connection.Close()

            End If

        Catch sqlexception As SqlCeException

            MessageBox.Show(sqlexception.Message)

        Finally
            ' Runs on every path, including the one where the table was missing and the connection
            ' was never opened.
            connection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Drops the named table only when both the file and the table exist; otherwise it returns
    ''' without doing anything.
    ''' </summary>
    Public Sub SQLCEDropTable(ByVal strTable As String, ByVal strConnectionStringCE As String)
        Try

            ' Check database has been created
            If File.Exists(strSQLCEDatabase) = True And mdlSQLCE.SQLCECheckTableExists(strTable, strConnectionStringCE) = True Then

                ' Drop the table
                If SQLCECheckTableExists(strTable, strConnectionStringCE) Then

                    Dim strSQL As String

                    ' The connection is opened only after the table is confirmed, so a missing
                    ' table never opens a connection.
                    Dim sqlce_conn As New SqlCeConnection(strConnectionStringCE)
                    sqlce_conn.Open()

                    ' As in SQLCEDeleteTableRecords, the table name is concatenated into the text
                    ' and must be a bare identifier.
                    strSQL = "DROP TABLE " + strTable

                    Dim sqlCommand As SqlCeCommand

                    sqlCommand = New SqlCeCommand(strSQL, sqlce_conn)
                    sqlCommand.CommandType = CommandType.Text
                    sqlCommand.ExecuteNonQuery()
                    sqlCommand.Dispose()
                    sqlce_conn.Close()
                    sqlce_conn.Dispose()

                End If

            End If

        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Runs one statement that returns no rows, such as CREATE TABLE, and silently does nothing
    ''' when the database file is absent.
    ''' </summary>
    Public Sub SQLCEExecuteSQLStatement(ByVal strSQL As String, ByVal strConnectionStringCE As String)
        Dim myCEConnection As SqlCeConnection = Nothing
        Dim sqlCommand As SqlCeCommand = Nothing
        Try
            ' Checks the module's file path, not the file named by the strConnectionStringCE
            ' argument.
            If File.Exists(strSQLCEDatabase) = True Then

                myCEConnection = New SqlCeConnection(strConnectionStringCE)
                myCEConnection.Open()

                sqlCommand = New SqlCeCommand(strSQL, myCEConnection)
                sqlCommand.CommandType = CommandType.Text
                sqlCommand.ExecuteNonQuery()
                sqlCommand.Dispose()
                myCEConnection.Close()
                myCEConnection.Dispose()
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        Finally
            ' Covers the case where Open or ExecuteNonQuery throws before the explicit disposal
            ' above; after a success the objects are disposed a second time here.
            If sqlCommand IsNot Nothing Then sqlCommand.Dispose()
            If myCEConnection IsNot Nothing Then myCEConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a query against the module connection string and returns its rows. On any exception it
    ''' shows the message and returns Nothing. Unlike the other helpers it makes no file-existence
    ''' check.
    ''' </summary>
    Public Function SQLCEReturnDataSet(ByVal strSQL As String) As DataSet
        Dim dsReturn As DataSet = Nothing
        Dim dsTemp As New DataSet
        Dim mySqlCeConnection As SqlCeConnection = Nothing

        Try
            mySqlCeConnection = New SqlCeConnection(strConnectionStringCE)
            Dim mySqlCeDataAdapter As SqlCeDataAdapter

            mySqlCeConnection.Open()

            mySqlCeDataAdapter = New SqlCeDataAdapter(strSQL, mySqlCeConnection)
            ' Fill without a table name puts the first result into a table named "Table".
            mySqlCeDataAdapter.Fill(dsTemp)

            mySqlCeConnection.Close()
            mySqlCeConnection.Dispose()
            ' dsReturn is assigned only after Fill succeeds, so a failure anywhere above leaves it
            ' Nothing.
            dsReturn = dsTemp
        Catch exception As System.Exception
            MessageBox.Show(exception.Message)
        Finally
            dsTemp.Dispose()
            If mySqlCeConnection IsNot Nothing Then mySqlCeConnection.Dispose()
        End Try
        Return dsReturn
    End Function

    ''' <summary>
    ''' Seeds starter rows through clsDatabaseFunctions; the first exception stops all remaining
    ''' inserts, and rows already inserted stay in place.
    ''' </summary>
    Public Sub CreateTestData()
        'Create test data
        Try
            ' Sites are inserted first; each InsertLocation call below passes one of these site
            ' codes, "S1" or "S2", as its first argument.
            clsDatabaseFunctions.InsertSite("S1")
            clsDatabaseFunctions.InsertSite("S2")
            clsDatabaseFunctions.InsertLocation("S1", "L11")
            clsDatabaseFunctions.InsertLocation("S1", "L12")
            clsDatabaseFunctions.InsertLocation("S2", "L21")
            clsDatabaseFunctions.InsertLocation("S2", "L22")

            Call clsDatabaseFunctions.InsertAssetType("T1", "Mobile Device", 0, 1, "SN567", "10")
            clsDatabaseFunctions.InsertDepartment("D1")
            clsDatabaseFunctions.InsertDepartment("D2")
            clsDatabaseFunctions.InsertContacts("1008", 1)
            clsDatabaseFunctions.InsertContacts("1011", 0)
            ' Two reasons share the first argument 2; since ReasonPCID has no unique constraint,
            ' both rows are stored.
            clsDatabaseFunctions.InsertReason(1, "None")
            clsDatabaseFunctions.InsertReason(2, "Stolen")
            clsDatabaseFunctions.InsertReason(2, "Destroyed")
            clsDatabaseFunctions.InsertCondition(1, "Good")
            clsDatabaseFunctions.InsertCondition(2, "Bad")
            clsDatabaseFunctions.InsertCategory(1, "Peace")
            clsDatabaseFunctions.InsertUsers(1, "admin", "admin")
        Catch ex As Exception
            MessageBox.Show("Error CreateTestData " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates each table in turn; none of the CREATE statements declares a foreign key, so the
    ''' order creates no dependency between tables, and each routine skips a table that already
    ''' exists.
    ''' </summary>
    Public Sub CreateTables()
        CreateTableLocation()
        CreateTableReason()
        CreateTableCondition()
        CreateTableSite()
        CreateTableDepartment()
        CreateTableCategory()
        CreateTableDepreciationClass()
        CreateTableAssetType()
        CreateTableAsset()
        CreateTableContacts()
        CreateTableUser()
        CreateTableNewLocation()
        CreateTableMove()
        CreateTableEditAsset()
        CreateTableDispose()
        CreateTableCheckOut()
        CreateTableCheckIn()
        CreateTableAudit()
        CreateTableMaintenance()
        CreateTableNewAssetType()

    End Sub
    ''' <summary>
    ''' Each CreateTable routine follows the same pattern: check the file, check the table name,
    ''' then run CREATE TABLE through SQLCEExecuteSQLStatement. The name checked must match the name
    ''' created, or a second run would try to create the table again.
    ''' </summary>
    Public Sub CreateTableLocation()
        'Location Table
        'ID as PK
        'Location and Site barcodes
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Location", strConnectionStringCE) Then
                    ' IDENTITY(1,1) makes the key start at 1 and rise by 1 per insert, so the four
                    ' seeded locations get LocationCEID values 1 to 4 in insert order.
                    Dim strSQL As String = "CREATE TABLE Location " _
                        + "(LocationCEID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "LocationBarcode NVARCHAR(50) ," _
                         + "SiteBarcode NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlcexception As SqlCeException
            MessageBox.Show(sqlcexception.Message)
        End Try
    End Sub
    Public Sub CreateTableReason()
        'Reason Table
        'ID as PK
        'ReasonID from PC
        'Reason Description
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Reason", strConnectionStringCE) Then
                    ' ReasonID is generated by the engine, while ReasonPCID stores the number the
                    ' caller supplies; for example, InsertReason(2, "Stolen") stores 2 in
                    ' ReasonPCID, not in ReasonID.
                    Dim strSQL As String = "CREATE TABLE Reason " _
                        + "(ReasonID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "ReasonPCID INT," _
                          + "ReasonDescription NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlcexception As SqlCeException
            MessageBox.Show(sqlcexception.Message)
        End Try
    End Sub
    Public Sub CreateTableCondition()
        'Condition Table
        'ID as PK
        'ConditionID from PC
        'Condition Description
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Condition", strConnectionStringCE) Then
                    ' Same split as Reason: ConditionID is generated, and ConditionPCID holds the
                    ' caller's number.
                    Dim strSQL As String = "CREATE TABLE Condition " _
                        + "(ConditionID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "ConditionPCID INT," _
                        + "ConditionDescription NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableSite()
        'Site Table

        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Site", strConnectionStringCE) Then
                    ' Holds only the site code; the Location table repeats this code in its own
                    ' SiteBarcode column instead of storing SiteID.
                    Dim strSQL As String = "CREATE TABLE Site " _
                        + "(SiteID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "SiteBarcode NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableDepartment()
        'Department Table
        'ID as PK
        'Department code/name
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Department", strConnectionStringCE) Then
                    ' Departments are identified by code text such as "D1", which Asset stores in
                    ' DepartmentCode.
                    Dim strSQL As String = "CREATE TABLE Department " _
                        + "(DepartmentID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "DepartmentBarcode NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try

    End Sub
    Public Sub CreateTableCategory()
        'Category Table
        'ID as PK
        'CategoryID from PC
        'Category Description

        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Category", strConnectionStringCE) Then
                    ' CategoryPCID holds the caller's number; AssetType.CategoryID is a plain INT
                    ' with no constraint tying it to either column here.
                    Dim strSQL As String = "CREATE TABLE Category " _
                        + "(CategoryID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "CategoryPCID INT," _
                        + "CategoryDescription NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableDepreciationClass()
        'DepreciationClass Table
        'ID as PK
        'DepreciationClassID from PC
        'Depr. Description
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("DepreciationClass", strConnectionStringCE) Then
                    ' Same generated-key and caller-number split as Reason and Condition.
                    Dim strSQL As String = "CREATE TABLE DepreciationClass " _
                        + "(DepreciationClassID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "DepreciationClassPCID INT," _
                        + "DepreciationClassDescription NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try

    End Sub
    Public Sub CreateTableAssetType()
        'AssetType Table
        'ID as PK
        'Asset Code from PC
        'Asset Description from PC
        'DepreciationClassID from PC
        'CategoryID from PC
        'Serial No
        'CO Duration
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("AssetType", strConnectionStringCE) Then
                    ' The column is spelled DeprecationClassID here, so queries against AssetType
                    ' must use that spelling rather than the DepreciationClass table's column
                    ' name. CODuration is text, so the seeded value "10" is stored as a string.
                    Dim strSQL As String = "CREATE TABLE AssetType " _
                        + "(AssetTypeID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetTypeBarcode NVARCHAR(50)," _
                        + "AssetTypeDescription NVARCHAR(50)," _
                        + "DeprecationClassID INT ," _
                        + "CategoryID INT," _
                        + "SerialNo NVARCHAR(50)," _
                        + "CODuration NVARCHAR(50) )"

                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableAsset()
        'Asset 
        'ID as PK
        'Asset No
        'Asset Type Code
        'SiteCode
        'LocationCode 
        'Description
        'Serial No
        'Department Code

        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Asset", strConnectionStringCE) Then
                    ' Asset refers to types, sites, locations and departments by code strings
                    ' rather than by the generated IDs of those tables.
                    Dim strSQL As String = "CREATE TABLE Asset " _
                        + "(AssetID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetNo NVARCHAR(50)," _
                        + "AssetTypeCode NVARCHAR(50)," _
                        + "SiteCode NVARCHAR(50)," _
                        + "LocationCode NVARCHAR(50)," _
                        + "Description NVARCHAR(50)," _
                         + "SerialNo NVARCHAR(50)," _
                         + "DepartmentCode NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub

    Public Sub CreateTableContacts()
        'Contacts Table
        'ID as PK
        'IsEmployee
        'Barcode
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Contacts", strConnectionStringCE) Then
                    ' ContactIsEmployee is a plain INT; the seed data stores 1 and 0 in it.
                    Dim strSQL As String = "CREATE TABLE Contacts " _
                        + "(ContactsID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "ContactIsEmployee INT," _
                        + "ContactBarcode NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableUser()
        'Users Table
        'ID as PK
        'UserID from PC
        'Password
        'UserName

        Try
            If File.Exists(strSQLCEDatabase) = True Then
                ' The method is named CreateTableUser, but the table it checks and creates is
                ' Users; the name in the check and the name in the statement match.
                If Not SQLCECheckTableExists("Users", strConnectionStringCE) Then
                    Dim strSQL As String = "CREATE TABLE Users " _
                        + "(UsersID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "PCUserID INT ," _
                        + "UsersPassword NVARCHAR(50) ," _
                        + "UsersUserName NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub

    Public Sub CreateTableNewLocation()
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("NewLocation", strConnectionStringCE) Then
                    ' Stores the same code pair as Location, but under the column names
                    ' LocationCode and SiteCode.
                    Dim strSQL As String = "CREATE TABLE NewLocation " _
                        + "(LocationID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "LocationCode NVARCHAR(50)," _
                        + "SiteCode NVARCHAR(50))"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub

    Public Sub CreateTableMove()
        'Move Table
        'ID
        'AssetNo
        'SiteName
        'LocationName

        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Move", strConnectionStringCE) Then
                    ' Move stores SiteName and LocationName text, not codes or IDs.
                    Dim strSQL As String = "CREATE TABLE Move " _
                        + "(MoveID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetNo NVARCHAR(50)," _
                        + "SiteName NVARCHAR(50)," _
                        + "LocationName NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableEditAsset()
        'EditAsset Table
        'ID as PK
        'AssetNo
        'UserID
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("EditAsset", strConnectionStringCE) Then
                    ' UserID is NVARCHAR here, while Users.PCUserID is INT, so any comparison
                    ' between them needs a conversion.
                    Dim strSQL As String = "CREATE TABLE EditAsset " _
                        + "(EditAssetID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetNo NVARCHAR(50)," _
                        + "UserID NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub

    Public Sub CreateTableDispose()
        'Dispose Table
        'ID 
        'AssetNo
        'ReasonID
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Dispose", strConnectionStringCE) Then
                    ' ReasonID is an integer; no constraint decides whether it holds a Reason
                    ' table ID or a ReasonPCID value.
                    Dim strSQL As String = "CREATE TABLE Dispose " _
                        + "(DisposeID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetNo NVARCHAR(50)," _
                        + "ReasonID INT )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableCheckOut()
        'CheckOut Table
        'ID 
        'AssetNo
        'ContactCode
        'DueDate
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("CheckOut", strConnectionStringCE) Then
                    ' DueDate is text, so sorting and comparison are by characters, and the date
                    ' format is whatever the writer stores.
                    Dim strSQL As String = "CREATE TABLE CheckOut " _
                        + "(CheckOutID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetNo NVARCHAR(50)," _
                        + "ContactCode NVARCHAR(50)," _
                        + "DueDate NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableCheckIn()
        'CheckIn Table
        'ID 
        'AssetNo

        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("CheckIn", strConnectionStringCE) Then
                    ' Holds only the asset number; the generated CheckInID keeps the order of
                    ' inserts.
                    Dim strSQL As String = "CREATE TABLE CheckIn " _
                        + "(CheckInID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetNo NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableAudit()
        'Audit Table
        'ID 
        'AssetNo
        'AuditTypeID - 1 audited
        '            - 2 scanned
        '            - 3 scanned not audited
        'SiteCode
        'LocationCode
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Audit", strConnectionStringCE) Then
                    ' No CHECK constraint limits AuditTypeID, so values outside the listed three
                    ' are still stored.
                    Dim strSQL As String = "CREATE TABLE Audit " _
                        + "(AuditID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetNo NVARCHAR(50)," _
                        + "AuditTypeID INT," _
                        + "SiteCode NVARCHAR(50)," _
                        + "LocationCode NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub
    Public Sub CreateTableMaintenance()
        'Maintenance Table
        'ID 
        'AssetNo 
        'Maintenance Notes 
        'MaintenanceCompletedDate
        'ConditionID
        'ContactCode
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("Maintenance", strConnectionStringCE) Then
                    ' Notes are limited to 50 characters by the column definition, and the
                    ' completed date is stored as text like DueDate.
                    Dim strSQL As String = "CREATE TABLE Maintenance " _
                        + "(MaintenanceID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetNo NVARCHAR(50)," _
                        + "MaintenanceNotes NVARCHAR(50)," _
                        + "MaintenanceCompletedDate NVARCHAR(50)," _
                        + "ConditionID INT," _
                        + "ContactCode NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub

    Public Sub CreateTableNewAssetType()
        'New AssetType Table
        'ID as PK
        'AssetTypeCode
        Try
            If File.Exists(strSQLCEDatabase) = True Then
                If Not SQLCECheckTableExists("NewAssetType", strConnectionStringCE) Then
                    ' Holds only a type code, with a generated key like every other table in this
                    ' module.
                    Dim strSQL As String = "CREATE TABLE NewAssetType " _
                        + "(NewAssetTypeID INT IDENTITY(1,1) PRIMARY KEY," _
                        + "AssetTypeCode NVARCHAR(50) )"
                    SQLCEExecuteSQLStatement(strSQL, strConnectionStringCE)
                End If
            End If
        Catch sqlexception As SqlCeException
            MessageBox.Show(sqlexception.Message)
        End Try
    End Sub


End Module
