' Logon, through frmLogon as Main shows it; an asset saved after logon is logged with the user's id.
Public Class LogonTests
    Inherits FormTest

    <Fact>
    Public Sub TheSamplePairOpensTheMainMenu()
        Dim menuShown As Boolean
        ' Main shows the logon, which the first action fills with the sample pair and sends with
        ' Enter; the second action receives the next form shown.
        Dialogs.Enqueue(Sub(f)
                            Dim logon As frmLogon = CType(f, frmLogon)
                            logon.txtUserName.Text = "admin"
                            logon.txtPassword.Text = "admin"
                            PressKey(logon, Keys.Enter)
                        End Sub)
        Dialogs.Enqueue(Sub(f)
                            menuShown = TypeOf f Is frmMainMenu
                            ' The asset is saved from the menu, and the menu is closed last so
                            ' that Main, which the test waits on, can return.
                            CType(f, frmMainMenu).btnNewAsset.PerformClick()
                            Dim asset As frmNewAsset = Application.OpenForms.OfType(Of frmNewAsset)().Single()
                            asset.txtSite.Text = "S1"
                            asset.txtLocation.Text = "L11"
                            asset.txtAssetNo.Text = "LG100"
                            asset.txtAssetType.Text = "T1"
                            asset.btnSave.PerformClick()
                            f.Close()
                        End Sub)
        ' Reset here, so the 1 asserted below must come from the logon.
        mdlSubMain.gUserID = 0
        mdlSubMain.Main()
        Assert.True(mdlSubMain.boolLoginAllowed)
        Assert.True(menuShown)
        Assert.Equal(1, mdlSubMain.gUserID)
        ' The EditAsset row carries the logged-on user's id, read back as text.
        Assert.Equal("1", Rows("SELECT * FROM EditAsset WHERE AssetNo = 'LG100'")(0)("UserID"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AWrongPairKeepsTheLogonOpenAndExitEnds()
        Dim stillOpen As New System.Collections.Generic.List(Of Boolean)
        ' Both tries run inside one action on the same logon form: a wrong password, then an empty
        ' user name. Each must leave the form visible and raise a message.
        Dialogs.Enqueue(Sub(f)
                            Dim logon As frmLogon = CType(f, frmLogon)
                            logon.txtUserName.Text = "admin"
                            logon.txtPassword.Text = "wrong"
                            logon.btnLogon.PerformClick()
                            stillOpen.Add(logon.Visible)
                            logon.txtUserName.Text = ""
                            logon.txtPassword.Text = "admin"
                            logon.btnLogon.PerformClick()
                            stillOpen.Add(logon.Visible)
                            ' Exit must end Main with no login allowed and no form left open.
                            logon.btnExit.PerformClick()
                        End Sub)
        mdlSubMain.Main()
        Assert.False(mdlSubMain.boolLoginAllowed)
        Assert.Equal({True, True}, stillOpen)
        Assert.Equal(2, Messages.Count)
        Assert.All(Messages, Sub(m) Assert.StartsWith("User Could Not be Logged on", m))
        Assert.Empty(Application.OpenForms)
    End Sub
End Class
