''' <summary>
''' A DateTimePicker subclass that adds no members of its own.
''' </summary>
Public Class iDateTimePicker
    Inherits DateTimePicker
End Class
