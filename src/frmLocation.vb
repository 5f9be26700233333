''' <summary>
''' A location picker: it fills a grid with the current site's locations, filtered by the text box,
''' and either writes column 1 of the chosen row to the shared gStrLocationCode and closes, or
''' clears that code on cancel. Adding a location opens a modal dialog and then reloads the grid
''' with the same filter. The input panel is enabled when the text box gains focus, and disabled
''' when it loses focus, when the form is clicked or when Escape is pressed.
''' </summary>
Public Class frmLocation

	Public Scanner As New datalogic.pdc.DLScanner

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub populateDG()
        Dim dsTempLocation As DataSet
        Try
            dsTempLocation = clsDatabaseFunctions.GetLocationDataSet(gStrSiteCode, txtLocation.Text)
            dgLocation.DataSource = dsTempLocation.Tables(0)
        Catch exError As Exception
            MessageBox.Show("Error btnSearch_Click " & exError.Message())
        Finally
            ' If the lookup throws, dsTempLocation is still Nothing, so this check skips the
            ' Dispose.
            If Not (dsTempLocation Is Nothing) Then
                dsTempLocation.Dispose()
            End If
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call populateDG()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no row selected (index -1) or a DBNull code cell, the form stays open and
        ' gStrLocationCode keeps its earlier value.
        If dgLocation.CurrentRowIndex = -1 OrElse IsDBNull(dgLocation.Item(dgLocation.CurrentRowIndex, 1)) Then Exit Sub
        gStrLocationCode = dgLocation(dgLocation.CurrentRowIndex, 1)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves the shared code empty rather than holding any earlier choice.
        gStrLocationCode = ""
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim NewLocation As New frmNewLocation
        NewLocation.ShowDialog()
        NewLocation.Dispose()
        ' The reload runs after the dialog closes, so a newly added location shows up under the
        ' current filter text.
        populateDG()
    End Sub

    Private Sub frmLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        populateDG()
        Me.Text = strProductName & " " & strVersion
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Nothing is passed for both arguments, which is harmless because btnOK_Click reads
            ' neither of them.
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            InputPanel1.Enabled = False
        End If
    End Sub
End Class
