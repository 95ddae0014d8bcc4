' Stand-in for Microsoft Excel's interop assembly (Excel can't be had here), handing the work to
' ClosedXML: a Workbook is an XLWorkbook loaded from the file that Workbooks.Open was given.
Namespace Microsoft.Office.Interop.Excel
    Public Class Workbook
        Private ReadOnly _owner As Workbooks
        Private ReadOnly _path As String
        Private ReadOnly _book As XLWorkbook
        Private _shown As Boolean

        Friend Sub New(owner As Workbooks, filename As String)
            _owner = owner
            ' The callers build Windows paths ("...\RIS.xlsx"), which Excel takes with either
            ' separator.
            _path = If(File.Exists(filename), filename, filename.Replace("\"c, Path.DirectorySeparatorChar))
            _book = New XLWorkbook(_path)
            Sheets = New Sheets(_book)
        End Sub

        ''' <summary>The workbook's sheets, by position from 1 or by name.</summary>
        Public ReadOnly Property Sheets As Sheets

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        ''' <summary>Closes the workbook without saving it.</summary>
        Public Sub Close()
            _book.Dispose()
            _owner.Remove(Me)
        End Sub

        ''' <summary>
        ''' Saves the workbook once, as "name yyyy-MM-dd HHmmss.xlsx" beside the file it came from,
        ''' leaving that file as it was.
        ''' </summary>
        Friend Sub Show()
            If _shown Then Return
            Dim stem As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(_path)),
                Path.GetFileNameWithoutExtension(_path) & " " & Date.Now.ToString("yyyy-MM-dd HHmmss", Globalization.CultureInfo.InvariantCulture))
            Dim target As String = stem & ".xlsx"
            Dim n As Integer = 1
            While File.Exists(target)
                n += 1
                target = stem & " (" & n & ").xlsx"
            End While
            _book.SaveAs(target)
            _shown = True
            Console.WriteLine(target)
        End Sub
    End Class

    ''' <summary>The sheets of one workbook.</summary>
    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly _book As XLWorkbook

        Friend Sub New(book As XLWorkbook)
            _book = book
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return New Worksheet(_book.Worksheet(CStr(Index)))
                Return New Worksheet(_book.Worksheet(CInt(Index)))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim list As New List(Of Worksheet)
            For Each sheet In _book.Worksheets
                list.Add(New Worksheet(sheet))
            Next
            Return list.GetEnumerator()
        End Function
    End Class
End Namespace
