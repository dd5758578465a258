''' <summary>
''' Checks the DWM tab against the registry. Values seeded under the current user's DWM key and the
''' UxSms service key must show in its boxes, and ticking the boxes must write them back. The
''' restart button must also come back usable after a click.
''' </summary>
Public Class DwmTests

    <Fact>
    Public Sub DwmTabShowsTheDwmKeyAndWritesItsBoxesBack()
        Dim DWMkey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\DWM")
        DWMkey.SetValue("Blur", 0)
        DWMkey.SetValue("BlurSigma", 12)
        DWMkey.SetValue("EnableMachineCheck", 1)
        Dim UxSms As RegistryKey = Registry.LocalMachine.CreateSubKey("System\CurrentControlSet\Services\UxSms")
        UxSms.SetValue("Start", 3)

        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabDWM)
            ' Two boxes read their values inverted: EnableMachineCheck 1 shows unticked and
            ' ticking writes 0, and a service Start of 3 shows unticked while ticking writes 2 and
            ' unticking restores 3.
            Assert.False(Main.chkWindowBlur.Checked)
            Assert.Equal(12, Main.trkWindowBlurLevel.Value)
            Assert.False(Main.chkDWMMachineCheck.Checked)
            Assert.False(Main.chkDWMStartup.Checked)

            Main.chkDWMMachineCheck.Checked = True
            Assert.Equal(0, DWMkey.GetValue("EnableMachineCheck"))

            ' Max3DWindows exists only while the box is ticked: ticking writes 3, and unticking
            ' leaves no value at all rather than another number.
            Main.chkLimitCoolSwitch.Checked = True
            Assert.Equal(3, DWMkey.GetValue("Max3DWindows"))
            Main.chkLimitCoolSwitch.Checked = False
            Assert.Null(DWMkey.GetValue("Max3DWindows"))

            Main.chkDWMStartup.Checked = True
            Assert.Equal(2, Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\UxSms").GetValue("Start"))
            Main.chkDWMStartup.Checked = False
            Assert.Equal(3, Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\UxSms").GetValue("Start"))
        End Using
    End Sub

    <Fact>
    Public Sub RestartDwmReturnsWithItsButtonBack()
        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabDWM)
            ' PerformClick runs the handler to its end before returning, so the button must
            ' already be enabled again with its caption restored when the asserts run.
            Main.cmdStartDWM.PerformClick()
            Assert.True(Main.cmdStartDWM.Enabled)
            Assert.Equal("Restart DWM", Main.cmdStartDWM.Text)
        End Using
    End Sub

End Class
