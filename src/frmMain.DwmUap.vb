' Reads and writes per-user DWM registry values and machine-wide UAP policy values, mirroring each
' one into checkboxes, radio buttons, trackbars and a numeric box; it also manages local group
' membership and fills the environment-variable list views. Load opens the two shared registry
' keys and sets HasAdminAccess. The tab Layout handlers then pull current values into the
' controls, and each control's change handler writes its value straight back to the same key.
' Because the Layout handlers assign Checked and Value, they raise those change handlers too, so
' loading a tab rewrites many of the values it has just read. Every policy write is gated on
' HasAdminAccess, and every DWM write on DWMkey not being Nothing.
Imports System.IO
Imports Microsoft.Win32
Imports System.Threading
Imports System.DirectoryServices
Imports System.ServiceProcess

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the two list boxes from the local Administrators and Users groups through the WinNT
    ''' provider. Any failure is swallowed, so a list may stay empty or be left partly filled.
    ''' </summary>
    Private Sub UpdateUAPListboxes()
        Try
            Dim AdminGroup As New DirectoryEntry("WinNT://./Administrators,group")
            Dim admins As ActiveDs.IADsMembers = CType(AdminGroup.Invoke("Members"), ActiveDs.IADsMembers)
            ' The one-element filter {"user"} limits each member enumeration to user objects, so
            ' nested groups and other member types are not listed. The same array is reused for
            ' the Users group below.
            Dim param(0) As Object
            param(0) = "user"
            admins.Filter = param
            lstAdministrators.Items.Clear()
            ' Each list is cleared just before it is filled, so calling this again replaces the
            ' entries rather than appending to them.
            For Each admin As ActiveDs.IADsUser In admins
                lstAdministrators.Items.Add(admin.Name)
            Next

            Dim UsersGroup As New DirectoryEntry("WinNT://./Users,group")
            Dim users As ActiveDs.IADsMembers = CType(UsersGroup.Invoke("Members"), ActiveDs.IADsMembers)
            users.Filter = param
            lstUsers.Items.Clear()
            For Each User As ActiveDs.IADsUser In users
                lstUsers.Items.Add(User.Name)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the user or machine environment list view; any other target leaves both views
    ''' untouched. The two branches differ only in which view they fill and which scope they read.
    ''' </summary>
    Private Sub UpdateEnvironmentListviews(ByVal Target As System.EnvironmentVariableTarget)
        Dim item As System.Windows.Forms.ListViewItem
        Dim setting As DictionaryEntry
        If Target = EnvironmentVariableTarget.User Then
            ' BeginUpdate and EndUpdate bracket the rebuild so the view repaints once rather than
            ' once per row.
            listEnvironmentUser.BeginUpdate()
            listEnvironmentUser.Items.Clear()
            ' Row 0 is a grey placeholder whose text is STR_ADD_SETTING and whose value cell is
            ' empty; the real variables follow it.
            item = listEnvironmentUser.Items.Add(STR_ADD_SETTING)
            ' Each name cell carries the variable name, and its value cell carries the same name
            ' prefixed with a NUL character, which keeps the two names distinct. For PATH, the
            ' names become "PATH" and NUL + "PATH".
            item.SubItems.Add("").Name = vbNullChar & STR_ADD_SETTING
            item.SubItems(0).Name = STR_ADD_SETTING
            item.ForeColor = Color.FromKnownColor(KnownColor.GrayText)
            ' Rows follow the enumeration order of the returned dictionary; nothing here sorts
            ' them.
            For Each setting In Environment.GetEnvironmentVariables(EnvironmentVariableTarget.User)
                item = listEnvironmentUser.Items.Add(CStr(setting.Key))
                item.SubItems(0).Name = item.Text
                item.SubItems.Add(CStr(setting.Value)).Name = vbNullChar & item.Text
            Next
            listEnvironmentUser.EndUpdate()
        ElseIf Target = EnvironmentVariableTarget.Machine Then
            listEnvironmentSystem.BeginUpdate()
            listEnvironmentSystem.Items.Clear()
            item = listEnvironmentSystem.Items.Add(STR_ADD_SETTING)
            item.SubItems.Add("").Name = vbNullChar & STR_ADD_SETTING
            item.SubItems(0).Name = STR_ADD_SETTING
            item.ForeColor = Color.FromKnownColor(KnownColor.GrayText)
            For Each setting In Environment.GetEnvironmentVariables(EnvironmentVariableTarget.Machine)
                item = listEnvironmentSystem.Items.Add(CStr(setting.Key))
                item.SubItems(0).Name = item.Text
                item.SubItems.Add(CStr(setting.Value)).Name = vbNullChar & item.Text
            Next
            listEnvironmentSystem.EndUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared registry keys before any tab handler uses them, chooses between editable
    ''' and read-only UAP mode, and shows the version and build-warning labels.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) _
                                             Handles MyBase.Load
        ' Grab a reference to DWM registry
        DWMkey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\DWM")

        ' CreateSubKey under HKLM asks for write access, so HasAdminAccess is set True only when
        ' that succeeds. When it is refused, the Catch disables every UAP control and reopens the
        ' key read-only.
        Try
            Policieskey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System")
            HasAdminAccess = True
        Catch ex As Exception
            ' Cannot open policies key with write access, enter read-only mode
            chkEnableUAP.Enabled = False
            chkEnableUAPVirtualization.Enabled = False
            chkUAPInstallations.Enabled = False
            radioUAPAdminPromptCredentials.Enabled = False
            radioUAPAdminPromptConfirm.Enabled = False
            radioUAPAdminPromptNone.Enabled = False
            radioUAPUserPromptCredentials.Enabled = False
            radioUAPUserPromptNone.Enabled = False
            lstUsers.Enabled = False
            lstAdministrators.Enabled = False
            lblUAPWarning1.Visible = True

            lblUAPWarning2.Visible = True

            ' Opened with writable False; if the key does not exist this yields Nothing, and
            ' tabUAP_Layout then returns without reading anything.
            Policieskey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", False)
        End Try

        lblAboutVersion.Text = "Version " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major & "." & Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor & "." & Reflection.Assembly.GetExecutingAssembly().GetName().Version.Build

        ' CurrentBuildNumber is read as stored and converted to Integer on assignment; a missing
        ' value defaults to 0.
        Dim currentBuild As Integer = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion").GetValue("CurrentBuildNumber", 0)
        If currentBuild <> EXPECTED_BUILD Then

            ' The label's own design-time text serves as the format string, with EXPECTED_BUILD as
            ' argument {0} and the running build as {1}.
            lblVersionWarning1.Text = String.Format(lblVersionWarning1.Text, EXPECTED_BUILD, currentBuild)
            lblVersionWarning1.Visible = True
            lblVersionWarning2.Visible = True
        End If

    End Sub
    Private Sub tabDWM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabDWM.Click

    End Sub

    ''' <summary>
    ''' Runs on every layout pass of the tab, not just once, and re-reads each DWM value into its
    ''' control each time.
    ''' </summary>
    Private Sub tabDWM_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles tabDWM.Layout
        ' Update UI
        If DWMkey Is Nothing Then
            Return
        End If

        ' First check if the UxSms service is set to start automatically
        Try
            ' A missing UxSms key gives Nothing, so GetValue throws and the Catch disables the
            ' startup checkbox. The same happens if Start holds something other than an integer,
            ' because DirectCast then fails.
            Dim UxSmsKey As RegistryKey = Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\UxSms", False)
            ' The box is checked only when Start equals SERVICE_AUTO_START; an absent Start value
            ' counts as SERVICE_DEMAND_START.
            chkDWMStartup.Checked = (SERVICE_AUTO_START = DirectCast(UxSmsKey.GetValue("Start", SERVICE_DEMAND_START), Integer))
            UxSmsKey.Close()
        Catch ex As Exception
            chkDWMStartup.Enabled = False
        End Try

        Try
            ' Values are compared as text, so a DWORD 0 becomes "0". EnableMachineCheck and
            ' UseAlternateButtons are shown inverted: each box is checked when the stored value is
            ' 0, which matches their handlers writing 0 when checked.
            chkDWMMachineCheck.Checked = (0 = String.Compare("0", DWMkey.GetValue("EnableMachineCheck", "1")))
            chkElongatedButtons.Checked = (0 = String.Compare("0", DWMkey.GetValue("UseAlternateButtons", "0")))
            chkSoftwareD3D.Checked = (0 = String.Compare("1", DWMkey.GetValue("ForceSoftwareD3D", "0")))
            chkDPIScaling.Checked = (0 = String.Compare("1", DWMkey.GetValue("UseDPIScaling", "1")))
            chkSlowAnimOnShift.Checked = (0 = String.Compare("1", DWMkey.GetValue("AnimationsShiftKey", "0")))
            chkWindowBlur.Checked = (0 = String.Compare("1", DWMkey.GetValue("Blur", "1")))
            ' TrackBar.Value throws when the stored sigma lies outside the bar's Minimum to
            ' Maximum range; that lands in the Catch and skips the remaining reads. Setting Value
            ' in code does not raise Scroll, so this line writes nothing back.
            trkWindowBlurLevel.Value = DWMkey.GetValue("BlurSigma", 30)
            chkNonSeparableBlur.Checked = (0 = String.Compare("1", DWMkey.GetValue("UseNonSeperableBlur", "0")))
            ' Max3DWindows is optional: its absence means no limit, and the related controls keep
            ' their designed state.
            Dim max3DWindows As Object = DWMkey.GetValue("Max3DWindows")
            If max3DWindows IsNot Nothing Then
                ' Checking the box first runs chkLimitCoolSwitch_CheckedChanged, which writes the
                ' numeric box's current value. Assigning Value two lines later raises ValueChanged
                ' and overwrites that with the stored count, so this order ends with the stored
                ' number. A stored count outside the box's range throws into the Catch.
                chkLimitCoolSwitch.Checked = True
                nudLimitCoolSwitchCount.Enabled = True
                nudLimitCoolSwitchCount.Value = CType(max3DWindows, Integer)
            End If
            chkMinMaxAnimations.Checked = (0 = String.Compare("1", DWMkey.GetValue("Animations", "1")))
        Catch ex As Exception
            ' One message covers any failure in the reads above; controls that were already set
            ' keep their new values.
            MessageBox.Show("There was an error loading TweakVista. Ensure that you are on an account with Administrator rights.", "Error Loading TweakVista")
        End Try
    End Sub


    ''' <summary>
    ''' Inverted mapping: checked writes 0 and unchecked writes 1, matching the "0" test in
    ''' tabDWM_Layout.
    ''' </summary>
    Private Sub chkDWMMachineCheck_CheckedChanged(ByVal sender As Object, _
                                                  ByVal e As System.EventArgs) Handles chkDWMMachineCheck.CheckedChanged
        If DWMkey IsNot Nothing Then
            ' IIf returns an Object holding Integer 0 or 1, so SetValue stores a DWORD.
            DWMkey.SetValue("EnableMachineCheck", IIf(chkDWMMachineCheck.Checked, 0, 1))
        End If
    End Sub

    Private Sub chkSoftwareD3D_CheckedChanged(ByVal sender As Object, _
                                                             ByVal e As System.EventArgs) Handles chkSoftwareD3D.CheckedChanged
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("ForceSoftwareD3D", IIf(chkSoftwareD3D.Checked, 1, 0))
        End If
    End Sub

    ''' <summary>
    ''' Restarts the uxsms service on the UI thread, which blocks the form; the wait cursor and the
    ''' disabled button show this until the end.
    ''' </summary>
    Private Sub cmdStartDWM_Click(ByVal sender As Object, _
                                                   ByVal e As System.EventArgs) Handles cmdStartDWM.Click
        cmdStartDWM.Text = "Please wait..."
        cmdStartDWM.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Dim uxsms As ServiceProcess.ServiceController = New ServiceProcess.ServiceController()
        uxsms.ServiceName = "uxsms"
        ' Stop failures, such as the service already being stopped, are ignored. Stop does not
        ' wait for the stopped state, so the fixed one-second sleep is the only pause before
        ' Start.
        Try
            uxsms.Stop()
            Thread.Sleep(1000)
        Catch ex As Exception
        End Try
        Try
            ' If Start throws, the helper UxSsRestart.exe in the program folder is tried; only
            ' when that also fails does the user see both error messages.
            uxsms.Start()
        Catch ex As Exception
            Try

                Dim startinfo As ProcessStartInfo = New ProcessStartInfo()
                startinfo.CreateNoWindow = True
                startinfo.FileName = Application.StartupPath & "\UxSsRestart.exe"
                ' The backup tool is looked up beside the program and given up to 30 seconds.
                ' Running past that timeout is not reported as a failure.
                Process.Start(startinfo).WaitForExit(30000)
            Catch ex2 As Exception
                MsgBox("Unable to restart DWM. You may have to logoff, or run UxSsRestart.exe with Admin credentials." & vbCrLf & vbCrLf & _
                        "Primary method failure: " & ex.Message & vbCrLf & "Backup method failure: " & ex2.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Unable to Restart DWM")
            End Try
        End Try
        ' Every failure above is caught, so execution always reaches this point and the button and
        ' cursor are restored.
        uxsms.Dispose()
        Cursor.Current = Cursors.Default
        cmdStartDWM.Enabled = True
        cmdStartDWM.Text = "Restart DWM"
    End Sub

    ''' <summary>
    ''' Inverted like EnableMachineCheck: checking the box writes 0 to UseAlternateButtons.
    ''' </summary>
    Private Sub chkElongatedButtons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkElongatedButtons.CheckedChanged
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("UseAlternateButtons", IIf(chkElongatedButtons.Checked, 0, 1))
        End If
    End Sub

    Private Sub chkDPIScaling_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDPIScaling.CheckedChanged
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("UseDPIScaling", IIf(chkDPIScaling.Checked, 1, 0))
        End If
    End Sub

    ''' <summary>
    ''' Writes the service Start type under HKLM with write access; without permission the exception
    ''' is swallowed and nothing is saved. This also runs whenever tabDWM_Layout sets Checked.
    ''' </summary>
    Private Sub chkDWMStartup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDWMStartup.CheckedChanged
        Try
            Dim UxSmsKey As RegistryKey = Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\UxSms", True)
            UxSmsKey.SetValue("Start", IIf(chkDWMStartup.Checked, SERVICE_AUTO_START, SERVICE_DEMAND_START))
            UxSmsKey.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkSlowAnimOnShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSlowAnimOnShift.CheckedChanged
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("AnimationsShiftKey", IIf(chkSlowAnimOnShift.Checked, 1, 0))
        End If
    End Sub

    Private Sub chkWindowBlur_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWindowBlur.CheckedChanged
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("Blur", IIf(chkWindowBlur.Checked, 1, 0))
        End If
    End Sub

    ''' <summary>
    ''' Scroll fires only for user movement, so BlurSigma is written when the user drags or keys the
    ''' bar, not when tabDWM_Layout loads it.
    ''' </summary>
    Private Sub trkWindowBlurLevel_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkWindowBlurLevel.Scroll
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("BlurSigma", trkWindowBlurLevel.Value)
        End If
    End Sub

    Private Sub chkMinMaxAnimations_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMinMaxAnimations.CheckedChanged
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("Animations", IIf(chkMinMaxAnimations.Checked, 1, 0))
        End If

    End Sub

    ''' <summary>
    ''' When checked, enables the count box and stores its value. Unchecking disables the box and
    ''' removes Max3DWindows, which tabDWM_Layout then reads as no limit.
    ''' </summary>
    Private Sub chkLimitCoolSwitch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLimitCoolSwitch.CheckedChanged
        If DWMkey IsNot Nothing Then
            If chkLimitCoolSwitch.Checked Then
                nudLimitCoolSwitchCount.Enabled = True
                DWMkey.SetValue("Max3DWindows", Convert.ToInt32(nudLimitCoolSwitchCount.Value))
            Else
                nudLimitCoolSwitchCount.Enabled = False
                ' DeleteValue with a single argument throws if Max3DWindows is already absent.
                DWMkey.DeleteValue("Max3DWindows")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes on every change, including changes made in code, whether or not the limit checkbox is
    ''' checked.
    ''' </summary>
    Private Sub nudLimitCoolSwitchCount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudLimitCoolSwitchCount.ValueChanged
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("Max3DWindows", Convert.ToInt32(nudLimitCoolSwitchCount.Value))
        End If
    End Sub
    Private Sub chkNonSeparableBlur_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNonSeparableBlur.CheckedChanged
        If DWMkey IsNot Nothing Then
            DWMkey.SetValue("UseNonSeperableBlur", IIf(chkNonSeparableBlur.Checked, 1, 0))
        End If
    End Sub
    ''' <summary>
    ''' Writes the embedded pageColorization bytes to a randomly named .lnk file in the temp folder,
    ''' opens it through explorer, and then deletes it.
    ''' </summary>
    Private Sub lnkColorization_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkColorization.LinkClicked
        Dim lnkPath As String = System.IO.Path.GetTempPath() & System.IO.Path.GetRandomFileName() & ".lnk"
        Dim lnkStream As New System.IO.FileStream(lnkPath, FileMode.Create)
        lnkStream.Write(My.Resources.pageColorization, 0, My.Resources.pageColorization.Length)
        lnkStream.Close()
        ' Shell with Wait set to True blocks until the explorer process exits; the extra second
        ' after that gives the opened shortcut time before the file is deleted.
        Shell("explorer """ & lnkPath & """", AppWinStyle.Hide, True)
        Thread.Sleep(1000)
        System.IO.File.Delete(lnkPath)
    End Sub

    Private Sub lnkColorDialog_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkColorDialog.LinkClicked
        Shell("control color", AppWinStyle.MinimizedFocus)
    End Sub

    ''' <summary>
    ''' ValueChanged also fires for changes made in code, so cmdResetMagnification_Click reaches the
    ''' registry through this handler. With no DWM key, even the label is left unchanged.
    ''' </summary>
    Private Sub trkMagnification_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkMagnification.ValueChanged
        If DWMkey IsNot Nothing Then
            lblMagnificationValue.Text = trkMagnification.Value & "%"
            DWMkey.SetValue("MagnificationPercent", trkMagnification.Value)
        End If
    End Sub

    ''' <summary>
    ''' Writes no registry value itself. Setting 100 raises trkMagnification_ValueChanged, but only
    ''' if the bar was not already at 100.
    ''' </summary>
    Private Sub cmdResetMagnification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetMagnification.Click
        trkMagnification.Value = 100
    End Sub

    ''' <summary>
    ''' An empty box is ignored. Otherwise the text goes to Process.Start as a file, document or
    ''' command, and a failure is reported with that text and the exception message.
    ''' </summary>
    Private Sub cmdScalingRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScalingRun.Click
        If txtScalingRun.Text.Length > 0 Then
            Try
                Process.Start(txtScalingRun.Text)
            Catch ex As Exception
                MsgBox("Could not start '" & txtScalingRun.Text & "'" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Unable to start application")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Runs on every layout pass of the UAP tab and re-reads the policy values. In read-only mode
    ''' the controls are disabled but are still refreshed from the read-only key.
    ''' </summary>
    Private Sub tabUAP_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles tabUAP.Layout
        If Policieskey Is Nothing Then
            Return
        End If
        ' Missing values default to "1", so EnableLUA, EnableVirtualization and
        ' EnableInstallerDetection all show as checked when absent.
        chkEnableUAP.Checked = (0 = String.Compare("1", Policieskey.GetValue("EnableLUA", "1")))
        chkEnableUAPVirtualization.Checked = (0 = String.Compare("1", Policieskey.GetValue("EnableVirtualization", "1")))
        chkUAPInstallations.Checked = (0 = String.Compare("1", Policieskey.GetValue("EnableInstallerDetection", "1")))
        ' A stored 0 means no prompt and 1 means credentials; 2, a missing value or any other
        ' number selects confirm.
        Select Case CInt(Policieskey.GetValue("ConsentPromptBehaviorAdmin", "2"))
            Case 0
                ' Assigning Checked raises CheckedChanged for the newly checked button and for the
                ' one it unchecks. Each handler writes only while its own button is checked, so
                ' one value is written per group.
                radioUAPAdminPromptNone.Checked = True
            Case 1
                radioUAPAdminPromptCredentials.Checked = True
            Case Else
                radioUAPAdminPromptConfirm.Checked = True
        End Select

        ' 0 selects no prompt; a missing value, 1 or any other number selects credentials.
        Select Case CInt(Policieskey.GetValue("ConsentPromptBehaviorUser", "1"))
            Case 0
                radioUAPUserPromptNone.Checked = True
            Case Else
                radioUAPUserPromptCredentials.Checked = True
        End Select


    End Sub

    ''' <summary>
    ''' Writes are skipped without HasAdminAccess, because Policieskey is then read-only or Nothing
    ''' and SetValue would throw.
    ''' </summary>
    Private Sub chkEnableUAP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableUAP.CheckedChanged
        If HasAdminAccess Then
            Policieskey.SetValue("EnableLUA", IIf(chkEnableUAP.Checked, 1, 0))
        End If

    End Sub

    Private Sub chkEnableUAPVirtualization_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableUAPVirtualization.CheckedChanged
        If HasAdminAccess Then
            Policieskey.SetValue("EnableVirtualization", IIf(chkEnableUAPVirtualization.Checked, 1, 0))
        End If
    End Sub

    Private Sub chkUAPInstallations_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUAPInstallations.CheckedChanged
        If HasAdminAccess Then
            Policieskey.SetValue("EnableInstallerDetection", IIf(chkUAPInstallations.Checked, 1, 0))
        End If
    End Sub

    ''' <summary>
    ''' Each radio handler writes only when its button becomes checked; the uncheck event of the
    ''' previously selected button writes nothing.
    ''' </summary>
    Private Sub radioUAPAdminPromptNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioUAPAdminPromptNone.CheckedChanged
        If HasAdminAccess AndAlso radioUAPAdminPromptNone.Checked Then
            Policieskey.SetValue("ConsentPromptBehaviorAdmin", 0)
        End If
    End Sub

    Private Sub radioUAPAdminPromptCredentials_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioUAPAdminPromptCredentials.CheckedChanged
        If HasAdminAccess AndAlso radioUAPAdminPromptCredentials.Checked Then
            Policieskey.SetValue("ConsentPromptBehaviorAdmin", 1)
        End If
    End Sub

    Private Sub radioUAPAdminPromptConfirm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioUAPAdminPromptConfirm.CheckedChanged
        If HasAdminAccess AndAlso radioUAPAdminPromptConfirm.Checked Then
            Policieskey.SetValue("ConsentPromptBehaviorAdmin", 2)
        End If
    End Sub

    Private Sub radioUAPUserPromptNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioUAPUserPromptNone.CheckedChanged
        If HasAdminAccess AndAlso radioUAPUserPromptNone.Checked Then
            Policieskey.SetValue("ConsentPromptBehaviorUser", 0)
        End If
    End Sub

    Private Sub radioUAPUserPromptCredentials_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioUAPUserPromptCredentials.CheckedChanged
        If HasAdminAccess AndAlso radioUAPUserPromptCredentials.Checked Then
            Policieskey.SetValue("ConsentPromptBehaviorUser", 1)
        End If
    End Sub

    Private Sub cmdUserToAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUserToAdmin.Click
        If Not HasAdminAccess Then Return
        If lstUsers.SelectedIndex = -1 Then
            Return
        End If
        Dim user As String = lstUsers.SelectedItem.ToString
        Dim UsersGroup As DirectoryEntry = New DirectoryEntry("WinNT://./Users,group")
        Dim AdminGroup As DirectoryEntry = New DirectoryEntry("WinNT://./Administrators,group")
        Try
            ' Removal from Users runs before the add to Administrators, and the two list boxes are
            ' updated only after both calls return without error.
            UsersGroup.Invoke("Remove", New Object() {"WinNT://" + Environment.MachineName + "/" + user})
            AdminGroup.Invoke("Add", New Object() {"WinNT://" + Environment.MachineName + "/" + user})
            ' Uses the current selection index, and the moved name is appended to the end of the
            ' other list.
            lstUsers.Items.RemoveAt(lstUsers.SelectedIndex)
            lstAdministrators.Items.Add(user)
        Catch ex As Exception
            MsgBox("Unable to perform this operation:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub
    ''' <summary>
    ''' Reverses cmdUserToAdmin_Click: it removes the account from Administrators first and then
    ''' adds it to Users. As there, the lists change only after both calls succeed.
    ''' </summary>
    Private Sub cmdAdminToUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdminToUser.Click
        If Not HasAdminAccess Then Return
        If lstAdministrators.SelectedIndex = -1 Then
            Return
        End If
        Dim user As String = lstAdministrators.SelectedItem.ToString
        ' Demoting the signed-in account asks for confirmation, with No as the default button.
        If user = Environment.UserName Then
            If MsgBoxResult.No = MsgBox("Are you sure you want to remove yourself from the Administrators group?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question) Then
                Return
            End If
        End If

        Dim UsersGroup As DirectoryEntry = New DirectoryEntry("WinNT://./Users,group")
        Dim AdminGroup As DirectoryEntry = New DirectoryEntry("WinNT://./Administrators,group")
        Try
            AdminGroup.Invoke("Remove", New Object() {"WinNT://" + Environment.MachineName + "/" + user})
            UsersGroup.Invoke("Add", New Object() {"WinNT://" + Environment.MachineName + "/" + user})
            lstAdministrators.Items.RemoveAt(lstAdministrators.SelectedIndex)
            lstUsers.Items.Add(user)
        Catch ex As Exception
            MsgBox("Unable to perform this operation:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' The move button stays disabled until a user is selected.
    ''' </summary>
    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUsers.SelectedIndexChanged

        cmdUserToAdmin.Enabled = (lstUsers.SelectedIndex > -1)
    End Sub
    Private Sub lstAdministrators_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAdministrators.SelectedIndexChanged
        ' The account named exactly "Administrator" cannot be demoted from here, because selecting
        ' it keeps the button disabled.
        cmdAdminToUser.Enabled = (lstAdministrators.SelectedIndex > -1) AndAlso (lstAdministrators.SelectedItem.ToString <> "Administrator")

    End Sub

    Private Sub lnkUserAccounts_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUserAccounts.LinkClicked
        Shell("control userpasswords2", AppWinStyle.MinimizedFocus)
    End Sub
    Private Sub lnkSecurityPolicy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSecurityPolicy.LinkClicked
        Shell("explorer " & Environment.SystemDirectory & "\secpol.msc", AppWinStyle.MinimizedFocus)
    End Sub
    ''' <summary>
    ''' Hovering moves the overlay editor onto the cell under the pointer, but not while the editor
    ''' has focus, so a cell being edited is not replaced.
    ''' </summary>
    Private Sub listEnvironmentUser_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listEnvironmentUser.MouseMove
        If Not txtEnvironmentUserValueEdit.Focused Then
            Dim hit As ListViewHitTestInfo = listEnvironmentUser.HitTest(e.Location)
            If Not hit.SubItem Is Nothing Then
                Me.SelectEnvironmentUserItem(hit.SubItem)
            End If
        End If


    End Sub

    ''' <summary>
    ''' For each selected row, only the first subitem (the name cell) is passed on, so when several
    ''' rows are selected the last one wins.
    ''' </summary>
    Private Sub listEnvironmentUser_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listEnvironmentUser.SelectedIndexChanged
        For Each itemIndex As Integer In listEnvironmentUser.SelectedIndices
            If itemIndex <> -1 Then
                For Each SubItem As ListViewItem.ListViewSubItem In listEnvironmentUser.Items.Item(itemIndex).SubItems
                    Me.SelectEnvironmentUserItem(SubItem)
                    Exit For
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Places txtEnvironmentUserValueEdit over the given cell and loads its text, keeping the cell
    ''' in Tag so the editor knows which cell it covers.
    ''' </summary>
    Private Sub SelectEnvironmentUserItem(ByVal item As ListViewItem.ListViewSubItem)
        With txtEnvironmentUserValueEdit
            ' Repeated calls for the same cell, which happen on every mouse move within it, return
            ' early so that typed text is not reset.
            If item Is .Tag Then
                Exit Sub
            End If
            .Tag = item
            .Text = item.Text
            ' Cell bounds are relative to the list view, so the list view's offset is added;
            ' horizontally, the group box's Left is added as well.
            .Top = item.Bounds.Top + listEnvironmentUser.Top
            .Left = item.Bounds.Left + listEnvironmentUser.Left + groupEnvironmentUser.Left
            .Width = item.Bounds.Width
            .Visible = True
            ' The placeholder row opens with an empty editor rather than showing STR_ADD_SETTING.
            If .Text = STR_ADD_SETTING Then
                .Text = String.Empty
            End If

        End With
    End Sub


    ''' <summary>
    ''' KeyPress fires before the character is inserted. So a box holding only a space or the
    ''' placeholder text is emptied first, and the typed character becomes its whole content.
    ''' </summary>
    Private Sub txtEnvironmentUserValueEdit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnvironmentUserValueEdit.KeyPress
        If txtEnvironmentUserValueEdit.Text = " " OrElse _
            txtEnvironmentUserValueEdit.Text = STR_ADD_SETTING Then
            txtEnvironmentUserValueEdit.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the machine editor: a lone space or the placeholder text is cleared before the
    ''' typed character lands.
    ''' </summary>
    Private Sub txtEnvironmentSystemValueEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnvironmentSystemValueEdit.KeyPress
        If txtEnvironmentSystemValueEdit.Text = " " OrElse _
            txtEnvironmentSystemValueEdit.Text = STR_ADD_SETTING Then
            txtEnvironmentSystemValueEdit.Text = ""
        End If
    End Sub

End Class
