' Stand-in for the Active DS type library's interop types (ActiveDs), which only Windows has.
' It holds just the members that TweakVista calls on the group members that the WinNT provider
' hands back.

''' <summary>
''' The members of a group. Filter takes an array of class names to enumerate.
''' </summary>
Public Interface IADsMembers
    Inherits IEnumerable

    Property Filter() As Object
End Interface

''' <summary>
''' A user account in a group's members.
''' </summary>
Public Interface IADsUser
    ReadOnly Property Name() As String
End Interface
