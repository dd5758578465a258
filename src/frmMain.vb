' Holds the fields and constructor of a settings form whose tabs cover DWM, UAP, Internet Explorer
' search engines, environment variables and an About page. The constructor first fills the search
' engine checklist from the names saved in My.Settings. It then reads each provider under the
' current user's SearchScopes registry key, records a display-name-to-subkey map, appends unseen
' providers to the saved name and URL lists, and checks every provider found there. The ItemCheck
' handler is attached only after this loading, and the user and machine environment lists are
' filled last.
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Variables "

    ''' <summary>
    ''' These match the Windows service Start values for automatic start (2) and on-demand start
    ''' (3).
    ''' </summary>
    Private Const SERVICE_AUTO_START As Integer = 2
    Private Const SERVICE_DEMAND_START As Integer = 3

    Private Const EXPECTED_BUILD As Integer = 5270

    Private DWMkey As RegistryKey
    Private Policieskey As RegistryKey

    Friend WithEvents lblWelcomeBlurb As System.Windows.Forms.Label
    Friend WithEvents lblIESearchBlurb As System.Windows.Forms.Label

    Private HasAdminAccess As Boolean

    Private components As System.ComponentModel.IContainer

#End Region

#Region " Tweaks "

    Private Const STR_ADD_SETTING As String = "(Add setting)"

    ''' <summary>
    ''' Maps each registry provider's display name to its SearchScopes subkey name. If two subkeys
    ''' resolve to the same display name, only the first one read is kept.
    ''' </summary>
    Private SearchEngineGUIDs As New Dictionary(Of String, String)

#End Region

#Region " Form management "

    Friend WithEvents clbIESearchEngines As System.Windows.Forms.CheckedListBox
    Friend WithEvents groupEnvironmentUser As System.Windows.Forms.GroupBox

#End Region

