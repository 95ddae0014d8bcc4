' Stand-in for Microsoft Excel's interop assembly (Excel can't be had here), handing the work to
' ClosedXML: a Range is a block of cells of one IXLWorksheet, from (FirstRow, FirstColumn) to
' (LastRow, LastColumn).
Namespace Microsoft.Office.Interop.Excel
    Public Enum XlInsertShiftDirection
        xlShiftDown
    End Enum

    Public Enum XlInsertFormatOrigin
        xlFormatFromRightOrBelow
    End Enum

    Public Class Range
        Private ReadOnly _sheet As IXLWorksheet
        ' Set on the Range that Rows gives, whose Count counts rows instead of cells.
        Private ReadOnly _rows As Boolean
        Friend ReadOnly FirstRow, FirstColumn, LastRow, LastColumn As Integer

        Friend Sub New(sheet As IXLWorksheet, firstRow As Integer, firstColumn As Integer,
                       lastRow As Integer, lastColumn As Integer, Optional rows As Boolean = False)
            _sheet = sheet
            Me.FirstRow = firstRow
            Me.FirstColumn = firstColumn
            Me.LastRow = lastRow
            Me.LastColumn = lastColumn
            _rows = rows
        End Sub

        ''' <summary>
        ''' Cells(row, column) counted from this range's top-left cell: reading gives that cell as a
        ''' Range, assigning (sheet.Cells(1, 2) = "x") sets its value.
        ''' </summary>
        Default Public Property Item(RowIndex As Object, ColumnIndex As Object) As Object
            Get
                Dim r As Integer = FirstRow + CInt(RowIndex) - 1
                Dim c As Integer = FirstColumn + CInt(ColumnIndex) - 1
                Return New Range(_sheet, r, c, r, c)
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        ''' <summary>
        ''' The top-left cell's value, Nothing when it is empty. Setting it fills every cell of the
        ''' range; Nothing or DBNull empties them.
        ''' </summary>
        Public Property Value As Object
            Get
                Dim cell = _sheet.Cell(FirstRow, FirstColumn)
                If cell.IsEmpty() Then Return Nothing
                Return cell.Value
            End Get
            Set(value As Object)
                Dim cells = _sheet.Range(FirstRow, FirstColumn, LastRow, LastColumn)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    cells.Clear(XLClearOptions.Contents)
                ElseIf TypeOf value Is String AndAlso Not IsNumeric(value) Then
                    ' Text stays text (stock numbers such as 4010-1 are not dates); numbers in text stay numbers.
                    cells.SetValue(CStr(value))
                Else
                    cells.Value = value
                End If
            End Set
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(_sheet, FirstRow, 1, LastRow, XLHelper.MaxColumnNumber)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(_sheet, FirstRow, FirstColumn, LastRow, LastColumn, rows:=True)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                If _rows Then Return LastRow - FirstRow + 1
                Return (LastRow - FirstRow + 1) * (LastColumn - FirstColumn + 1)
            End Get
        End Property

        ''' <summary>
        ''' Inserts as many rows as the range has above it, shifting its cells down: whole sheet rows
        ''' for EntireRow, else only the range's columns. The new rows take the format of the row
        ''' above, or with xlFormatFromRightOrBelow of the row below (the one that was pushed down).
        ''' </summary>
        Public Sub Insert(Optional Shift As Object = Nothing, Optional CopyOrigin As Object = Nothing)
            Dim count As Integer = LastRow - FirstRow + 1
            Dim entire As Boolean = FirstColumn = 1 AndAlso LastColumn = XLHelper.MaxColumnNumber
            If entire Then
                _sheet.Row(FirstRow).InsertRowsAbove(count)
            Else
                _sheet.Range(FirstRow, FirstColumn, LastRow, LastColumn).InsertRowsAbove(count)
            End If
            If CopyOrigin Is Nothing OrElse CopyOrigin <> XlInsertFormatOrigin.xlFormatFromRightOrBelow Then Return

            Dim below = _sheet.Row(FirstRow + count)
            Dim lastUsed = below.LastCellUsed(XLCellsUsedOptions.All)
            Dim merges As New List(Of IXLRangeAddress)
            For Each merged In _sheet.MergedRanges
                Dim a = merged.RangeAddress
                If a.FirstAddress.RowNumber = below.RowNumber() AndAlso a.LastAddress.RowNumber = below.RowNumber() AndAlso
                   a.FirstAddress.ColumnNumber >= FirstColumn AndAlso a.LastAddress.ColumnNumber <= LastColumn Then merges.Add(a)
            Next
            For r As Integer = FirstRow To FirstRow + count - 1
                Dim row = _sheet.Row(r)
                If entire Then
                    row.Style = below.Style
                    row.Height = below.Height
                End If
                If lastUsed IsNot Nothing Then
                    For c As Integer = FirstColumn To Math.Min(LastColumn, lastUsed.Address.ColumnNumber)
                        row.Cell(c).Style = below.Cell(c).Style
                    Next
                End If
                For Each a In merges
                    _sheet.Range(r, a.FirstAddress.ColumnNumber, r, a.LastAddress.ColumnNumber).Merge()
                Next
            Next
        End Sub
    End Class
End Namespace
