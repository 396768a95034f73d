''' <summary>
''' Plain data holder of public item fields and a found flag, with no logic.
''' </summary>
Public Class iItem
    Public ITEMNO As String
    Public ITEMNAME As String
    Public ITEMRATE As Single
    Public UOM As String
    Public ITEMFOUND As Boolean
    Public BRANDID As Integer
    Public DISC As Single
    Public TaxPer As Single
    Public Cost As Single
End Class
