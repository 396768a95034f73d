' A stand-in for Microsoft Excel's automation object (Excel.Application) for this project.
' CreateObject finds it by its ProgId in this DLL beside the exe. Only what Common.ExportToExcel
' calls: the sheet's cells are a DataGridView (columns A, B, ... rows 1, 2, ...) that a plain
' window shows while the application is Visible.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

<ProgId("Excel.Application")>
Public Class Application
    Private ReadOnly frm As New Form With {.Text = "Excel", .Width = 900, .Height = 600}
    Public ReadOnly Property Workbooks As New Workbooks(Me)
    Public Property UserControl As Boolean
    Public Property Selection As Range

    Public Property Visible As Boolean
        Get
            Return frm.Visible
        End Get
        Set(value As Boolean)
            frm.Visible = value
        End Set
    End Property

    Friend Sub ShowSheet(ws As Worksheet)
        frm.Controls.Clear()
        frm.Controls.Add(ws.Grid)
        frm.Text = "Excel - " & ws.Name
    End Sub
End Class

Public Class Workbooks
    Private ReadOnly app As Application
    Friend Sub New(app As Application)
        Me.app = app
    End Sub
    ' A new workbook has one sheet, Sheet1, which becomes the window's sheet.
    Public Function Add() As Workbook
        Dim wb As New Workbook
        wb.Sheets.Add(New Worksheet(app, "Sheet1"))
        app.ShowSheet(wb.Sheets(0))
        Return wb
    End Function
End Class

Public Class Workbook
    Friend Sheets As New List(Of Worksheet)
    Public Function Worksheets(name As String) As Worksheet
        Return Sheets.Find(Function(s) s.Name = name)
    End Function
End Class

Public Class Worksheet
    Friend App As Application
    Friend Name As String
    Friend Grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersWidth = 50}

    Friend Sub New(app As Application, name As String)
        Me.App = app
        Me.Name = name
    End Sub

    ' "A1", "AB12": column letters then the row number.
    Public Function Range(address As String) As Range
        Dim i As Integer, c As Integer = 0
        While Char.IsLetter(address(i))
            c = c * 26 + Asc(Char.ToUpper(address(i))) - 64
            i += 1
        End While
        Dim r As Integer = CInt(address.Substring(i))
        Return New Range(Me, r - 1, c - 1, r - 1, c - 1)
    End Function

    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 0, 0, Integer.MaxValue, Integer.MaxValue)
        End Get
    End Property

    ' The clipboard's text, lines of tab-separated values, goes into the cells from the selected one.
    Public Sub Paste()
        Dim lines = Clipboard.GetText().TrimEnd(ControlChars.Cr, ControlChars.Lf).Split({vbCrLf, vbLf}, StringSplitOptions.None)
        For i = 0 To lines.Length - 1
            Dim vals = lines(i).Split(ControlChars.Tab)
            For j = 0 To vals.Length - 1
                Dim r As Integer = App.Selection.Row1 + i, c As Integer = App.Selection.Col1 + j
                While Grid.ColumnCount <= c
                    Grid.Columns.Add("", "")
                End While
                While Grid.RowCount <= r
                    Grid.Rows(Grid.Rows.Add()).HeaderCell.Value = Grid.RowCount.ToString
                End While
                Grid(c, r).Value = vals(j)
            Next
        Next
        Relabel()
    End Sub

    Friend Sub Relabel()
        For c = 0 To Grid.ColumnCount - 1
            Dim s As String = "", n As Integer = c + 1
            Do
                s = Chr(65 + (n - 1) Mod 26) & s
                n = (n - 1) \ 26
            Loop While n > 0
            Grid.Columns(c).HeaderText = s
        Next
    End Sub
End Class

' Cells Row1..Row2, Col1..Col2 (0-based, inclusive; Integer.MaxValue = to the sheet's end).
Public Class Range
    Friend Sheet As Worksheet
    Friend Row1, Col1, Row2, Col2 As Integer
    Private Part As String = ""

    Friend Sub New(ws As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
        Sheet = ws : Row1 = r1 : Col1 = c1 : Row2 = r2 : Col2 = c2
    End Sub

    Public Sub [Select]()
        Sheet.App.Selection = Me
    End Sub

    Public ReadOnly Property EntireColumn As Range
        Get
            Return New Range(Sheet, 0, Col1, Integer.MaxValue, Col2)
        End Get
    End Property

    ' The block of filled cells; the sheet holds one block, starting at A1.
    Public ReadOnly Property CurrentRegion As Range
        Get
            Return New Range(Sheet, 0, 0, Sheet.Grid.RowCount - 1, Sheet.Grid.ColumnCount - 1)
        End Get
    End Property

    Public ReadOnly Property Columns As Range
        Get
            Return New Range(Sheet, Row1, Col1, Row2, Col2) With {.Part = "Columns"}
        End Get
    End Property

    Public ReadOnly Property Rows As Range
        Get
            Return New Range(Sheet, Row1, Col1, Row2, Col2) With {.Part = "Rows"}
        End Get
    End Property

    ' Removes the range's whole columns; the columns to the right move left.
    Public Sub Delete()
        For c = Math.Min(Col2, Sheet.Grid.ColumnCount - 1) To Col1 Step -1
            Sheet.Grid.Columns.RemoveAt(c)
        Next
        Sheet.Relabel()
    End Sub

    Public WriteOnly Property WrapText As Boolean
        Set(value As Boolean)
            For r = Row1 To Math.Min(Row2, Sheet.Grid.RowCount - 1)
                For c = Col1 To Math.Min(Col2, Sheet.Grid.ColumnCount - 1)
                    Sheet.Grid(c, r).Style.WrapMode = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
                Next
            Next
        End Set
    End Property

    Public Sub AutoFit()
        If Part = "Rows" Then
            For r = Row1 To Math.Min(Row2, Sheet.Grid.RowCount - 1)
                Sheet.Grid.AutoResizeRow(r)
            Next
        Else
            For c = Col1 To Math.Min(Col2, Sheet.Grid.ColumnCount - 1)
                Sheet.Grid.AutoResizeColumn(c)
            Next
        End If
    End Sub
End Class
