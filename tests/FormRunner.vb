''' <summary>
''' Makes and shows frmMain as the program does, brings a tab to the front as a click on it
''' would, and answers the dialogs that a click opens as a person would.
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

    ''' <summary>
    ''' Answers the next dialogs in turn: an input box gets the answer typed, or keeps its text for
    ''' Nothing, and OK pressed; a message box gets the button that the answer names pressed.
    ''' </summary>
    Sub AnswerDialogs(ByVal ParamArray Answers() As String)
        Dim Pending As New Queue(Of String)(Answers)
        Dim Clock As New Timer With {.Interval = 50}
        AddHandler Clock.Tick,
            Sub()
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(Open) Open.Modal)
                If Dialog Is Nothing Then Return
                If Pending.Count = 1 Then Clock.Dispose()
                Dim Answer As String = Pending.Dequeue()
                For Each Box As TextBox In Dialog.Controls.OfType(Of TextBox)()
                    If Answer IsNot Nothing Then Box.Text = Answer
                    Answer = "OK"
                Next
                Dialog.Controls.OfType(Of Button).Single(Function(Choice) Choice.Text = Answer).PerformClick()
            End Sub
        Clock.Start()
    End Sub

End Module
