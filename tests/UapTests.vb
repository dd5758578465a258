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
            Main.lstAdministrators.SelectedItem = "Administrator"
            Assert.False(Main.cmdAdminToUser.Enabled)
            Main.lstAdministrators.SelectedItem = "bob"
            Assert.True(Main.cmdAdminToUser.Enabled)
        End Using
    End Sub

End Class
