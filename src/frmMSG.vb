''' <summary>
''' Message dialog where one button just closes it, and the other opens the requisition window and
''' rebinds the stock card to the displayed stock ID.
''' </summary>
Public Class frmMSG

    Private Sub btnStock_Click(sender As Object, e As EventArgs) Handles btnStock.Click
        Me.Close()
    End Sub

    Private Sub btnRIS_Click(sender As Object, e As EventArgs) Handles btnRIS.Click
        Dim stkID As String

        ' The ID is copied from the label first, before this dialog closes itself.
        stkID = lblStock.Text
        OpenWindowsForm("frmRIS", "Requisition and Issuance Slip")
        frmStockCard.bindStockCardData(stkID)
        Me.Close()
    End Sub

End Class
