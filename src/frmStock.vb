''' <summary>
''' The inventory list: the supplies (tbl_items) or the property (tbl_property), as cbType
''' chooses, searched by a keyword and exported to SupplyList.xltx or PPEList.xltx.
''' </summary>
Public Class frmStock
    Dim Stock As New clsStock
    Dim Report As New clsReports

    Private Sub frmStock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(btnSearch, "Search record")
        ToolTip1.SetToolTip(btnExport, "Export list to Excel file.")
        ' Setting the index raises cbType_SelectedIndexChanged, which loads the first list.
        cbType.SelectedIndex = 0
    End Sub

    Private Sub cbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbType.SelectedIndexChanged
        txtSearch.Text = ""
        ' DisplayRecord and SearchItem return SQL text, which ShowList runs through LocalConnect.
        ShowList(Stock.DisplayRecord(cbType.Text))
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text.Trim = "" Then
            ShowList(Stock.DisplayRecord(cbType.Text))
        Else
            ShowList(Stock.SearchItem(txtSearch.Text.Trim, cbType.Text))
        End If
    End Sub

    Private Sub ShowList(StrQuery As String)
        ' Unbinding first makes the grid rebind fully to the new table, whose columns differ
        ' between the two types.
        dgStock.DataSource = Nothing
        dgStock.DataSource = LocalConnect(StrQuery)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Exports exactly what the grid shows, including a search result.
        Report.StockSummary(dgStock.RowCount, CType(dgStock.DataSource, DataTable), cbType.Text)
    End Sub
End Class
