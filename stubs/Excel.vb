' Stand-in for Excel's COM application ("Excel.Application"), a host program these machines lack.
' VB's CreateObject makes it from this dll beside the program's exe. It holds just what Form2's
' Excel出力 calls: cells keep what is written, and when Visible becomes True the used rows are
' printed to standard output, tab-separated, so a person can read the export.
Imports System.Runtime.InteropServices

Namespace Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()

        Public WriteOnly Property Visible As Boolean
            Set(value As Boolean)
                If value Then
                    For Each book In Workbooks.Items
                        book.Worksheets(1).Print()
                    Next
                End If
            End Set
        End Property
    End Class

    Public Class Workbooks
        Friend ReadOnly Items As New List(Of Workbook)

        Public Function Add() As Workbook
            Dim book As New Workbook()
            Items.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheet As New Worksheet()

        Public Function Worksheets(index As Integer) As Worksheet
            Return sheet
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Friend LastRow, LastColumn As Integer

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Integer.MaxValue, Integer.MaxValue)
            End Get
        End Property

        Public ReadOnly Property UsedRange As Range
            Get
                Return New Range(Me, 1, 1, LastRow, LastColumn)
            End Get
        End Property

        ''' <summary>Range(from, to) spans two cells; Range("n:m") spans whole rows.</summary>
        Public Function Range(first As Object, Optional last As Object = Nothing) As Range
            If TypeOf first Is String Then
                Dim rows = CStr(first).Split(":"c)
                Return New Range(Me, CInt(rows(0)), 1, CInt(rows(1)), Integer.MaxValue)
            End If
            Dim a As Range = first, b As Range = If(last, first)
            Return New Range(Me, a.Top, a.Left, b.Bottom, b.Right)
        End Function

        Friend Sub Print()
            For row = 1 To LastRow
                Dim line As New List(Of String)
                For column = 1 To LastColumn
                    Dim value As Object = Nothing
                    Values.TryGetValue(Tuple.Create(row, column), value)
                    line.Add(If(value, "").ToString())
                Next
                Console.WriteLine(String.Join(vbTab, line))
            Next
        End Sub
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet
        Friend ReadOnly Top, Left, Bottom, Right As Integer

        Friend Sub New(sheet As Worksheet, top As Integer, left As Integer, bottom As Integer, right As Integer)
            Me.sheet = sheet
            Me.Top = top
            Me.Left = left
            Me.Bottom = bottom
            Me.Right = right
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Range
            Get
                Return New Range(sheet, Top + row - 1, Left + column - 1, Top + row - 1, Left + column - 1)
            End Get
        End Property

        Public Property NumberFormatLocal As String
        Public ReadOnly Property Borders As New Borders()

        ''' <summary>A 2-D array fills the range from its top-left cell, only as far as both reach;
        ''' any other value fills the one cell the range starts at.</summary>
        Public WriteOnly Property Value As Object
            Set(value As Object)
                Dim table = TryCast(value, Object(,))
                If table Is Nothing Then
                    Store(Top, Left, value)
                    Return
                End If
                For i = 0 To Math.Min(table.GetUpperBound(0), Bottom - Top)
                    For j = 0 To Math.Min(table.GetUpperBound(1), Right - Left)
                        Store(Top + i, Left + j, table(i, j))
                    Next
                Next
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(sheet, 1, Left, Integer.MaxValue, Right)
            End Get
        End Property

        Public Sub AutoFit()
        End Sub

        Private Sub Store(row As Integer, column As Integer, value As Object)
            sheet.Values(Tuple.Create(row, column)) = value
            sheet.LastRow = Math.Max(sheet.LastRow, row)
            sheet.LastColumn = Math.Max(sheet.LastColumn, column)
        End Sub
    End Class

    Public Class Borders
        Public Property LineStyle As Integer
    End Class
End Namespace
