Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Drawing

''' <summary>
''' All members are Shared, so the class is used without an instance; it keeps no state of its own
''' and reads gUserID and strConnectionString, which are declared elsewhere.
''' </summary>
Public Class clsDatabaseFunctions

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a '...' literal, both in SQL text and
    ''' in DataTable.Select filters, which use the same escape; it's becomes it''s. Nothing else is
    ''' changed, so % and _ in a value still act as wildcards inside the LIKE patterns below.
    ''' </summary>
    Friend Shared Function SqlText(ByVal strValue As String) As String
        Return Replace(strValue, "'", "''")
    End Function

#Region " Misc "

    ''' <summary>
    ''' Runs the broad contains-match from GetSiteDataSet, then keeps only rows whose SiteBarcode
    ''' equals strSite exactly; for strSite "S1" the query may return S1 and S10, but only S1
    ''' survives the Select, so True needs an exact match. DataTable.Select ignores case unless the
    ''' table's CaseSensitive is set.
    ''' </summary>
    Public Shared Function SiteExists(ByVal strSite As String) As Boolean
        Dim DS As DataSet
        Dim blnResult As Boolean = False
        Try
            ' GetSiteDataSet returns Object, hence the cast; if that query failed it returns
            ' Nothing, the next line throws, and the Catch shows a second message and leaves the
            ' result False.
            DS = CType(GetSiteDataSet(strSite), DataSet)
            If DS.Tables(0).Select("SiteBarcode = '" & SqlText(strSite) & "'").Length >= 1 Then
                blnResult = True
            Else
                blnResult = False
            End If
        Catch ex As Exception
            MessageBox.Show("Error SiteExists :" & ex.Message)
        Finally
            ' Runs after an error as well; the Nothing test covers a fetch that never produced a
            ' DataSet.
            If DS IsNot Nothing Then DS.Dispose()
        End Try

        Return blnResult

    End Function

    ''' <summary>
    ''' Same two-stage check as SiteExists, but the site and the location must both match exactly in
    ''' one row; a location barcode that exists only under another site gives False.
    ''' </summary>
    Public Shared Function LocationExists(ByVal strSite As String, ByVal strLocation As String) As Boolean
        Dim DS As DataSet
        Dim blnResult As Boolean = False
        Try
            DS = CType(GetLocationDataSet(strSite, strLocation), DataSet)
            If DS.Tables(0).Select("SiteBarcode = '" & SqlText(strSite) & "' AND LocationBarcode = '" & SqlText(strLocation) & "'").Length >= 1 Then
                blnResult = True
            Else
                blnResult = False
            End If
        Catch ex As Exception
            MessageBox.Show("Error LocationExists :" & ex.Message)
        Finally
            If DS IsNot Nothing Then DS.Dispose()
        End Try

        Return blnResult

    End Function

    ''' <summary>
    ''' Exact check on AssetTypeBarcode after GetAssetTypeDataSet's contains-match, which may also
    ''' return longer codes that contain this one.
    ''' </summary>
    Public Shared Function AssetTypeExists(ByVal strTypeBarcode As String) As Boolean
        Dim DS As DataSet
        Dim blnResult As Boolean = False
        Try
            DS = CType(GetAssetTypeDataSet(strTypeBarcode), DataSet)
            If DS.Tables(0).Select("AssetTypeBarcode = '" & SqlText(strTypeBarcode) & "'").Length >= 1 Then
                blnResult = True
            Else
                blnResult = False
            End If
        Catch ex As Exception
            MessageBox.Show("Error AssetTypeExists :" & ex.Message)
        Finally
            If DS IsNot Nothing Then DS.Dispose()
        End Try

        Return blnResult

    End Function

    ''' <summary>
    ''' GetAssetDataSet only matches asset numbers that end with strAssetNo, so for "123" it may
    ''' fetch A123 and 0123; the Select then requires AssetNo to equal "123" exactly.
    ''' </summary>
    Public Shared Function AssetExists(ByVal strAssetNo As String) As Boolean
        Dim DS As DataSet
        Dim blnResult As Boolean = False
        Try
            DS = CType(GetAssetDataSet(strAssetNo), DataSet)
            If DS.Tables(0).Select("AssetNo = '" & SqlText(strAssetNo) & "'").Length >= 1 Then
                blnResult = True
            Else
                blnResult = False
            End If
        Catch ex As Exception
            MessageBox.Show("Error AssetExists :" & ex.Message)
        Finally
            If DS IsNot Nothing Then DS.Dispose()
        End Try

        Return blnResult

    End Function

    ''' <summary>
    ''' Returns only AssetID, AssetNo and Description. The asset number is an ends-with match, while
    ''' site and location are contains matches. An empty site or location turns its pattern into
    ''' '%%', which accepts every non-null value, so the filter then narrows by asset number alone.
    ''' Returns Nothing if the query throws.
    ''' </summary>
    Public Shared Function GetAssetSiteLocationDataSet(ByVal strAssetNo As String, ByVal strSiteCode As String, ByVal strLocationCode As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT AssetID,AssetNo,Description From Asset WHERE AssetNo LIKE '%" & SqlText(strAssetNo) & "' AND SiteCode LIKE '%" & SqlText(strSiteCode) & "%' AND LocationCode LIKE '%" & SqlText(strLocationCode) & "%'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetAssetDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Returns all Asset columns for asset numbers ending in strAssetNo, because the pattern is
    ''' '%value' with no trailing %. An empty strAssetNo matches every non-null AssetNo. AssetExists
    ''' and AssetGetNumberOfDays rely on this wide match and filter it down themselves.
    ''' </summary>
    Public Shared Function GetAssetDataSet(ByVal strAssetNo As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Asset WHERE AssetNo LIKE '%" & SqlText(strAssetNo) & "'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetAssetDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Matches on any part of the description text rather than on a code, so several classes can
    ''' come back.
    ''' </summary>
    Public Shared Function GetDepreciationClassDataSet(ByVal strDepreciationClassDescription As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From DepreciationClass WHERE DepreciationClassDescription LIKE '%" & SqlText(strDepreciationClassDescription) & "%'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetSiteDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Contains-match on SiteBarCode; callers such as SiteExists narrow the result to an exact
    ''' barcode.
    ''' </summary>
    Public Shared Function GetSiteDataSet(ByVal strSiteCode As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Site WHERE SiteBarCode LIKE '%" & SqlText(strSiteCode) & "%'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetSiteDataSet :" & ex.Message)
        End Try

        Return DS

    End Function
    ''' <summary>
    ''' Unfiltered read of every Users row, which CheckCredentials scans in memory.
    ''' </summary>
    Public Shared Function GetUserDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Users "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetSiteDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Compares name and password in memory against each Users row rather than filtering in SQL.
    ''' The loop does not stop at a hit, and And evaluates both sides for each row; if several rows
    ''' match, gUserID ends up holding the PCUserID of the last one. When no row matches, gUserID is
    ''' left unchanged and keeps any earlier value.
    ''' </summary>
    Public Shared Function CheckCredentials(ByVal strUserName As String, ByVal strPassword As String) As Boolean
        Dim DS As DataSet
        Dim DR As DataRow
        Dim blnResult As Boolean = False
        Try
            DS = CType(GetUserDataSet(), DataSet)
            For Each DR In DS.Tables(0).Rows
                If DR.Item("UsersUserName") = strUserName And DR.Item("UsersPassword") = strPassword Then
                    blnResult = True
                    ' This shared value is what the one-argument InsertEditAsset writes, so a
                    ' successful login must come before asset inserts and updates for their
                    ' EditAsset rows to name this user.
                    gUserID = DR.Item("PCUserID")
                End If
            Next

        Catch ex As Exception
            MessageBox.Show("Error CheckCredentials :" & ex.Message)
        End Try

        Return blnResult

    End Function

    ''' <summary>
    ''' Site and location are both contains matches, so LocationExists re-checks the exact pair.
    ''' </summary>
    Public Shared Function GetLocationDataSet(ByVal strSiteCode As String, ByVal strLocationCode As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Location WHERE SiteBarCode LIKE '%" & SqlText(strSiteCode) & "%' AND LocationBarCode LIKE '%" & SqlText(strLocationCode) & "%' "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetLocationDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Employees are contacts stored with ContactIsEmployee = 1, as written by InsertContacts.
    ''' </summary>
    Public Shared Function GetEmployeeDataSet(ByVal strContactCode As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Contacts WHERE ContactBarcode LIKE '%" & SqlText(strContactCode) & "%' AND ContactIsEmployee = 1 "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetEmployeeDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Mirror of GetEmployeeDataSet for contacts flagged 0, so a contact whose flag is 0 or 1
    ''' appears in exactly one of the two lists.
    ''' </summary>
    Public Shared Function GetOtherCompanyEmployeeDataSet(ByVal strContactCode As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Contacts WHERE ContactBarcode LIKE '%" & SqlText(strContactCode) & "%' AND ContactIsEmployee = 0 "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetOtherCompanyEmployeeDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Contains-match on the description; an empty string returns every reason with a non-null
    ''' description.
    ''' </summary>
    Public Shared Function GetReasonDataSet(ByVal strDescription As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Reason WHERE ReasonDescription LIKE '%" & SqlText(strDescription) & "%'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetReasonDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Whole-table read with no filter; the rows carry the IDs written by InsertCategory.
    ''' </summary>
    Public Shared Function GetCategoryDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Category "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetCategoryDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Whole-table read with no filter; the rows carry the IDs written by InsertCondition.
    ''' </summary>
    Public Shared Function GetConditionDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Condition "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetConditionDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    Public Shared Function GetAssetTypeDataSet(ByVal strAssetTypeBarcode As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From AssetType WHERE AssetTypeBarcode LIKE '%" & SqlText(strAssetTypeBarcode) & "%'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetAssetTypeDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    Public Shared Function GetDepartmentDataSet(ByVal strDepartmentCode As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Department WHERE DepartmentBarcode LIKE '%" & SqlText(strDepartmentCode) & "%' "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetDepartmentDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Returns every row queued by InsertNewLocation; no filter is applied.
    ''' </summary>
    Public Shared Function GetNewLocationDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From NewLocation "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetNewLocationDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Returns every row written by InsertMove.
    ''' </summary>
    Public Shared Function GetMoveDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Move "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetMoveDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Returns every EditAsset row, whether it came from InsertAssets, UpdateAsset or either
    ''' InsertEditAsset overload.
    ''' </summary>
    Public Shared Function GetEditAssetDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From EditAsset "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetEditAssetDataSet :" & ex.Message)
        End Try

        Return DS

    End Function
    ''' <summary>
    ''' Returns every row written by InsertDispose.
    ''' </summary>
    Public Shared Function GetDisposeDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Dispose "

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetDisposeDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Returns every row written by InsertCheckOut.
    ''' </summary>
    Public Shared Function GetCheckOutDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From CheckOut"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetDisposeDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Contains-match on AssetNo, unlike GetAssetDataSet's ends-with match, so "12" also finds 120
    ''' and A12B.
    ''' </summary>
    Public Shared Function GetCheckedInDataSet(ByVal strAssetNo As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From CheckIn WHERE AssetNo LIKE '%" & SqlText(strAssetNo) & "%'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetCheckedInDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Exact match on AssetNo, so it returns only the audits of that one asset, one row per
    ''' InsertAudit call.
    ''' </summary>
    Public Shared Function GetAuditDataSet(ByVal strAssetNo As String)
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From Audit WHERE AssetNo = '" & SqlText(strAssetNo) & "'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetAuditDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Returns every row written by InsertNewAssetType.
    ''' </summary>
    Public Shared Function GetNewAssetTypeDataSet()
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "SELECT * From NewAssetType"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GeNewAssetTypeDataSet :" & ex.Message)
        End Try

        Return DS

    End Function

    ''' <summary>
    ''' Writes only the code; a full type record with description, class and duration goes through
    ''' InsertAssetType.
    ''' </summary>
    Public Shared Sub InsertNewAssetType(ByVal strAssetTypeCode As String)
        Dim strSQL As String

        strSQL = "INSERT INTO NewAssetType (AssetTypeCode)" & _
                 "VALUES ('" & SqlText(strAssetTypeCode) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertNewAssetType:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' The integer ID is concatenated as a bare number, while the text values are quoted and
    ''' escaped. Once a row exists here for an asset, GetYetToAuditDataSet stops listing that asset
    ''' for any site.
    ''' </summary>
    Public Shared Sub InsertAudit(ByVal strAssetNo As String, ByVal intAuditTypeID As Integer, ByVal strSiteCode As String, ByVal strLocationCode As String)
        Dim strSQL As String
        strSQL = "INSERT INTO Audit (AssetNo,AuditTypeID,SiteCode,LocationCode)" & _
                    "VALUES ('" & SqlText(strAssetNo) & "'," & intAuditTypeID & ",'" & SqlText(strSiteCode) & "','" & SqlText(strLocationCode) & "')"

        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertAudit:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Records a check-in by asset number only; the matching CheckOut row is not touched.
    ''' </summary>
    Public Shared Sub InsertCheckIn(ByVal strAssetNo As String)
        Dim strSQL As String

        strSQL = "INSERT INTO CheckIn (AssetNo)" & _
                 "VALUES ('" & SqlText(strAssetNo) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertCheckIn:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' The due date is stored as whatever text the caller passes; its format is not checked here.
    ''' </summary>
    Public Shared Sub InsertCheckOut(ByVal strAssetNo As String, ByVal strContactCode As String, ByVal strDueDate As String)
        Dim strSQL As String

        strSQL = "INSERT INTO CheckOut (AssetNo,ContactCode,DueDate)" & _
                 "VALUES ('" & SqlText(strAssetNo) & "','" & SqlText(strContactCode) & "','" & SqlText(strDueDate) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertCheckOut:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Writes only the disposal record; the Asset row itself stays in place.
    ''' </summary>
    Public Shared Sub InsertDispose(ByVal strAssetNo As String, ByVal intReasonID As Integer)
        Dim strSQL As String

        strSQL = "INSERT INTO Dispose (AssetNo,ReasonID)" & _
                 "VALUES ('" & SqlText(strAssetNo) & "'," & intReasonID & ")"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertDispose:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Overload that takes the user explicitly; the one-argument version below reads gUserID
    ''' instead.
    ''' </summary>
    Public Shared Sub InsertEditAsset(ByVal strAssetNo As String, ByVal strUserID As String)
        Dim strSQL As String

        strSQL = "INSERT INTO EditAsset (AssetNo,UserID)" & _
                 "VALUES ('" & SqlText(strAssetNo) & "','" & SqlText(strUserID) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertEditAsset:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Logs a move by site and location names without changing the Asset row; MoveAsset changes
    ''' that row, using codes.
    ''' </summary>
    Public Shared Sub InsertMove(ByVal strAssetNo As String, ByVal strSiteName As String, ByVal strLocationName As String)
        Dim strSQL As String

        strSQL = "INSERT INTO Move (AssetNo,SiteName,LocationName)" & _
                 "VALUES ('" & SqlText(strAssetNo) & "','" & SqlText(strSiteName) & "','" & SqlText(strLocationName) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertMove:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' The location name is written into the LocationCode column.
    ''' </summary>
    Public Shared Sub InsertNewLocation(ByVal strLocationName As String, ByVal strSiteCode As String)
        Dim strSQL As String

        strSQL = "INSERT INTO NewLocation (LocationCode,SiteCode)" & _
                 "VALUES ('" & SqlText(strLocationName) & "','" & SqlText(strSiteCode) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertNewLocation:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Stores the password exactly as given, in the form CheckCredentials later compares against.
    ''' </summary>
    Public Shared Sub InsertUsers(ByVal intPCUserID As Integer, ByVal strUsersPassword As String, ByVal strUsersUserName As String)
        Dim strSQL As String
        strSQL = "INSERT INTO Users (PCUserID,UsersPassword,UsersUserName)" & _
                 "VALUES (" & intPCUserID & ",'" & SqlText(strUsersPassword) & "','" & SqlText(strUsersUserName) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertUsers:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' The flag is expected to be 1 or 0, the values GetEmployeeDataSet and
    ''' GetOtherCompanyEmployeeDataSet filter on; any other number is stored but shows up in neither
    ''' list.
    ''' </summary>
    Public Shared Sub InsertContacts(ByVal strContactBarcode As String, ByVal intContactIsEmployee As Integer)
        Dim strSQL As String
        strSQL = "INSERT INTO Contacts (ContactBarcode,ContactIsEmployee)" & _
                 "VALUES ('" & SqlText(strContactBarcode) & "'," & intContactIsEmployee & ")"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertContacts:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Uses the shared gUserID set by CheckCredentials, concatenated without SqlText and quoted as
    ''' text.
    ''' </summary>
    Public Shared Sub InsertEditAsset(ByVal strAssetNo As String)
        Dim strSQL As String

        Try
            strSQL = "INSERT INTO EditAsset (AssetNo,UserID) VALUES ('" & SqlText(strAssetNo) & "','" & gUserID & "')"
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertEditAsset:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Inserts the asset, then logs the edit through InsertEditAsset. Both steps share one Try, so
    ''' a failed insert skips the log row. A failure inside InsertEditAsset is caught there and
    ''' leaves the new asset in place. The argument order differs from UpdateAsset: here SerialNo
    ''' comes before DepartmentCode.
    ''' </summary>
    Public Shared Sub InsertAssets(ByVal strAssetNo As String, ByVal strAssetTypeBarcode As String, ByVal strSiteCode As String, ByVal strLocationCode As String, _
                                   ByVal strDescription As String, ByVal strSerialNo As String, ByVal strDepartmentCode As String)
        Dim strSQL As String

        strSQL = "INSERT INTO Asset (AssetNo,AssetTypeCode,SiteCode,LocationCode,Description,SerialNo,DepartmentCode)" & _
                 "VALUES ('" & SqlText(strAssetNo) & "','" & SqlText(strAssetTypeBarcode) & "','" & SqlText(strSiteCode) & "','" & SqlText(strLocationCode) & "','" & SqlText(strDescription) & "','" & SqlText(strSerialNo) & "','" & SqlText(strDepartmentCode) & "')"

        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)
            InsertEditAsset(strAssetNo)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertAssets:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub
    ''' <summary>
    ''' CODuration is stored as text, while AssetGetNumberOfDays later converts it to an Integer, so
    ''' a non-numeric value here makes that method fall back to 0.
    ''' </summary>
    Public Shared Sub InsertAssetType(ByVal strAssetTypeBarcode As String, ByVal strAssetTypeDescription As String, ByVal intDeprecationClassID As Integer, _
                                      ByVal intCategoryID As Integer, ByVal strSerialNo As String, ByVal strCODuration As String)
        Dim strSQL As String

        strSQL = "INSERT INTO AssetType (AssetTypeBarcode,AssetTypeDescription,DeprecationClassID,CategoryID,SerialNo,CODuration)" & _
                 "VALUES ('" & SqlText(strAssetTypeBarcode) & "','" & SqlText(strAssetTypeDescription) & "'," & intDeprecationClassID & "," & intCategoryID & ",'" & SqlText(strSerialNo) & "','" & SqlText(strCODuration) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertAssets:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub
    ''' <summary>
    ''' Pairs a numeric class ID with its description; GetDepreciationClassDataSet finds rows by
    ''' that description.
    ''' </summary>
    Public Shared Sub InsertDepreciationClass(ByVal intDepreciationClassPCID As Integer, ByVal strDepreciationClassDescription As String)
        Dim strSQL As String
        strSQL = "INSERT INTO DepreciationClass (DepreciationClassPCID,DepreciationClassDescription)" & _
                 "VALUES (" & intDepreciationClassPCID & ",'" & SqlText(strDepreciationClassDescription) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertDepreciationClass:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Same shape as InsertDepreciationClass, for categories read back by GetCategoryDataSet.
    ''' </summary>
    Public Shared Sub InsertCategory(ByVal intCategoryPCID As Integer, ByVal strCategoryDescription As String)
        Dim strSQL As String
        strSQL = "INSERT INTO Category (CategoryPCID,CategoryDescription)" & _
                    "VALUES (" & intCategoryPCID & ",'" & SqlText(strCategoryDescription) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertCategory:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Only the barcode column is written; GetDepartmentDataSet finds it by a contains-match.
    ''' </summary>
    Public Shared Sub InsertDepartment(ByVal strDepartmentBarcode As String)
        Dim strSQL As String

        strSQL = "INSERT INTO Department (DepartmentBarcode)" & _
                 "VALUES ('" & SqlText(strDepartmentBarcode) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertDepartment:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub
    ''' <summary>
    ''' Once this row exists, SiteExists returns True for exactly this barcode.
    ''' </summary>
    Public Shared Sub InsertSite(ByVal strSiteBarcode As String)
        Dim strSQL As String

        strSQL = "INSERT INTO Site (SiteBarcode)" & _
                    "VALUES ('" & SqlText(strSiteBarcode) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertSite:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Same ID-and-description shape, for the condition list that InsertMaintenance refers to by
    ''' ID.
    ''' </summary>
    Public Shared Sub InsertCondition(ByVal intConditionPCID As Integer, ByVal strConditionDescription As String)
        Dim strSQL As String
        strSQL = "INSERT INTO Condition (ConditionPCID,ConditionDescription)" & _
                    "VALUES (" & intConditionPCID & ",'" & SqlText(strConditionDescription) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertCondition:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Same ID-and-description shape; InsertDispose refers to these rows by ID.
    ''' </summary>
    Public Shared Sub InsertReason(ByVal intReasonPCID As Integer, ByVal strReasonDescription As String)
        Dim strSQL As String
        strSQL = "INSERT INTO Reason (ReasonPCID,ReasonDescription)" & _
                    "VALUES (" & intReasonPCID & ",'" & SqlText(strReasonDescription) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertReason:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' The site and location pair written here is what LocationExists matches exactly.
    ''' </summary>
    Public Shared Sub InsertLocation(ByVal strSiteBarcode As String, ByVal strLocationBarcode As String)
        Dim strSQL As String
        strSQL = "INSERT INTO Location (SiteBarcode,LocationBarcode)" & _
                    "VALUES ('" & SqlText(strSiteBarcode) & "','" & SqlText(strLocationBarcode) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertLocation:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' The parameter order differs from the column order: ConditionID is the second argument but
    ''' the fourth value, so reorder both lists together when changing them.
    ''' </summary>
    Public Shared Sub InsertMaintenance(ByVal strAssetNo As String, ByVal intConditionID As Integer, ByVal strMaintenanceNotes As String, ByVal strMaintenanceCompletedDate As String, ByVal strContactCode As String)
        Dim strSQL As String
        strSQL = "INSERT INTO Maintenance (AssetNo,MaintenanceNotes,MaintenanceCompletedDate,ConditionID,ContactCode)" & _
                    "VALUES ('" & SqlText(strAssetNo) & "','" & SqlText(strMaintenanceNotes) & "','" & SqlText(strMaintenanceCompletedDate) & "'," & intConditionID & ",'" & SqlText(strContactCode) & "')"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "InsertMaintenance:", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every editable column of the row with this exact AssetNo, then logs an EditAsset
    ''' row. DepartmentCode comes before SerialNo in this signature, the reverse of InsertAssets. An
    ''' AssetNo that matches no row updates nothing, but the log row is still written, because the
    ''' second call runs whenever the first does not throw.
    ''' </summary>
    Public Shared Sub UpdateAsset(ByVal strAssetNo As String, ByVal strAssetTypeBarcode As String, ByVal strSiteCode As String, ByVal strLocationCode As String, _
                                   ByVal strDescription As String, ByVal strDepartmentCode As String, ByVal strSerialNo As String)
        Dim strSQL As String
        strSQL = "UPDATE Asset SET  SiteCode ='" & SqlText(strSiteCode) & "', LocationCode ='" & SqlText(strLocationCode) & "', AssetTypeCode ='" & SqlText(strAssetTypeBarcode) & "', Description ='" & SqlText(strDescription) & _
                 "', SerialNo ='" & SqlText(strSerialNo) & "', DepartmentCode ='" & SqlText(strDepartmentCode) & "' WHERE AssetNo='" & SqlText(strAssetNo) & "'"
        Try
            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)
            InsertEditAsset(strAssetNo)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "UpdateAsset", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Changes only site and location for an exact AssetNo; unlike UpdateAsset, it writes no
    ''' EditAsset row and no Move row.
    ''' </summary>
    Public Shared Sub MoveAsset(ByVal strAssetNo As String, ByVal strSiteCode As String, ByVal strLocationCode As String)
        Dim strSQL As String
        strSQL = "UPDATE Asset SET  SiteCode ='" & SqlText(strSiteCode) & "', LocationCode ='" & SqlText(strLocationCode) & "' WHERE AssetNo='" & SqlText(strAssetNo) & "'"
        Try

            mdlSQLCE.SQLCEExecuteSQLStatement(strSQL, strConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "UpdateAsset", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Finds the asset by its exact number, reads its AssetTypeCode, then returns that type's
    ''' CODuration. Returns -1 when the number matches zero rows or more than one row, or when no
    ''' type row matches. Returns 0 if anything throws before a value is set, such as a non-numeric
    ''' CODuration. Example: asset A100 of type LAP whose CODuration is 14 returns 14.
    ''' </summary>
    Public Shared Function AssetGetNumberOfDays(ByVal strAssetNo As String) As Integer
        Dim DS As DataSet
        Dim DSType As DataSet
        Dim intNumberOfDays As Integer = 0
        Dim strAssetType As String = ""
        Try
            DS = CType(GetAssetDataSet(strAssetNo), DataSet)
            ' Exact filter over the ends-with query, so A100 is not confused with XA100.
            Dim drAsset As DataRow() = DS.Tables(0).Select("AssetNo = '" & SqlText(strAssetNo) & "'")
            If drAsset.Length = 1 Then
                strAssetType = drAsset(0).Item("AssetTypeCode")
                DSType = CType(GetAssetTypeDataSet(strAssetType), DataSet)
                ' Exact filter again, because GetAssetTypeDataSet matches by contains; if types
                ' are duplicated, only the first row counts.
                Dim drType As DataRow() = DSType.Tables(0).Select("AssetTypeBarcode = '" & SqlText(strAssetType) & "'")
                If drType.Length = 0 Then
                    intNumberOfDays = -1
                Else
                    ' Relies on implicit conversion of the stored value to Integer; a failed
                    ' conversion goes to the Catch and leaves the result at 0.
                    intNumberOfDays = drType(0).Item("CODuration")
                End If
            Else
                intNumberOfDays = -1
            End If

        Catch ex As Exception
            MessageBox.Show("Error AssetGetNumberOfDays :" & ex.Message)
        Finally
            ' Either DataSet may still be Nothing if an earlier step failed or the type lookup was
            ' never reached, hence both checks.
            If DS IsNot Nothing Then DS.Dispose()
            If DSType IsNot Nothing Then
                DSType.Dispose()
            End If
        End Try

        Return intNumberOfDays
    End Function

    ''' <summary>
    ''' Returns dateSecondDate minus dateFirstDate in days, negative when the second date is
    ''' earlier; three days later at the same time of day gives 3. DateDiff treats DayOfYear the
    ''' same as Day, and the week arguments only matter for week intervals. Returns -1 after a
    ''' message if DateDiff throws.
    ''' </summary>
    Public Shared Function GetNumberOfDaysBetween(ByVal dateFirstDate As Date, ByVal dateSecondDate As Date) As Integer
        Dim intnumberofdays As Integer = 0
        Try
            intnumberofdays = DateDiff(DateInterval.DayOfYear, dateFirstDate, dateSecondDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        Catch ex As Exception
            intnumberofdays = -1
            MessageBox.Show("Error GetNumberOfDaysBetween " & ex.Message)
        End Try
        Return intnumberofdays
    End Function

    ''' <summary>
    ''' Lists assets at this exact site and location that have no Audit row at all. The subquery is
    ''' not limited to this site, so an asset audited anywhere drops out. With assets A1 and A2 here
    ''' and one Audit row for A1, only A2 is returned. By the standard NOT IN rule, a NULL AssetNo
    ''' in Audit makes the list empty. Returns Nothing if the query throws.
    ''' </summary>
    Public Shared Function GetYetToAuditDataSet(ByVal strSiteCode As String, ByVal strLocationCode As String) As DataSet
        Dim DS As DataSet
        Dim strSQL As String
        Try
            strSQL = "select AssetNo,Description from Asset where AssetNo not in (select AssetNo from Audit) AND SiteCode = '" & SqlText(strSiteCode) & "' AND LocationCode = '" & SqlText(strLocationCode) & "'"

            DS = mdlSQLCE.SQLCEReturnDataSet(strSQL)

        Catch ex As Exception
            MessageBox.Show("Error GetMoveDataSet :" & ex.Message)
        End Try

        Return DS
    End Function

#End Region

End Class
