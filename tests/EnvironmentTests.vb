''' <summary>
''' Checks that picking a row in either environment list brings up that list's value editor over the
''' row.
''' </summary>
Public Class EnvironmentTests

    <Fact>
    Public Sub EditorAppearsOverTheChosenRowOfEachList()
        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabEnvironment)
            Dim Row As ListViewItem = Main.listEnvironmentUser.Items.Add("TWEAKVISTA_TEST")
            Row.SubItems.Add("on")
            Row.Selected = True
            Assert.True(Main.txtEnvironmentUserValueEdit.Visible)
            Assert.Equal("TWEAKVISTA_TEST", Main.txtEnvironmentUserValueEdit.Text)
            ' Row bounds are relative to the list, so the editor's Top equals the row's Top plus
            ' the list's own Top on the form.
            Assert.Equal(Row.Bounds.Top + Main.listEnvironmentUser.Top, Main.txtEnvironmentUserValueEdit.Top)

            Main.listEnvironmentSystem.Items(0).Selected = True
            Assert.True(Main.txtEnvironmentSystemValueEdit.Visible)
            Assert.Equal("", Main.txtEnvironmentSystemValueEdit.Text)
        End Using
    End Sub

End Class
