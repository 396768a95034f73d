''' <summary>
''' One receipt line kept by PrintDatalist: text (columns split by ';', with their widths and
''' formats, starting iLeft from the left edge) in a font, or one or two images side by side.
''' </summary>
Public Class PrintData
    Public Id As Integer
    Public StringValue As String
    Public Fnt As Font
    Public ColumnWidth() As Integer
    Public CAlign() As StringFormat
    Public iLeft As Integer
    Public Images() As Image
    Public Width As Integer
    Public Height As Integer

    Public Sub New(ByVal Id As Integer, ByVal StringValue As String, ByVal Fnt As Font, ByVal ColumnWidth() As Integer, ByVal CAlign() As StringFormat, ByVal iLeft As Integer)
        Me.Id = Id
        Me.StringValue = StringValue
        Me.Fnt = Fnt
        Me.ColumnWidth = ColumnWidth
        Me.CAlign = CAlign
        Me.iLeft = iLeft
    End Sub

    Public Sub New(ByVal Id As Integer, ByVal img As Image)
        Me.New(Id, img, img.Width, img.Height)
    End Sub

    Public Sub New(ByVal Id As Integer, ByVal img As Image, ByVal Width As Integer, ByVal Height As Integer)
        Me.Id = Id
        Me.Images = {img}
        Me.Width = Width
        Me.Height = Height
    End Sub

    Public Sub New(ByVal Id As Integer, ByVal img1 As Image, ByVal img2 As Image, ByVal Width As Integer, ByVal Height As Integer)
        Me.New(Id, img1, Width, Height)
        Me.Images = {img1, img2}
    End Sub
End Class
