''' <summary>
''' Prepares and stores RLSDDP reports. It numbers a new report, lists property not yet on one,
''' looks up an item's details, and saves the report header and its items. A property counts as
''' reported once SaveItemsRLSDDP writes the report number into tbl_property, and from then on
''' PropertyList leaves it out. The number from StrRLSDDPNo must be given to both SaveRLSDDP and
''' SaveItemsRLSDDP to tie the items to the header.
''' </summary>
Public Class clsUnserviceableProp

    'next report number: year-month-officer's initials and a count, after the highest stored
    Function StrRLSDDPNo(DtDate As Date, StrOfficer As String) As String
        Dim strInitials As String = ""
        ' Initials take the first character of each space-separated word, so extra spaces add
        ' nothing. An empty officer name leaves only the year-month and a trailing dash.
        For Each strName As String In StrOfficer.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            strInitials = strInitials & strName(0)
        Next
        Dim strDefault As String = DtDate.ToString("yyyy-MM") & "-" & strInitials
        Dim intLast As Integer = 0
        ' LIKE prefix% also finds numbers whose initials merely begin with these ones. With
        ' initials AB, a stored number ending in ABC2 matches, but its remainder C2 fails the
        ' digit test below and is not counted.
        For Each dr As DataRow In LocalConnect("Select rlsddp_no from tbl_rlsddp where rlsddp_no like @p0", strDefault & "%").Rows
            Dim strCount As String = dr(0).ToString.Substring(strDefault.Length)
            ' Counts are compared as numbers, not as text: remainders 3, 12 and 9 give 12, where
            ' text order would pick 9. With no matching rows, intLast stays 0 and the result ends
            ' in 1; with 3 and 12 stored, it ends in 13.
            If strCount <> "" AndAlso strCount.All(AddressOf Char.IsDigit) Then intLast = Math.Max(intLast, CInt(strCount))
        Next
        Return strDefault & (intLast + 1).ToString
    End Function

    'property not yet on a report: number and description
    Function PropertyList() As DataTable
        ' A row with a RLSDDP_no is already on a report. Each row returned is a property number
        ' and a "ppe, desc" label.
        Return LocalConnect("Select property_no, concat(ppe, ', ', tbl_property.desc) from tbl_property where RLSDDP_no is null and is_deleted = 0")
    End Function

    'by number: description, PAR, qty, cost; by description: the number first, then the same
    Function ItemDetails(StrPropertyNo As String, StrItem As String) As DataTable
        ' The two branches return different columns. By number there are four; by description
        ' there are five, with property_no first. Callers must read the columns according to the
        ' branch taken.
        If StrPropertyNo <> "" Then
            Return LocalConnect("Select concat(ppe, ', ', tbl_property.desc), par_no, qty, amount from tbl_property where property_no = @p0", StrPropertyNo)
        End If
        ' The label is built the same way as in PropertyList, so a description picked from that
        ' list matches exactly.
        Return LocalConnect("Select property_no, concat(ppe, ', ', tbl_property.desc), par_no, qty, amount from tbl_property where concat(ppe, ', ', tbl_property.desc) = @p0", StrItem)
    End Function

    Sub SaveRLSDDP(StrRLSDDPNo As String, StrOfficer As String, StrOffice As String, StrPAR As String, StrSubmitted As String,
                   IntReported As Integer, StrPolice As String, StrDate As String, StrCircumstances As String, StrStatus As String)
        ' IntReported is the only numeric value. The dates and the status go in as the strings the
        ' caller supplies.
        EditDatabase("Insert into tbl_rlsddp (rlsddp_no, accountable_officer, office, par_no, date_submitted, police_notified, police_station, police_date, circumtances, status)
                      Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)",
                     StrRLSDDPNo, StrOfficer, StrOffice, StrPAR, StrSubmitted, IntReported, StrPolice, StrDate, StrCircumstances, StrStatus)
    End Sub

    Sub SaveItemsRLSDDP(StrRLSDDPNo As String, StrPropertyNo As String)
        ' The detail row links the property to the report. The update that follows is what takes
        ' the property out of PropertyList.
        EditDatabase("Insert into tbl_rlsddp_details (rlsddp_no, property_no) Values (@p0, @p1)", StrRLSDDPNo, StrPropertyNo)
        EditDatabase("Update tbl_property set RLSDDP_no = @p0 where property_no = @p1", StrRLSDDPNo, StrPropertyNo)
    End Sub
End Class
