' Starts the program and holds its module-wide settings. Main records the assembly name and
' version, loads settings from AppSettings.xml beside the executable, calls CreateDatabase, then
' shows the logon dialog. The main menu runs only if boolLoginAllowed is True once that dialog
' closes.
Option Explicit On

Imports System.Data
Imports System.IO
Imports datalogic.pdc
Imports System.XML
Imports System.Reflection

Module mdlSubMain

    Public strDatabaseDirectory As String
    Public strDatabaseFile As String
    Public strConnectionString As String
    Public boolEmployeeIsDefault As Boolean
    Public Scanner As New datalogic.pdc.DLScanner
    Public gStrSiteCode, gStrLocationCode, gStrDepartmentCode, gStrAssetType, gStrAssetNo, gStrContactBarcode As String
    Public gUserID As Integer
    Public boolLoginAllowed As Boolean
    Public strVersion As String
    Public strProductName As String


    Sub Main()

        Try
            'create instance of default assembly
            Dim oAsm As System.Reflection.Assembly
            oAsm = System.Reflection.Assembly.GetExecutingAssembly()

            'get the FullName and split it into product name and version
            Dim strFullName As String
            strFullName = oAsm.FullName
            Dim strArray As String() = strFullName.Split(","c)
            strProductName = strArray(0)
            strVersion = strArray(1)
            strVersion = strVersion.Replace("=", " ")

            ' Cleared before the dialog so the menu opens only if logon sets it again.
            boolLoginAllowed = False

            GetConfigurationData()

            CreateDatabase()

            Dim f As New frmLogon
            f.ShowDialog()

            If boolLoginAllowed Then
                Application.Run(New frmMainMenu)
            End If

        Catch ex As Exception
            ' Any exception from these steps ends the program after this message.
            MessageBox.Show(ex.Message, "Errors", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Sub GetConfigurationData()

        Dim mDataset As New DataSet
        Try
            mDataset.ReadXml(GetFilePath("AppSettings.xml"))
            ' Only the first row of the first table is read; a missing row or column throws into
            ' the Catch.
            strDatabaseDirectory = CStr(mDataset.Tables(0).Rows(0)("DatabaseDirectory"))
            strDatabaseFile = CStr(mDataset.Tables(0).Rows(0)("DatabaseFile"))
            strConnectionString = CStr(mDataset.Tables(0).Rows(0)("ConnectionString"))
            ' This is an exact string match, so "true" leaves the flag False.
            If mDataset.Tables(0).Rows(0)("DefaultToEmployee") = "True" Then
                boolEmployeeIsDefault = True
            Else
                boolEmployeeIsDefault = False
            End If
            mDataset.Dispose()
        Catch ex As Exception
            ' The error is not rethrown, so Main continues with unset fields left as they were.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            mDataset.Dispose()
        End Try
    End Sub
    Public Function GetFilePath(ByVal strXmlFileName As String) As String
        Dim strPath As String = ""
        Dim strFilePath As String = ""
        strPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
        strFilePath = strPath & "\" & strXmlFileName
        Return strFilePath
    End Function

End Module
