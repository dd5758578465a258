''' <summary>
''' Makes and shows frmMain as the program does, and brings a tab to the front as a click on it
''' would.
''' </summary>
Friend Module FormRunner

    Function ShowMain() As frmMain
        Dim Main As New frmMain()
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Sub ShowTab(ByVal Main As frmMain, ByVal Tab As TabPage)
        Main.tabs.SelectedTab = Tab
        Application.DoEvents()
    End Sub

End Module
