' Lets the form edit user and machine environment variables and manage a list of Internet Explorer
' search engines. Environment edits go through overlay text boxes placed over list cells; when an
' overlay loses focus, UpdateEnvironmentVariableNameOrValue writes the change and refreshes that
' list. Search engines are held in two parallel settings lists, names and URLs, kept in step by
' index. Each ticked engine also has a registry key under a fresh GUID, recorded in
' SearchEngineGUIDs so that unticking can delete it. A ListView subclass turns vertical scroll
' messages into events, and these hide the overlays.
Imports System.Security.AccessControl
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Structure SearchEngine
        Public Name As String
        Public GUID As String
    End Structure

#Region "Members"

#End Region

#Region "Events"
#Region "Environment Variables"
    Private Sub txtEnvironmentUserValueEdit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnvironmentUserValueEdit.LostFocus
        txtEnvironmentUserValueEdit.Visible = False

        Dim SelectedValue As String = txtEnvironmentUserValueEdit.Text

        ' The Tag holds the subitem being edited; if it is Nothing, no cell was ever picked and
        ' there is nothing to save.
        Dim SelectedItem As ListViewItem.ListViewSubItem = txtEnvironmentUserValueEdit.Tag
        If SelectedItem Is Nothing Then Exit Sub

        ' A name starting with ChrW(0) marks a value cell, and the rest of the name is the
        ' variable name. Any other name is a name cell, so the typed text is a new name rather
        ' than a value.
        If SelectedItem.Name(0) = ChrW(0) Then
            UpdateEnvironmentVariableNameOrValue(SelectedItem.Name.Substring(1), SelectedValue, False, EnvironmentVariableTarget.User)
        Else
            UpdateEnvironmentVariableNameOrValue(SelectedItem.Name, SelectedValue, True, EnvironmentVariableTarget.User)
        End If
    End Sub

    Private Sub listEnvironmentSystem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listEnvironmentSystem.MouseMove
        ' While the overlay has focus, hovering must not move it to another cell, or the text
        ' being typed would be lost.
        If txtEnvironmentSystemValueEdit.Focused Then Exit Sub

        Dim HitTest As ListViewHitTestInfo = listEnvironmentSystem.HitTest(e.Location)
        If HitTest.SubItem IsNot Nothing Then
            SelectEnvironmentSystemItem(HitTest.SubItem)
        End If
    End Sub

    Private Sub listEnvironmentSystem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listEnvironmentSystem.SelectedIndexChanged
        ' Only the first subitem is used, because of the Exit For. That is the name column, so
        ' selecting a row by keyboard or click opens its name for editing.
        For Each Index As Integer In listEnvironmentSystem.SelectedIndices
            If Index = -1 Then Continue For
            For Each Item As ListViewItem.ListViewSubItem In listEnvironmentSystem.Items(Index).SubItems
                SelectEnvironmentSystemItem(Item)
                Exit For
            Next
        Next
    End Sub

    Private Sub SelectEnvironmentSystemItem(ByVal item As ListViewItem.ListViewSubItem)
        ' Machine variables can be edited only with admin access; otherwise the overlay never
        ' appears.
        If HasAdminAccess = False Then Exit Sub
        With Me.txtEnvironmentSystemValueEdit
            ' Re-picking the cell already being edited returns early, so repeated mouse moves over
            ' it don't reset the typed text.
            If item Is .Tag Then Exit Sub

            .Tag = item
            .Text = item.Text

            ' Subitem bounds are relative to the list, so the list's offset is added (and the
            ' group's for Left) to line the box up with the cell.
            .Top = item.Bounds.Top + listEnvironmentSystem.Top
            .Left = item.Bounds.Left + listEnvironmentSystem.Left + groupEnvironmentSystem.Left
            .Width = item.Bounds.Width
            .Visible = True

            ' The placeholder row shows STR_ADD_SETTING as text; the box starts empty so the user
            ' types a fresh name or value.
            If .Text = STR_ADD_SETTING Then .Text = String.Empty
        End With
    End Sub

    Private Sub listEnvironmentSystem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles listEnvironmentSystem.MouseLeave

    End Sub

    Private Sub listEnvironment_ViewportScrolling() Handles listEnvironmentUser.ViewportScrolling, listEnvironmentSystem.ViewportScrolling
        ' The overlays sit at fixed positions, so after scrolling they would cover the wrong rows;
        ' hiding them avoids that.
        txtEnvironmentUserValueEdit.Visible = False
        txtEnvironmentSystemValueEdit.Visible = False
    End Sub

    Private Sub txtEnvironmentSystemValueEdit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnvironmentSystemValueEdit.LostFocus
        txtEnvironmentSystemValueEdit.Visible = False

        Dim SelectedValue As String = txtEnvironmentSystemValueEdit.Text
        Dim SelectedItem As ListViewItem.ListViewSubItem = txtEnvironmentSystemValueEdit.Tag
        If SelectedItem Is Nothing Then Exit Sub

        If SelectedItem.Name(0) = ChrW(0) Then
            UpdateEnvironmentVariableNameOrValue(SelectedItem.Name.Substring(1), SelectedValue, False, EnvironmentVariableTarget.Machine)
        Else
            UpdateEnvironmentVariableNameOrValue(SelectedItem.Name, SelectedValue, True, EnvironmentVariableTarget.Machine)
        End If
    End Sub

    Private Sub UpdateEnvironmentVariableNameOrValue(ByVal Name As String, ByVal NewNameOrValue As String, ByVal UpdateName As Boolean, ByVal Target As EnvironmentVariableTarget)
        ' The placeholder row creates a new variable. Editing its name cell uses the typed text as
        ' the name with value " ", since an empty value would delete the variable. Editing its
        ' value cell asks for a name instead. Example: typing X in the name cell leads to writing
        ' X=" ".
        If Name = STR_ADD_SETTING Then
            If UpdateName Then
                If NewNameOrValue.Length = 0 Then Exit Sub
                If Trim(NewNameOrValue) = STR_ADD_SETTING Then
                    Exit Sub
                Else
                    Name = NewNameOrValue
                    NewNameOrValue = " "
                    UpdateName = False
                End If
            Else
                If NewNameOrValue.Length = 0 Then Exit Sub

                Name = InputBox("Please enter a name for this setting", "Name Setting")
                If Name.Length = 0 Then Exit Sub
            End If

            ' IIf picks the list for this target, and the loop keeps asking until the name is
            ' unused there. An empty answer (Cancel) abandons the edit.
            Do While CType(IIf(Target = EnvironmentVariableTarget.User, listEnvironmentUser, listEnvironmentSystem), ListView).Items.ContainsKey(Name)
                Name = InputBox("A setting called " & Name & " already exists. Please select a new name.", "Name Clash", Name)
                If Name.Length = 0 Then Exit Sub
            Loop
        End If

        Try
            If UpdateName Then
                If Name = NewNameOrValue Then Exit Sub

                ' A rename must not land on an existing variable, or that variable would be
                ' overwritten.
                Do While CType(IIf(Target = EnvironmentVariableTarget.User, listEnvironmentUser, listEnvironmentSystem), ListView).Items.ContainsKey(NewNameOrValue)
                    NewNameOrValue = InputBox("A setting called " & NewNameOrValue & " already exists. Please select a new name.", "Name Clash", NewNameOrValue)
                    If NewNameOrValue.Length = 0 Then Exit Sub
                Loop

                ' Clearing a name cell deletes the variable itself.
                If NewNameOrValue.Length = 0 Then
                    Environment.SetEnvironmentVariable(Name, Nothing, Target)
                    Exit Try
                Else
                    ' A rename is a read, a delete and a write. For example, renaming FOO (value
                    ' 1) to BAR keeps 1, removes FOO, then falls through to write BAR=1.
                    Dim OldValue As String = Environment.GetEnvironmentVariable(Name, Target)
                    Environment.SetEnvironmentVariable(Name, Nothing, Target)
                    Name = NewNameOrValue
                    NewNameOrValue = OldValue
                End If
            End If

            ' Skips the write when nothing changed. The list refresh is skipped too, because Exit
            ' Sub leaves before it.
            If Environment.GetEnvironmentVariable(Name, Target) = NewNameOrValue Then Exit Sub
            Environment.SetEnvironmentVariable(Name, NewNameOrValue, Target)
        Catch ex As Security.SecurityException
            MsgBox("TweakVista was unable to save settings due to a security problem." & vbNewLine & _
                   "Check that you have the required righs and that TweakVista is running in elevated mode." & vbNewLine & _
                   vbNewLine & _
                   ex.Message, MsgBoxStyle.Exclamation, "Save Failed")
        Catch ex As Exception
            MsgBox("TweakVista was unable to save settings." & vbNewLine & _
                   vbNewLine & _
                   ex.Message, MsgBoxStyle.Exclamation, "Save Failed")
        End Try
        ' Reached after a successful write and after either error message, so the list always
        ' shows what is now stored.
        UpdateEnvironmentListviews(Target)
    End Sub

    Private Sub listEnvironmentEither_SystemColorsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listEnvironmentUser.SystemColorsChanged, listEnvironmentSystem.SystemColorsChanged
        ' Repaints the placeholder row in the grey text colour after a theme change. A row keyed
        ' STR_ADD_SETTING must exist in each list.
        CType(sender, ListView).Items(STR_ADD_SETTING).ForeColor = Color.FromKnownColor(KnownColor.GrayText)
    End Sub
