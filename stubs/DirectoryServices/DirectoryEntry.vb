' Stand-in for the local groups that Windows reaches through the WinNT provider, as
' WinNT://./<group>,group; a Linux machine lacks them, and Mono's own DirectoryEntry only throws.
' It holds just the members that TweakVista calls. A group's members are kept in Mono's machine
' registry, as the string array Members under HKLM SAM\Groups\<group>.

Imports Microsoft.Win32

''' <summary>
''' A local group, named by the last part of its WinNT path.
''' </summary>
Public Class DirectoryEntry

    Private ReadOnly Group As String

    Public Sub New(ByVal path As String)
        Group = path.Substring(path.LastIndexOf("/") + 1).Replace(",group", "")
    End Sub

    ''' <summary>
    ''' "Members" hands back the group's members; "Add" and "Remove" take a user's WinNT path,
    ''' WinNT://machine/user.
    ''' </summary>
    Public Function Invoke(ByVal methodName As String, ByVal ParamArray args() As Object) As Object
        Dim GroupKey As RegistryKey = Registry.LocalMachine.CreateSubKey("SAM\Groups\" & Group)
        Dim Members As New List(Of String)(CType(GroupKey.GetValue("Members", New String() {}), String()))
        Select Case methodName
            Case "Members"
                Dim Users As New GroupMembers()
                Users.AddRange(Members.Select(Function(Name) New GroupMember(Name)))
                Return Users
            Case "Add", "Remove"
                Dim User As String = CStr(args(0)).Substring(CStr(args(0)).LastIndexOf("/") + 1)
                Members.Remove(User)
                If methodName = "Add" Then Members.Add(User)
                GroupKey.SetValue("Members", Members.ToArray())
                Return Nothing
        End Select
        Throw New NotSupportedException(methodName)
    End Function

End Class

''' <summary>
''' A group's members. Filter is kept as set: the groups hold only users.
''' </summary>
Friend Class GroupMembers
    Inherits List(Of ActiveDs.IADsUser)
    Implements ActiveDs.IADsMembers

    Public Property Filter() As Object Implements ActiveDs.IADsMembers.Filter

End Class

Friend Class GroupMember
    Implements ActiveDs.IADsUser

    Public ReadOnly Property Name() As String Implements ActiveDs.IADsUser.Name

    Public Sub New(ByVal UserName As String)
        Name = UserName
    End Sub

End Class
