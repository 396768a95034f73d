''' <summary>
''' Plain data holder of public fields with no logic of its own.
''' </summary>
Public Class iDisc
    Public id As Integer
    Public Per As Single
    Public Amount As Single
    Public DiscFound As Boolean
End Class
