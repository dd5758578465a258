Public Class UapTests

    <Fact>
    Public Sub UapTabShowsThePolicyValuesAndItsRadiosWriteThem()
        Dim Policies As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System")
        Policies.SetValue("EnableLUA", 0)
        Policies.SetValue("ConsentPromptBehaviorAdmin", 0)

        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabUAP)
            Assert.False(Main.chkEnableUAP.Checked)
            Assert.True(Main.radioUAPAdminPromptNone.Checked)

            ' Each radio writes its own ConsentPromptBehaviorAdmin value: credentials writes 1,
            ' confirm writes 2, and none writes 0.
            Main.radioUAPAdminPromptCredentials.Checked = True
            Assert.Equal(1, Policies.GetValue("ConsentPromptBehaviorAdmin"))
            Main.radioUAPAdminPromptConfirm.Checked = True
            Assert.Equal(2, Policies.GetValue("ConsentPromptBehaviorAdmin"))
            Main.radioUAPAdminPromptNone.Checked = True
            Assert.Equal(0, Policies.GetValue("ConsentPromptBehaviorAdmin"))
        End Using
    End Sub

    <Fact>
    Public Sub GroupButtonsFollowTheChosenNameButNeverDemoteAdministrator()
        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabUAP)
            Main.lstUsers.Items.Add("alice")
            Main.lstUsers.SelectedItem = "alice"
            Assert.True(Main.cmdUserToAdmin.Enabled)

            Main.lstAdministrators.Items.AddRange({"Administrator", "bob"})
            ' The demote button follows the selection: it stays disabled for the account named
            ' Administrator and becomes enabled for bob.
            Main.lstAdministrators.SelectedItem = "Administrator"
            Assert.False(Main.cmdAdminToUser.Enabled)
            Main.lstAdministrators.SelectedItem = "bob"
            Assert.True(Main.cmdAdminToUser.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ArrowsMoveUsersBetweenTheGroupsThatTheStoreHolds()
        Dim Groups As RegistryKey = Registry.LocalMachine.CreateSubKey("SAM\Groups")
        Dim Administrators As RegistryKey = Groups.CreateSubKey("Administrators")
        Dim Users As RegistryKey = Groups.CreateSubKey("Users")
        Administrators.SetValue("Members", {"Administrator"})
        Users.SetValue("Members", {"alice", "bob"})

        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabUAP)
            Assert.Equal({"Administrator"}, Main.lstAdministrators.Items.Cast(Of String))
            Assert.Equal({"alice", "bob"}, Main.lstUsers.Items.Cast(Of String))

            Main.lstUsers.SelectedItem = "bob"
            Main.cmdUserToAdmin.PerformClick()
            ' Moving bob up appends him after Administrator and leaves alice alone in Users.
            ' Moving him back appends him to Users again, giving alice, bob, and Administrators
            ' returns to Administrator only.
            Assert.Equal({"Administrator", "bob"}, Main.lstAdministrators.Items.Cast(Of String))
            Assert.Equal({"Administrator", "bob"}, Administrators.GetValue("Members"))
            Assert.Equal({"alice"}, Users.GetValue("Members"))

            Main.lstAdministrators.SelectedItem = "bob"
            Main.cmdAdminToUser.PerformClick()
            Assert.Equal({"alice", "bob"}, Main.lstUsers.Items.Cast(Of String))
            Assert.Equal({"Administrator"}, Administrators.GetValue("Members"))
            Assert.Equal({"alice", "bob"}, Users.GetValue("Members"))
        End Using
    End Sub

End Class