#Region " Form management "

    ''' <summary>
    ''' InitializeComponent must run first, because every later step uses controls it creates.
    ''' UpdateUAPListboxes runs before Load fires.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'Init UAP listboxes. Load should fire after.
        UpdateUAPListboxes()

        ' Saved names go in first and stay unchecked unless the registry pass below finds a
        ' provider with the same display name. Providers that are saved but no longer in the
        ' registry remain listed and unchecked.
        For Each SearchEngine As String In My.Settings.SearchEngineNames

            clbIESearchEngines.Items.Add(SearchEngine)

        Next SearchEngine

        Dim SearchEngineKey As RegistryKey = Nothing

        ' The key is opened read-only. Any exception leaves SearchEngineKey as Nothing, as a
        ' missing key does, so the whole registry pass is skipped and only saved names are shown.
        Try
            SearchEngineKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\SearchScopes", False)

        Catch ex As Exception

        End Try

        If SearchEngineKey IsNot Nothing Then

            ' Each subkey name is treated as the provider's GUID and becomes the value stored in
            ' SearchEngineGUIDs.
            For Each SearchEngineGUID As String In SearchEngineKey.GetSubKeyNames
                Dim SearchEngineURL As String
                Dim SearchEngineDisplayName As String = ""

                Dim SearchEngineSubKey As RegistryKey

                SearchEngineSubKey = SearchEngineKey.OpenSubKey(SearchEngineGUID, False)

                Dim URLValue As Object = SearchEngineSubKey.GetValue("URL")

                ' A provider without a URL value is dropped entirely: it is not listed, mapped,
                ' saved or checked.
                If URLValue Is Nothing Then

                    'No URL value, don't use this provider
                    SearchEngineSubKey.Close()
                    Continue For

                Else

                    SearchEngineURL = URLValue.ToString

                End If

                'Add ShortDisplayName to list
                Dim NameValue As Object = SearchEngineSubKey.GetValue(Nothing)

                ' Internet Explorer leaves the default value blank, so when it is missing or blank,
                ' DisplayName is tried next.
                If NameValue Is Nothing OrElse NameValue.ToString.Length = 0 Then

                    ' Example: a default value of "" with DisplayName "Web" gives the name "Web".
                    ' If DisplayName is also missing, the URL becomes the name below. A
                    ' DisplayName that exists but is empty yields an empty name rather than the
                    ' URL.
                    NameValue = SearchEngineSubKey.GetValue("DisplayName")

                End If

                If NameValue Is Nothing Then

                    'No NAme value, use URL
                    SearchEngineDisplayName = SearchEngineURL

                Else

                    SearchEngineDisplayName = NameValue.ToString

                End If

                'Store the GUID in "Name to GUID" lookup.
                If Not SearchEngineGUIDs.ContainsKey(SearchEngineDisplayName) Then SearchEngineGUIDs.Add(SearchEngineDisplayName, SearchEngineGUID)

                ' The name and the URL are appended to the two settings lists in the same step, so
                ' the lists grow in parallel. A name already present, whether saved earlier or
                ' from an earlier subkey, adds nothing and keeps its old URL entry.
                If Not clbIESearchEngines.Items.Contains(SearchEngineDisplayName) Then

                    clbIESearchEngines.Items.Add(SearchEngineDisplayName)
                    My.Settings.SearchEngineNames.Add(SearchEngineDisplayName)
                    My.Settings.SearchEngineURLs.Add(SearchEngineURL)

                End If

                ' This runs for new and existing items alike, so a checked item means the provider
                ' exists in the registry now. The ItemCheck handler is attached after this loop,
                ' so these programmatic checks do not count as user changes.
                clbIESearchEngines.SetItemChecked(clbIESearchEngines.Items.IndexOf(SearchEngineDisplayName), True)

                SearchEngineSubKey.Close()

            Next SearchEngineGUID

            ' Each subkey is closed inside the loop, including on the Continue path, before the
            ' parent key is closed here.
            SearchEngineKey.Close()

        End If

        'Since the Validated event is also fired when the control LOSES FOCUS,
        '  and the checkedChanged event doesn't give the pre-checked state like
        '  the RowUpdating event does, use ItemCheck to set the "HasChanged" bit.
        AddHandler clbIESearchEngines.ItemCheck, AddressOf Me.clbIESearchEngines_ItemCheck

        ' The user name is appended to whatever caption the designer set. Because this runs once
        ' per construction, the caption does not accumulate repeated names.
        groupEnvironmentUser.Text = groupEnvironmentUser.Text & Environment.UserName
        ' Both scopes are loaded at construction, so the two lists show the values as they stood
        ' when the form was created.
        UpdateEnvironmentListviews(EnvironmentVariableTarget.User)
        UpdateEnvironmentListviews(EnvironmentVariableTarget.Machine)

    End Sub

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.
    ''' </param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the designer container is disposed here. The registry keys held in the form's
        ' fields are not released by this method.
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Friend WithEvents lblWindowBlurLevel As System.Windows.Forms.Label
    Friend WithEvents trkWindowBlurLevel As System.Windows.Forms.TrackBar
    Friend WithEvents nudLimitCoolSwitchCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents iml As System.Windows.Forms.ImageList
    Friend WithEvents chkEnableUAP As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableUAPVirtualization As System.Windows.Forms.CheckBox
    Friend WithEvents groupUAPAdmin As System.Windows.Forms.GroupBox
    Friend WithEvents radioUAPAdminPromptNone As System.Windows.Forms.RadioButton
    Friend WithEvents radioUAPAdminPromptCredentials As System.Windows.Forms.RadioButton
    Friend WithEvents radioUAPAdminPromptConfirm As System.Windows.Forms.RadioButton
    Friend WithEvents groupUAPUser As System.Windows.Forms.GroupBox
    Friend WithEvents chkUAPInstallations As System.Windows.Forms.CheckBox
    Friend WithEvents radioUAPUserPromptNone As System.Windows.Forms.RadioButton
    Friend WithEvents radioUAPUserPromptCredentials As System.Windows.Forms.RadioButton
    Friend WithEvents groupAdministrators As System.Windows.Forms.GroupBox
    Friend WithEvents ttip As System.Windows.Forms.ToolTip
    Friend WithEvents lblDWMWarning2 As System.Windows.Forms.Label
    Friend WithEvents chkNonSeparableBlur As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlowAnimOnShift As System.Windows.Forms.CheckBox
    Friend WithEvents cmdUserToAdmin As System.Windows.Forms.Button
    Friend WithEvents cmdAdminToUser As System.Windows.Forms.Button

    Friend WithEvents groupUsers As System.Windows.Forms.GroupBox
    Friend WithEvents lstUsers As System.Windows.Forms.ListBox
    Friend WithEvents lblUAPDetailedChanges As System.Windows.Forms.Label

    Friend WithEvents lnkUserAccounts As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSecurityPolicy As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkColorization As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDWMLinks As System.Windows.Forms.Label
    Friend WithEvents lnkColorDialog As System.Windows.Forms.LinkLabel
    Friend WithEvents groupIESearchEngines As System.Windows.Forms.GroupBox
    Friend WithEvents cmdIENewSearchEngine As System.Windows.Forms.Button
    Friend WithEvents cmdIEDeleteSearchEngine As System.Windows.Forms.Button
    Friend WithEvents txtEnvironmentUserValueEdit As System.Windows.Forms.TextBox
    Friend WithEvents groupEnvironmentSystem As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both environment lists use the form's nested ScrollCatcherListView type rather than the
    ''' stock ListView, and each list has its own edit text box.
    ''' </summary>
    Friend WithEvents listEnvironmentSystem As frmMain.ScrollCatcherListView
    Friend WithEvents colNameSystem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValueSystem As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtEnvironmentSystemValueEdit As System.Windows.Forms.TextBox
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblUAPWarning2 As System.Windows.Forms.Label
    Friend WithEvents lblUAPWarning1 As System.Windows.Forms.Label
    Friend WithEvents lblVersionWarning2 As System.Windows.Forms.Label
    Friend WithEvents lblVersionWarning1 As System.Windows.Forms.Label
    Friend WithEvents chkLimitCoolSwitch As System.Windows.Forms.CheckBox
    Friend WithEvents groupScaling As System.Windows.Forms.GroupBox
    Friend WithEvents cmdStartDWM As System.Windows.Forms.Button
    Friend WithEvents chkDWMStartup As System.Windows.Forms.CheckBox
    Friend WithEvents chkDWMMachineCheck As System.Windows.Forms.CheckBox
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabWelcome As System.Windows.Forms.TabPage
    Friend WithEvents tabDWM As System.Windows.Forms.TabPage
    Friend WithEvents tabUAP As System.Windows.Forms.TabPage
    Friend WithEvents tabIESearch As System.Windows.Forms.TabPage
    Friend WithEvents tabEnvironment As System.Windows.Forms.TabPage
    Friend WithEvents tabAbout As System.Windows.Forms.TabPage
    Friend WithEvents cmdScalingRun As System.Windows.Forms.Button
    Friend WithEvents txtScalingRun As System.Windows.Forms.TextBox
    Friend WithEvents lblScalingRun As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the user-scope list filled by
    ''' UpdateEnvironmentListviews(EnvironmentVariableTarget.User) in the constructor.
    ''' </summary>
    Friend WithEvents listEnvironmentUser As frmMain.ScrollCatcherListView
    Friend WithEvents colNameUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValueUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblAboutTitle As System.Windows.Forms.Label
    Friend WithEvents lblAboutVision As System.Windows.Forms.Label
    Friend WithEvents lblAboutVersion As System.Windows.Forms.Label
    Friend WithEvents linkTweakVista As System.Windows.Forms.LinkLabel
End Class
