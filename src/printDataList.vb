''' <summary>
''' Print entries are collected in order, each created from text with a font and column layout, or
''' from one or two images. Each entry carries an integer Id that IndexOf searches by. The Add
''' overloads build a PrintData and append it. The shared AddItemToDataList overloads call the
''' matching Add and hand back the same list for chained use. The indexer and IndexOf read the
''' underlying list directly.
''' </summary>
Public Class PrintDatalist
    Inherits CollectionBase
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The optional column widths, formats and left offset are passed unchanged to PrintData,
    ''' defaulting to Nothing, Nothing and 0.
    ''' </summary>
    Public Function Add(ByVal Id As Integer, ByVal StringValue As String, ByVal Fnt As Font, Optional ByVal ColumnWidth() As Integer = Nothing, Optional ByVal CAlign() As StringFormat = Nothing, Optional ByVal iLeft As Integer = 0) As PrintData
        Dim mPrintData As PrintData = New PrintData(Id, StringValue, Fnt, ColumnWidth, CAlign, iLeft)
        InnerList.Add(mPrintData)
        Return (mPrintData)
    End Function

    Public Function Add(ByVal Id As Integer, ByVal img As Image) As PrintData
        Dim mPrintData As PrintData = New PrintData(Id, img)
        InnerList.Add(mPrintData)
        Return (mPrintData)
    End Function

    ''' <summary>
    ''' Unlike the previous overload, an explicit width and height are passed to PrintData with the
    ''' image.
    ''' </summary>
    Public Function Add(ByVal Id As Integer, ByVal img As Image, ByVal Width As Integer, ByVal Height As Integer) As PrintData
        Dim mPrintData As PrintData = New PrintData(Id, img, Width, Height)
        InnerList.Add(mPrintData)
        Return (mPrintData)
    End Function

    Public Function Add(ByVal Id As Integer, ByVal img1 As Image, ByVal img2 As Image, ByVal Width As Integer, ByVal Height As Integer) As PrintData
        Dim mPrintData As PrintData = New PrintData(Id, img1, img2, Width, Height)
        InnerList.Add(mPrintData)
        Return (mPrintData)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As PrintData
        Get
            ' Valid indexes run from 0 to Count - 1. With 3 entries, index 3 or -1 throws
            ' IndexOutOfRangeException.
            If (Index > InnerList.Count - 1 OrElse Index < 0) Then
                Throw New System.IndexOutOfRangeException("Index out of Range")
            End If
            Return CType(InnerList.Item(Index), PrintData)
        End Get
    End Property

    ''' <summary>
    ''' Add does not check for duplicate Ids, so this returns the position of the first match, or -1
    ''' when none matches.
    ''' </summary>
    Public Function IndexOf(ByVal Id As Integer) As Integer
        Dim mDatalist As PrintData
        Dim mIndexOf As Integer = -1
        For i As Integer = 0 To InnerList.Count - 1
            mDatalist = CType(InnerList.Item(i), PrintData)
            If (mDatalist.Id = Id) Then
                mIndexOf = i
                Exit For
            End If
        Next
        Return (mIndexOf)
    End Function

    ''' <summary>
    ''' The list passed in is returned as Object after the entry is added.
    ''' </summary>
    Public Shared Function AddItemToDataList(ByRef PrintDatalist As PrintDatalist, ByVal Id As Integer, ByVal StringValue As String, ByVal Fnt As Font, Optional ByVal ColumnWidth() As Integer = Nothing, Optional ByVal CFormat() As StringFormat = Nothing, Optional ByVal iLeft As Integer = 0) As Object
        PrintDatalist.Add(Id, StringValue, Fnt, ColumnWidth, CFormat, iLeft)
        Return (PrintDatalist)
    End Function

    Public Shared Function AddItemToDataList(ByRef PrintDatalist As PrintDatalist, ByVal Id As Integer, ByVal Img As Image) As Object
        PrintDatalist.Add(Id, Img)
        Return (PrintDatalist)
    End Function

    Public Shared Function AddItemToDataList(ByRef PrintDatalist As PrintDatalist, ByVal Id As Integer, ByVal Img As Image, ByVal Width As Integer, ByVal Height As Integer) As Object
        PrintDatalist.Add(Id, Img, Width, Height)
        Return (PrintDatalist)
    End Function

    Public Shared Function AddItemToDataList(ByRef PrintDatalist As PrintDatalist, ByVal Id As Integer, ByVal Img1 As Image, ByVal Img2 As Image, ByVal Width As Integer, ByVal Height As Integer) As Object
        PrintDatalist.Add(Id, Img1, Img2, Width, Height)
        Return (PrintDatalist)
    End Function
End Class
