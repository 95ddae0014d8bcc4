Public Class clsUnserviceableProp

    Function StrRLSDDPNo(DtDate As Date, StrOfficer As String) As String
        Throw New NotImplementedException
    End Function

    Function PropertyList() As DataTable
        Throw New NotImplementedException
    End Function

    Function ItemDetails(StrPropertyNo As String, StrItem As String) As DataTable
        Throw New NotImplementedException
    End Function

    Sub SaveRLSDDP(StrRLSDDPNo As String, StrOfficer As String, StrOffice As String, StrPAR As String, StrSubmitted As String,
                   IntReported As Integer, StrPolice As String, StrDate As String, StrCircumstances As String, StrStatus As String)
        Throw New NotImplementedException
    End Sub

    Sub SaveItemsRLSDDP(StrRLSDDPNo As String, StrPropertyNo As String)
        Throw New NotImplementedException
    End Sub
End Class
