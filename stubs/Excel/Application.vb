' Stand-in for Microsoft Excel's automation server (ProgId Excel.Application), which these
' machines lack. It keeps the cells it is given, and SaveAs writes them as a real .xlsx through
' MiniExcel. Only the members the program calls are here.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports MiniExcelLibs

<ProgId("Excel.Application")>
Public Class Application
    Public Property DisplayAlerts As Boolean = True
    Public ReadOnly Property Workbooks As New Workbooks()

    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks
    Public Function Add() As Workbook
        Return New Workbook()
    End Function
End Class

Public Class Workbook
    Private ReadOnly sheetList As New List(Of Worksheet) From {New Worksheet()}

    Public Function Sheets(index As Integer) As Worksheet
        Return sheetList(index - 1)
    End Function

    Public Sub SaveAs(filename As String)
        MiniExcel.SaveAs(filename, sheetList(0).Rows(), printHeader:=False, overwriteFile:=True)
    End Sub

    Public Sub Close()
    End Sub
End Class

Public Class Worksheet
    Private ReadOnly cellsByRow As New SortedDictionary(Of Integer, Dictionary(Of Integer, Object))
    Private lastColumn As Integer

    Public Function Range(address As String) As Range
        Return New Range(Me, address)
    End Function

    Friend Sub SetCell(row As Integer, column As Integer, value As Object)
        If Not cellsByRow.ContainsKey(row) Then cellsByRow(row) = New Dictionary(Of Integer, Object)
        cellsByRow(row)(column) = value
        lastColumn = Math.Max(lastColumn, column)
    End Sub

    ' One dictionary a row, from row 1 to the last row written, each with every column up to the
    ' last one written, so that empty cells keep their place.
    Friend Function Rows() As List(Of Dictionary(Of String, Object))
        Dim result As New List(Of Dictionary(Of String, Object))
        If cellsByRow.Count = 0 Then Return result
        For row = 1 To cellsByRow.Keys.Last()
            Dim line As New Dictionary(Of String, Object)
            Dim cells As Dictionary(Of Integer, Object) = Nothing
            cellsByRow.TryGetValue(row, cells)
            For column = 1 To lastColumn
                Dim value As Object = Nothing
                If cells IsNot Nothing Then cells.TryGetValue(column, value)
                line(column.ToString()) = value
            Next
            result.Add(line)
        Next
        Return result
    End Function
End Class

Public Class Range
    Private ReadOnly sheet As Worksheet
    Private ReadOnly firstRow As Integer
    Private ReadOnly firstColumn As Integer

    ' The address is in A1 style; the range starts at its first cell ("B2" of "B2:D9").
    Friend Sub New(sheet As Worksheet, address As String)
        Me.sheet = sheet
        Dim first As Match = Regex.Match(address, "^([A-Z]+)(\d+)")
        For Each letter As Char In first.Groups(1).Value
            firstColumn = firstColumn * 26 + (AscW(letter) - AscW("A"c) + 1)
        Next
        firstRow = Integer.Parse(first.Groups(2).Value)
    End Sub

    ' The program hands over one two-dimensional, zero-based block, which fills the cells from
    ' the range's first cell on.
    Public WriteOnly Property Value As Object
        Set(value As Object)
            Dim block As Array = DirectCast(value, Array)
            For r = 0 To block.GetUpperBound(0)
                For c = 0 To block.GetUpperBound(1)
                    sheet.SetCell(firstRow + r, firstColumn + c, block.GetValue(r, c))
                Next
            Next
        End Set
    End Property
End Class
