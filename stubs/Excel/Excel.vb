' Stands in for Microsoft.Office.Interop.Excel (the Excel program driven through COM), which is not available here.
' Only what FrmExport's Excel export calls: a workbook with one sheet whose cells are set by (row, column) and
' saved by SaveAs as tab-separated text (one line per row) to the file name given.
Namespace Global.Microsoft.Office.Interop.Excel

    Public Class ApplicationClass
        Private ReadOnly _workbooks As New Workbooks

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return _workbooks.Active
            End Get
        End Property

        Public Sub Quit()
            _workbooks.Close()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _books As New System.Collections.Generic.List(Of Workbook)

        Friend ReadOnly Property Active As Workbook
            Get
                If _books.Count = 0 Then Return Nothing
                Return _books(_books.Count - 1)
            End Get
        End Property

        Public Function Add() As Workbook
            Dim book As New Workbook
            _books.Add(book)
            Return book
        End Function

        Public Sub Close()
            _books.Clear()
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly _sheet As New Worksheet

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return _sheet
            End Get
        End Property

        ' Writes the active sheet's cells, rows 1..last and columns 1..last, as tab-separated lines.
        Public Sub SaveAs(Filename As String)
            Dim lines As New System.Text.StringBuilder
            For r As Integer = 1 To _sheet.LastRow
                Dim fields As New System.Collections.Generic.List(Of String)
                For c As Integer = 1 To _sheet.LastColumn
                    fields.Add(_sheet.Text(r, c).Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " "))
                Next
                lines.Append(String.Join(vbTab, fields)).Append(vbCrLf)
            Next
            System.IO.File.WriteAllText(Filename, lines.ToString(), System.Text.Encoding.UTF8)
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly _cells As New System.Collections.Generic.Dictionary(Of Long, Object)
        Friend LastRow As Integer
        Friend LastColumn As Integer

        Public Property Cells(row As Integer, column As Integer) As Object
            Get
                Dim v As Object = Nothing
                _cells.TryGetValue(CLng(row) * 100000L + column, v)
                Return v
            End Get
            Set(value As Object)
                If row < 1 OrElse column < 1 Then Throw New ArgumentOutOfRangeException("row/column")
                _cells(CLng(row) * 100000L + column) = value
                LastRow = Math.Max(LastRow, row)
                LastColumn = Math.Max(LastColumn, column)
            End Set
        End Property

        Friend Function Text(row As Integer, column As Integer) As String
            Dim v As Object = Cells(row, column)
            If v Is Nothing Then Return ""
            Return Convert.ToString(v)
        End Function
    End Class

End Namespace
