''' <summary>
''' Logon form that checks the typed user name and password through
''' clsDatabaseFunctions.CheckCredentials and records the outcome in boolLoginAllowed, which is not
''' declared in this class. A successful check closes the form, and a failed one keeps it open with
''' a message. The on-screen input panel is shown while either text box has focus and hidden
''' otherwise. The Enter key runs the same logon path as the button.
''' </summary>
Public Class frmLogon
    Private Sub btnLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogon.Click
        'Login Procedure
        Try
            ' The result goes into the outer flag rather than a local, so the outcome is still
            ' readable after this form closes.
            boolLoginAllowed = clsDatabaseFunctions.CheckCredentials(txtUserName.Text, txtPassword.Text)
        Catch ex As Exception
            MessageBox.Show("Error: Could Not start Logon Procedure")
        End Try
        If boolLoginAllowed = True Then
            ' Closing the form is the only success signal this form gives.
            Me.Close()
        Else
            MessageBox.Show("User Could Not be Logged on: Please check Username and Password")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub txtUserName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.GotFocus
        ' The panel is disabled again by the matching LostFocus handler, a click on the form, or
        ' Escape.
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtUserName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub txtPassword_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtPassword_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.LostFocus
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        InputPanel1.Enabled = False
    End Sub

    Private Sub frmLogon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = strProductName & " " & strVersion
    End Sub

    Private Sub frmLogon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' The logon handler never reads its arguments, so passing Nothing is harmless.
                Call btnLogon_Click(Nothing, Nothing)
            Case Keys.Escape
                InputPanel1.Enabled = False
        End Select
    End Sub
End Class
