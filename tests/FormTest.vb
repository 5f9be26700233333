Imports System.Collections.Concurrent
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The base of the tests. The first test makes one database in a new folder through Main's start
' steps; all tests share it, each with rows of its own. Standard input is replaced by a queue, so a
' test scans as a user types a line. A timer answers what a form opens: a message box is closed with
' Answer and its text kept in Messages; any other form is handed to the next action in Dialogs, and
' a dialog that no action waits for is closed.
Public MustInherit Class FormTest
    Implements IDisposable

    Private Class ScanInput
        Inherits TextReader
        Public ReadOnly Lines As New BlockingCollection(Of String)
        Public Overrides Function ReadLine() As String
            Return Lines.Take()
        End Function
    End Class

    Private Shared input As ScanInput
    Protected Shared DatabaseFolder As String

    Protected ReadOnly Messages As New List(Of String)
    Protected ReadOnly Dialogs As New Queue(Of Action(Of Form))
    Protected Answer As DialogResult = DialogResult.OK
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents ticker As New Windows.Forms.Timer With {.Interval = 20}

    Protected Sub New()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ticker.Start()
        If input Is Nothing Then
            input = New ScanInput()
            Console.SetIn(input)
            DatabaseFolder = Path.Combine(Path.GetTempPath(), "MobileAsset-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(DatabaseFolder)
            Environment.CurrentDirectory = DatabaseFolder
            mdlSubMain.GetConfigurationData()
            mdlSQLCE.CreateDatabase()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If seen.Contains(f) OrElse Not f.Visible Then Continue For
            seen.Add(f)
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Answer
            ElseIf Dialogs.Count > 0 Then
                ' Run outside the tick, so that the timer goes on ticking for what this opens.
                Dim handler As Action(Of Form) = Dialogs.Dequeue()
                Dim target As Form = f
                f.BeginInvoke(New MethodInvoker(Sub() handler(target)))
            ElseIf f.Modal Then
                f.Close()
            End If
        Next
    End Sub

    ' Shows the main menu and clicks one of its buttons; returns the form that the button opened.
    Protected Function Open(Of T As Form)(ByVal button As Func(Of frmMainMenu, Button)) As T
        Dim menu As New frmMainMenu()
        menu.Show()
        seen.Add(menu)
        button(menu).PerformClick()
        Dim opened As T = Application.OpenForms.OfType(Of T)().Last()
        seen.Add(opened)
        Pump()
        Return opened
    End Function

    ' Runs the message loop for a moment, or until the condition holds.
    Protected Shared Sub Pump(Optional ByVal condition As Func(Of Boolean) = Nothing)
        Dim until As DateTime = DateTime.Now.AddSeconds(If(condition Is Nothing, 0.1, 10))
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop Until DateTime.Now > until OrElse (condition IsNot Nothing AndAlso condition())
    End Sub

    ' One scan: the line goes to the scanner's standard input. Each scan is a new string, so the
    ' scan has been read once the scanner holds that very string.
    Protected Shared Sub Scan(ByVal scanner As datalogic.pdc.DLScanner, ByVal barcode As String)
        Dim line As New String(barcode.ToCharArray())
        input.Lines.Add(line)
        Pump(Function() ReferenceEquals(scanner.BarcodeDataAsText, line))
    End Sub

    Protected Shared Sub PressKey(ByVal f As Form, ByVal key As Keys)
        f.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {New KeyEventArgs(key)})
    End Sub

    ' Picks the grid row whose given column holds the value.
    Protected Shared Sub PickRow(ByVal grid As DataGrid, ByVal column As String, ByVal value As String)
        Dim table As DataTable = CType(grid.DataSource, DataTable)
        grid.CurrentRowIndex = table.Rows.IndexOf(table.Select(column & " = '" & value & "'")(0))
    End Sub

    ' What a user does in the lookup forms: search for the code and pick its row.
    Protected Shared Function PickSite(ByVal code As String) As Action(Of Form)
        Return Sub(d)
                   CType(d, frmSite).txtSite.Text = code
                   CType(d, frmSite).btnSearch.PerformClick()
                   CType(d, frmSite).btnOK.PerformClick()
               End Sub
    End Function

    Protected Shared Function PickLocation(ByVal code As String) As Action(Of Form)
        Return Sub(d)
                   PickRow(CType(d, frmLocation).dgLocation, "LocationBarcode", code)
                   CType(d, frmLocation).btnOK.PerformClick()
               End Sub
    End Function

    Protected Shared Function PickAsset(ByVal assetNo As String) As Action(Of Form)
        Return Sub(d)
                   CType(d, frmAsset).txtAssetNo.Text = assetNo
                   CType(d, frmAsset).btnSearch.PerformClick()
                   CType(d, frmAsset).btnOK.PerformClick()
               End Sub
    End Function

    Protected Shared Function Rows(ByVal sql As String) As DataRowCollection
        Return mdlSQLCE.SQLCEReturnDataSet(sql).Tables(0).Rows
    End Function

    Protected Shared Sub AddAsset(ByVal assetNo As String, ByVal site As String, ByVal location As String)
        clsDatabaseFunctions.InsertAssets(assetNo, "T1", site, location, "Desc " & assetNo, "SER" & assetNo, "D1")
    End Sub

End Class
