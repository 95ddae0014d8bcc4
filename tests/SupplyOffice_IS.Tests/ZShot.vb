Imports SupplyOffice_IS
Public Class ZShot
    Sub Shot(name As String)
        Thread.Sleep(800)
        Diagnostics.Process.Start("import", "-window root /tmp/" & name & ".png").WaitForExit()
    End Sub
    <Fact>
    Public Sub Shots()
        PropertyData.Setup()
        UI.Answer(Sub() Forms.frmMain.PropertyAccountabilityTransferToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmPropertyTransfer"), frmPropertyTransfer)
        UI.Run(Sub()
                   f.txtFromOfficer.Text = "Juan Dela Cruz"
                   f.dgTransfer.Rows(f.dgTransfer.Rows.Add()).Cells("clmPropertyNo").Value = Laptop
                   f.dgTransfer.Rows(f.dgTransfer.Rows.Add()).Cells("clmPropertyNo").Value = Chair
                   f.txtToOfficer.Text = "Maria Santos"
                   f.checkboxReass.Checked = True
               End Sub)
        Shot("transfer")
        UI.Answer(Sub() f.btnSave.PerformClick())
        UI.Run(Sub()
                   f.txtReason.Text = "x"
                   f.dtDate.Value = #3/5/2024#
               End Sub)
        UI.Answer(Sub() f.btnSave.PerformClick())
        UI.Run(Sub() f.Close())
        UI.Answer(Sub() Forms.frmMain.PropertyCardToolStripMenuItem1.PerformClick())
        Dim c = CType(UI.FindForm("frmPropertyCard"), frmPropertyCard)
        UI.Answer(Sub() c.cbProperty.Text = Laptop)
        UI.Answer(Sub() c.cbProperty.SelectedItem = Laptop)
        Shot("card")
        Console.WriteLine(UI.Run(Function() String.Join(" | ", c.DGPropertyCard.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Select(Function(x) CStr(x.FormattedValue)))))))
    End Sub
End Class
Public Class ZDebug
    <Fact>
    Public Sub Ctor()
        UI.Fresh()
        Try
            UI.Run(Sub()
                   Dim x As New frmAcknowledgementReceipt()
               End Sub)
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
    End Sub
End Class
