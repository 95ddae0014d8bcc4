' Stand-in for Microsoft Excel's interop assembly (Excel can't be had here), handing the work to
' ClosedXML: a Worksheet wraps one IXLWorksheet.
Imports System.Reflection

Namespace Microsoft.Office.Interop.Excel
    Public Class Worksheet
        Private ReadOnly _sheet As IXLWorksheet

        Friend Sub New(sheet As IXLWorksheet)
            _sheet = sheet
        End Sub

        ''' <summary>Every cell of the sheet; Cells(row, column) is one cell, read or written.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(_sheet, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber)
            End Get
        End Property

        ''' <summary>The cells at an A1 address such as "A27" or "A1:B2".</summary>
        Public ReadOnly Property Range(Cell1 As Object) As Range
            Get
                Dim address = _sheet.Range(CStr(Cell1)).RangeAddress
                Return New Range(_sheet, address.FirstAddress.RowNumber, address.FirstAddress.ColumnNumber,
                                 address.LastAddress.RowNumber, address.LastAddress.ColumnNumber)
            End Get
        End Property

        ''' <summary>From the first to the last cell holding a value (A1 on an empty sheet).</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim used = _sheet.RangeUsed()
                If used Is Nothing Then Return New Range(_sheet, 1, 1, 1, 1)
                Dim address = used.RangeAddress
                Return New Range(_sheet, address.FirstAddress.RowNumber, address.FirstAddress.ColumnNumber,
                                 address.LastAddress.RowNumber, address.LastAddress.ColumnNumber)
            End Get
        End Property

        ''' <summary>
        ''' Puts the picture on the clipboard at the top-left of Destination. Like Excel's Paste, it
        ''' fails when there is nothing it can paste.
        ''' </summary>
        Public Sub Paste(Destination As Object)
            Dim target As Range = Destination
            Dim picture As System.Drawing.Image = If(System.Windows.Forms.Clipboard.GetImage(), MonoClipboardImage())
            If picture Is Nothing Then Throw New InvalidOperationException("Paste method of Worksheet class failed: the clipboard holds no picture.")
            Using stream As New MemoryStream()
                picture.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
                stream.Position = 0
                _sheet.AddPicture(stream).MoveTo(_sheet.Cell(target.FirstRow, target.FirstColumn))
            End Using
        End Sub

        ''' <summary>
        ''' Mono's X11 clipboard takes a picture (Clipboard.SetDataObject) but gives none back through
        ''' Clipboard.GetImage; it keeps it in its own store, read here. Nothing elsewhere.
        ''' </summary>
        Private Shared Function MonoClipboardImage() As System.Drawing.Image
            Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static Or BindingFlags.Instance
            Dim x11 = GetType(System.Windows.Forms.Clipboard).Assembly.GetType("System.Windows.Forms.XplatUIX11")
            Dim store = x11?.GetField("Clipboard", flags)?.GetValue(Nothing)
            Return store?.GetType().GetMethod("GetImage", flags)?.Invoke(store, Nothing)
        End Function
    End Class
End Namespace
