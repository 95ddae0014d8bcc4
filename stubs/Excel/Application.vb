' Stand-in for Microsoft Excel's interop assembly (Excel can't be had here), handing the work to
' ClosedXML. Written from its callers: clsStock, clsReports, frmNewDelivery and frmSummaryPAR
' (early-bound), and the forms that late-bind through CreateObject("Excel.Application").
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel
    ''' <summary>
    ''' One Excel session. CreateObject("Excel.Application") finds this class by its ProgId.
    ''' </summary>
    <ProgId("Excel.Application")>
    Public Class Application
        Private _visible As Boolean

        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>
        ''' Showing Excel is where the user would see the filled workbooks. No window can show them
        ''' here, so each open workbook is saved as a new .xlsx beside the file it was opened from,
        ''' and the new file's path is written to the console.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then Workbooks.Show()
            End Set
        End Property

        ''' <summary>Closes every open workbook without saving it.</summary>
        Public Sub Quit()
            Workbooks.CloseAll()
        End Sub
    End Class

    ''' <summary>The workbooks open in one Application.</summary>
    Public Class Workbooks
        Private ReadOnly _open As New List(Of Workbook)

        ''' <summary>Opens a workbook or template (.xlsx, .xltx); the file itself is never written.</summary>
        Public Function Open(Filename As String) As Workbook
            Dim book As New Workbook(Me, Filename)
            _open.Add(book)
            Return book
        End Function

        Friend Sub Remove(book As Workbook)
            _open.Remove(book)
        End Sub

        Friend Sub Show()
            For Each book In _open
                book.Show()
            Next
        End Sub

        Friend Sub CloseAll()
            For Each book In _open.ToArray()
                book.Close()
            Next
        End Sub
    End Class
End Namespace
