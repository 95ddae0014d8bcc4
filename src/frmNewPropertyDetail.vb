''' <summary>
''' Each button closes this form, then passes a form name and title to OpenWindowsForm; the release
''' button passes an empty title.
''' </summary>
Public Class frmNewPropertyDetail
    Private Sub BTNDelivery_Click(sender As Object, e As EventArgs) Handles BTNDelivery.Click
        Me.Close()
        OpenWindowsForm("frmNewPropertyCard", "New Property Card")
    End Sub

    Private Sub BTNRelease_Click(sender As Object, e As EventArgs) Handles BTNRelease.Click
        Me.Close()
        OpenWindowsForm("frmPAR", "")
    End Sub
End Class
