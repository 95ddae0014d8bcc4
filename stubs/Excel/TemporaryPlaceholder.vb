' Temporary compile placeholder until the Excel stand-in lands (Excel cannot be had here).
Namespace Microsoft.Office.Interop.Excel
Public Enum XlInsertShiftDirection
xlShiftDown = 1
End Enum
Public Enum XlInsertFormatOrigin
xlFormatFromRightOrBelow = 1
End Enum
Public Class Application
Public Workbooks As Object
Public Visible As Boolean
Sub Quit()
End Sub
End Class
Public Class Workbook
Public Function Sheets(Optional o As Object = Nothing) As Object
Return Nothing
End Function
Sub Close(Optional a As Object = Nothing)
End Sub
End Class
Public Class Worksheet
Public Cells As Object
Public UsedRange As Object
Function Range(o As Object) As Object
Return Nothing
End Function
Sub Paste(Optional o As Object = Nothing)
End Sub
End Class
End Namespace