#End Region

#Region "IE"
    Private Sub cmdIEDeleteSearchEngine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIEDeleteSearchEngine.Click
        If clbIESearchEngines.SelectedIndex = -1 Then Exit Sub

        Dim SearchEngineName As String = clbIESearchEngines.SelectedItem.ToString
        If MsgBoxResult.No = MsgBox("This will remove " & SearchEngineName & " from the list of potential search engines. Are you sure you want to do this?" & vbNewLine & vbNewLine & _
                                    "To simply hide a search engine, untick it in the list.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) Then Exit Sub

        ' Unticking first raises ItemCheck while the item still exists, so anything handling that
        ' event can read its name by index.
        If clbIESearchEngines.GetItemChecked(clbIESearchEngines.SelectedIndex) = True Then
            clbIESearchEngines.SetItemChecked(clbIESearchEngines.SelectedIndex, False)
        End If

        ' Names and URLs are parallel lists, so the entry at the same index is removed from both.
        ' The URL is removed only if that index exists.
        Dim SettingIndex As Integer = My.Settings.SearchEngineNames.IndexOf(SearchEngineName)
        If SettingIndex > -1 Then
            My.Settings.SearchEngineNames.RemoveAt(SettingIndex)
            If SettingIndex < My.Settings.SearchEngineURLs.Count Then My.Settings.SearchEngineURLs.RemoveAt(SettingIndex)
        End If
        clbIESearchEngines.Items.RemoveAt(clbIESearchEngines.SelectedIndex)
    End Sub

    Private Sub cmdIENewSearchEngine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIENewSearchEngine.Click
        Dim SearchEngineName As String = InputBox("What is the name of this search engine?")
        If SearchEngineName.Length = 0 Then Exit Sub

        ' FindStringExact is not case-sensitive, so "Foo" matches an existing "foo". That entry is
        ' selected, because later steps read the name from the selected item.
        Dim ExistingIndex As Integer = clbIESearchEngines.FindStringExact(SearchEngineName)
        If ExistingIndex > -1 Then
            clbIESearchEngines.SelectedIndex = ExistingIndex

            If MsgBoxResult.No = MsgBox("There is already a search engine called " & SearchEngineName & " - do you wish to replace it?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Replace Existing Engine") Then
                Exit Sub
            End If
        End If

        Dim SearchEngineUrl As String = InputBox("Please use your search engine to search for 'TweakVista' (without the quote marks), then copy the URL from the search result page and paste it into the box below.", "Identify Search Query", "")
        If SearchEngineUrl.Length = 0 Then Exit Sub

        ' Each spelling of the sample query becomes the {searchTerms} template token. For example,
        ' "...?q=TweakVista&x=1" becomes "...?q={searchTerms}&x=1". Replace is case-sensitive,
        ' hence the separate variants; the quoted one goes first, before its quotes are left behind.
        SearchEngineUrl = SearchEngineUrl.Replace("'TweakVista'", "{searchTerms}")
        SearchEngineUrl = SearchEngineUrl.Replace("TweakVista", "{searchTerms}")
        SearchEngineUrl = SearchEngineUrl.Replace("Tweak Vista", "{searchTerms}")
        SearchEngineUrl = SearchEngineUrl.Replace("tweakvista", "{searchTerms}")
        SearchEngineUrl = SearchEngineUrl.Replace("tweak vista", "{searchTerms}")
        SearchEngineUrl = InputBox("TweakVista has determined the following query string for this search engine. Please adjust if desired, then press OK to continue.", "Search Query Determined", SearchEngineUrl)
        If SearchEngineUrl.Length = 0 Then Exit Sub

        Dim Engine As RegistryKey
        If ExistingIndex > -1 Then
            ' Only a ticked engine has a SearchScopes key. The saved URL is the one written when the
            ' engine is ticked again, and it is kept between runs.
            If clbIESearchEngines.GetItemChecked(ExistingIndex) Then
                Engine = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\SearchScopes\" & SearchEngineGUIDs(clbIESearchEngines.SelectedItem.ToString), True)
                Engine.SetValue(Nothing, SearchEngineName)
                Engine.SetValue("DisplayName", SearchEngineName)
                Engine.SetValue("URL", SearchEngineUrl)
                Engine.Close()
            End If
            ' The saved URL is updated whether or not the engine is ticked. It is stored at the
            ' index of the selected item's name, which can differ from the typed name in case
            ' only.
            My.Settings.SearchEngineURLs(My.Settings.SearchEngineNames.IndexOf(clbIESearchEngines.SelectedItem.ToString)) = SearchEngineUrl
        Else
            My.Settings.SearchEngineNames.Add(SearchEngineName)
            My.Settings.SearchEngineURLs.Add(SearchEngineUrl)
            ' Ticking the new item raises ItemCheck with NewValue Checked, the same path a user's
            ' tick takes.
            ExistingIndex = clbIESearchEngines.Items.Add(SearchEngineName)
            clbIESearchEngines.SetItemChecked(ExistingIndex, True)
        End If
        clbIESearchEngines.SetSelected(ExistingIndex, True)
    End Sub

    Private Sub clbIESearchEngines_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        Dim SearchEngineName As String = clbIESearchEngines.Items(e.Index).ToString

        If e.NewValue = CheckState.Checked Then
            ' Each tick makes a new GUID, so untick then tick creates a new key rather than
            ' reusing the old one. The braces give the usual registry form of a GUID.
            Dim SearchEngineGuid As String = "{" & Guid.NewGuid().ToString & "}"

            Try
                Dim Engine As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\SearchScopes\" & SearchEngineGuid, RegistryKeyPermissionCheck.ReadWriteSubTree)
                Engine.SetValue(Nothing, SearchEngineName)
                Engine.SetValue("DisplayName", SearchEngineName)
                ' The URL is found by the name's index in the parallel settings lists. SortIndex
                ' records the item's position in the list.
                Engine.SetValue("URL", My.Settings.SearchEngineURLs(My.Settings.SearchEngineNames.IndexOf(SearchEngineName)))
                Engine.SetValue("SortIndex", e.Index)
                Engine.Close()

                ' The GUID is recorded only after the key is written, so a failed write leaves no
                ' mapping behind.
                SearchEngineGUIDs(SearchEngineName) = SearchEngineGuid
            Catch ex As Exception
                MsgBox("Unable to add search engine entry to the registry:" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
            End Try

        Else
            Try
                ' The key is found through the GUID recorded when the engine was ticked. Any
                ' failure, including a missing mapping, is reported, and the method then goes on
                ' to drop the mapping.
                Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Internet Explorer\SearchScopes\" & SearchEngineGUIDs(clbIESearchEngines.Items(e.Index).ToString))
            Catch ex As Exception
                MsgBox("Unable to remove search engine entry from the registry:" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
            End Try

            If SearchEngineGUIDs.ContainsKey(SearchEngineName) Then SearchEngineGUIDs.Remove(SearchEngineName)
        End If
    End Sub

    Private Sub clbIESearchEngines_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbIESearchEngines.SelectedIndexChanged
        ' Delete needs a selected engine, so the button follows the selection.
        cmdIEDeleteSearchEngine.Enabled = (clbIESearchEngines.SelectedIndex > -1)
    End Sub
#End Region

#Region "Linklabels"
    Private Sub linkTweakVista_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkTweakVista.LinkClicked
        ' Opens the label's own text with the shell's default handler.
        Process.Start(linkTweakVista.Text)
    End Sub

    Private Sub linkAboutCopyright_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkAboutCopyright.LinkClicked
        Process.Start("http://www.publisher.example/")
    End Sub
#End Region

#Region "Misc"
#End Region
#End Region

    ' Catch Windows messages sent to the listviews

    Public Class ScrollCatcherListView : Inherits ListView

        Private Const WM_VSCROLL As Int32 = &H115

        Public Enum ScrollBarActions As Integer
            SB_LINEUP = 0
            SB_LINEDOWN = 1
            SB_PAGEUP = 2
            SB_PAGEDOWN = 3
            SB_THUMBPOSITION = 4
            SB_THUMBTRACK = 5
            SB_TOP = 6
            SB_BOTTOM = 7
            SB_ENDSCROLL = 8
        End Enum

        Public Event ViewportScrolled()
        Public Event ViewportScrolling()

        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            ' 0x115 is the Win32 vertical scroll message. The base WndProc still runs afterwards,
            ' so the list scrolls as usual.
            If m.Msg.Equals(WM_VSCROLL) Then
                ' The whole WParam is compared, so thumb messages, whose high word carries a
                ' position, never equal SB_ENDSCROLL. Every scroll code except a bare
                ' end-of-scroll raises ViewportScrolling.
                If m.WParam.ToInt32 = ScrollBarActions.SB_ENDSCROLL Then
                    RaiseEvent ViewportScrolled()
                Else
                    RaiseEvent ViewportScrolling()
                End If
            End If
            MyBase.WndProc(m)
        End Sub

        Private Sub ScrollCatcherListView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
            Select Case e.KeyCode
                ' Keys that can move the view raise ViewportScrolled, the same event as
                ' end-of-scroll.
                Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown
                    RaiseEvent ViewportScrolled()
            End Select
        End Sub
    End Class

End Class
