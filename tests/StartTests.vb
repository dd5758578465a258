''' <summary>
''' Checks the main form's tab captions and the About tab, whose version label and build warning are
''' filled from the assembly and the registry.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormShowsItsSixTabsAndVersion()
        Using Main As frmMain = ShowMain()
            Assert.Equal({"Welcome", "DWM", "UAP", "IE 7 Search", "Environment", "About"},
                         Main.tabs.TabPages.Cast(Of TabPage).Select(Function(Tab) Tab.Text))
            Dim Version As Version = GetType(frmMain).Assembly.GetName().Version
            Assert.Equal("Version " & Version.Major & "." & Version.Minor & "." & Version.Build, Main.lblAboutVersion.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutTabWarnsOfAnotherBuildOnly()
        Dim CurrentVersion As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion")
        CurrentVersion.SetValue("CurrentBuildNumber", "6000")
        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabAbout)
            Assert.Equal("This version was created for build 5270. You have build 6000.", Main.lblVersionWarning1.Text)
            Assert.True(Main.lblVersionWarning1.Visible)
            Assert.True(Main.lblVersionWarning2.Visible)
        End Using

        ' A fresh form is made after the build number changes. Build 6000 showed both warning
        ' labels, with both numbers in the text, while a build equal to 5270 hides them both.
        CurrentVersion.SetValue("CurrentBuildNumber", "5270")
        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabAbout)
            Assert.False(Main.lblVersionWarning1.Visible)
            Assert.False(Main.lblVersionWarning2.Visible)
        End Using
    End Sub

End Class
