''' <summary>
''' Lets the user search assets by number and hands the chosen asset number back through
''' gStrAssetNo.
''' </summary>
Public Class frmAsset

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''      Displays assets for selection
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    ''' 


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   A bit of a misnomer CancelButton_Click would be better
    ''' </summary>
    ''' <param name="sender">The event sender.</param>
    ''' <param name="e">The event arguments.</param>
    ''' -----------------------------------------------------------------------------
    ''' 
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' An empty gStrAssetNo tells the caller that no asset was chosen.
        gStrAssetNo = ""
        Me.Close()

    End Sub



    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''      Execute the search query
    ''' </summary>
    ''' <param name="sender">The event sender.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks>
    ''' Calls the populate grid function.
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    ''' 
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        populateDG()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Populates the Grid control
    ''' </summary>
    ''' <remarks>
    ''' Retrieves a dataset and assigns the Table(0)
    ''' to the datagrids datasource
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    ''' 
    Private Sub populateDG()
        Dim daTempDataSet As DataSet
        Try
            daTempDataSet = clsDatabaseFunctions.GetAssetDataSet(txtAssetNo.Text)
            dgAsset.DataSource = daTempDataSet.Tables(0)
        Catch ex As Exception
            MessageBox.Show("Error btnSearch_Click " + ex.Message)
        Finally
            If daTempDataSet IsNot Nothing Then
                daTempDataSet.Dispose()
            End If
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Column 1 of the current grid row is taken as the asset number, so this depends on the
        ' column order of the first table that GetAssetDataSet returns.
        If dgAsset.CurrentRowIndex = -1 OrElse IsDBNull(dgAsset.Item(dgAsset.CurrentRowIndex, 1)) Then Exit Sub
        gStrAssetNo = dgAsset(dgAsset.CurrentRowIndex, 1)
        Me.Close()

    End Sub

    Private Sub frmAsset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' Tapping the form background hides the keyboard.
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmAsset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProductName + " " + strVersion
        ' The grid is filled on open using whatever text is already in the search box.
        populateDG()
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Show the Input Panel when the entry box gets the focus
    ''' </summary>
    ''' <param name="sender">The event sender.</param>
    ''' <param name="e">The event arguments.</param>
    Private Sub txtAssetNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.GotFocus
        InputPanel1.Enabled = True

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Hide the Input Panel when leaving entry box
    ''' </summary>
    ''' <param name="sender">The event sender.</param>
    ''' <param name="e">The event arguments.</param>
    ''' 
    Private Sub txtAssetNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNo.LostFocus
        InputPanel1.Enabled = False

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Check for the ENTER or ESCAPE keys and act accordingly
    ''' </summary>
    ''' <param name="sender">The event sender.</param>
    ''' <param name="e">The event arguments.</param>
    Private Sub frmAsset_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then 'Enter Key
            ' Enter acts as OK because KeyPreview lets the form see keys before the focused
            ' control does. The arguments are Nothing because btnOK_Click does not read them.
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Escape Then 'Escape Key
            ' Escape only hides the keyboard and leaves the form open.
            InputPanel1.Enabled = False
        End If

    End Sub

End Class
