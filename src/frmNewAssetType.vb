''' <summary>
''' Adds asset types. On load it sets the title and binds the category combo box to a dataset from
''' clsDatabaseFunctions. OK, or the Enter key, rejects a name that already exists or a duration
''' that is not numeric; otherwise it makes two insert calls and clears the text fields. Focus
''' events on the three text boxes show and hide InputPanel1, and Escape or a click on the form also
''' hides it.
''' </summary>
Public Class frmNewAssetType
    Public Scanner As datalogic.pdc.DLScanner = New datalogic.pdc.DLScanner
    Private Sub frmNewAssetType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        InputPanel1.Enabled = False
    End Sub
    Private Sub frmNewAssetType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProductName & " " & strVersion
        PopulateCategory()

    End Sub
    Private Sub PopulateCategory()
        Dim ds As DataSet
        Try
            ' If this call throws, ds stays Nothing, so the Finally check skips Dispose.
            ds = clsDatabaseFunctions.GetCategoryDataSet()
            cbCategory.DataSource = ds.Tables(0)
            ' With this ValueMember, cbCategory.SelectedValue in btnOK_Click gives the
            ' CategoryPCID of the chosen row rather than its description.
            cbCategory.ValueMember = "CategoryPCID"
            cbCategory.DisplayMember = "CategoryDescription"
        Catch objException As Exception
            MessageBox.Show("Error: PopulateCategory " & objException.Message)
        Finally
            If ds IsNot Nothing Then ds.Dispose()

        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim strDuration As String
        Try
            strDuration = txtCODuration.Text

            ' The checks run in order, duplicate name first and then duration, and nothing is
            ' inserted unless both pass. IsNumeric accepts "12.5", which CInt then rounds to 12. A
            ' value such as "99999999999" passes IsNumeric but overflows CInt, and the Catch below
            ' reports it.
            If clsDatabaseFunctions.AssetTypeExists(txtAssetType.Text) = True Then
                MessageBox.Show("Asset Type  already exists")
            ElseIf IsNumeric(strDuration) = False Then
                MessageBox.Show("Duration must be a number")
            Else
                Call clsDatabaseFunctions.InsertAssetType(txtAssetType.Text, txtDescription.Text, 0, cbCategory.SelectedValue, txtSerial.Text, CInt(strDuration))
                ' If the first insert throws, this second call is skipped and the fields keep
                ' their text.
                Call clsDatabaseFunctions.InsertNewAssetType(txtAssetType.Text)
                Call clearAllFields()
            End If


        Catch objException As Exception
            MessageBox.Show("Error: btnOK_Click " & objException.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Only the four text boxes are reset; the category selection stays as it was.
    ''' </summary>
    Private Sub clearAllFields()
        Try
            txtAssetType.Text = ""
            txtCODuration.Text = ""
            txtDescription.Text = ""
            txtSerial.Text = ""
        Catch objException As Exception
            MessageBox.Show("Error: clearAllFields " & objException.Message)
        End Try
    End Sub
    Private Sub txtAssetType_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetType.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtAssetType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetType.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtDescription_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtDescription_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtSerial_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerial.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtSerial_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerial.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmNewAssetType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The sender and event arguments are passed as Nothing, and btnOK_Click reads neither
            ' of them.
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            InputPanel1.Enabled = False
        End If
    End Sub
End Class
