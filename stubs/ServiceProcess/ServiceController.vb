' Stand-in for the Windows service manager, which a Linux machine lacks and Mono's own
' ServiceController only throws for. It holds just the members that TweakVista calls: Stop and
' Start say what they were asked to do, and to which service, and end with success; Dispose is
' the Component's own.

''' <summary>
''' A service, named by ServiceName.
''' </summary>
Public Class ServiceController
    Inherits System.ComponentModel.Component

    Public Property ServiceName() As String

    Public Sub [Stop]()
        Console.WriteLine("ServiceController stand-in: asked to stop the " & ServiceName & " service")
    End Sub

    Public Sub Start()
        Console.WriteLine("ServiceController stand-in: asked to start the " & ServiceName & " service")
    End Sub

End Class
