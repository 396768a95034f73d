''' <summary>
''' Plain data holder of public fields with no logic of its own.
''' </summary>
Public Class iSlip
    Public SlipNo As Integer
    Public Amount As Single
    Public SlipFound As Boolean
End Class
