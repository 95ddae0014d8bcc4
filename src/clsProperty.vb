''' <summary>
''' Records property and its movements in a local database, mirrors some writes to an online
''' database, and marks local rows with is_online = 1 when the online write throws. The number
''' builders (NewPropertyNo, TestNewSemiPro, TestNewSemiProNo, NewSemiProNo, NewPTR) read
''' tbl_property, tbl_transfer and the rows already in the new-delivery grid, so their result
''' depends on what that grid holds at call time. NewPropertyCard writes a card row and then hands
''' off to NewPropertyTransfer. Issuance, transfer, PTR removal and return methods all edit the same
''' tbl_transfer rows, and the listings treat a row with a null to_officer as the current holding.
''' Several functions keep Static locals whose values survive between calls.
''' </summary>
Public Class clsProperty
    ''' <summary>
    ''' Stock helper that SaveNewProperty uses to record every property as an item too, before any
    ''' property row is written.
    ''' </summary>
    Dim clsItems As New clsStock
    ''' <summary>
    ''' Saves one delivered property line. A property number containing "to" is a range; otherwise
    ''' it is a single number. For a range, an existing local row is edited, and a new range is
    ''' either expanded into one row per unit or stored as one row. A single number is edited online
    ''' when the campus already has it, and otherwise inserted locally and then online. Quantities
    ''' and amounts arrive as text or Integer and go through Val, so non-numeric text counts as 0.
    ''' </summary>
    Public Sub SaveNewProperty(StrItem As String, StrDesc As String, StrType As String, StrPropertyNo As String, StrStockNo As String, StrQTY As String, StrUnit As String, StrDate As String, StrAddDesc As String, StrAmount As Integer, StrPONum As String, StrRemarks As String, StrFund As String, StrCampus As String)

        ' Exact local lookup. Only the range branch reads it, to choose between editing and
        ' inserting.
        Dim db As DataTable = ModConn.LocalConnect("Select property_no from tbl_property where property_no = @p0", StrPropertyNo)
        ' Online lookup scoped to the campus. It runs on every call but only the single-number
        ' branch reads it.
        Dim onlinedb As DataTable = ModConn.OnlineConnect("Select property_no from tbl_property where property_no = @p0 and campus = @p1", StrPropertyNo, StrCampus)

        ' The item is saved before any property branch runs, so it is written even when the range
        ' loop later refuses some duplicate numbers. The "to" test that follows is case-sensitive
        ' and matches range numbers such as "SPO24-1234-1 to 4" built by TestNewSemiPro and
        ' TestNewSemiProNo.
        clsItems.SaveItem(StrStockNo, StrItem, StrDesc, StrUnit, "0", StrType, "VALVIVAN STATE UNIVERSITY", Val(StrQTY), StrPropertyNo, StrPONum, StrRemarks, StrAmount)
        'SAVING PROPERTY AS ITEM
        If StrPropertyNo.Contains("to") Then
            ' When the range text already exists locally, the row is updated in place. Quantity
            ' goes in as "1" and the total StrAmount is stored as the amount.
            If db.Rows.Count > 0 Then
                ' Val(StrAmount) / Val(StrQTY) is Double division, so a zero quantity gives an
                ' infinite or NaN value here rather than an exception.
                EditProperty(StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, "1", Val(StrAmount) / Val(StrQTY), StrAmount, StrPONum, StrFund, StrCampus)
            Else

                ' StrQTY > 1 compares text to a number through late-bound conversion, and And
                ' evaluates both sides. Example: amount 100000 and qty 4 give a unit price of
                ' 25000, which is below 50000, so four separate rows are created. Amount 120000
                ' and qty 2 give 60000, so the else branch stores one row.
                If StrQTY > 1 And Val(StrAmount) / Val(StrQTY) < 50000 Then
                    ' The first 10 characters form the shared prefix of every generated number.
                    ' For "SPO24-1234-1 to 4" this is "SPO24-1234". A number shorter than 10
                    ' characters makes Substring throw.
                    Dim sta As String = StrPropertyNo.Substring(0, 10)


                    ' Only the text before the first space is used. The figure after "to" never
                    ' drives the expansion; StrQTY alone decides how many numbers are made.
                    Dim words As String() = StrPropertyNo.Split(New Char() {" "c})

                    ' For "SPO24-1234-1 to 4" this is "SPO24-1234-1".
                    Dim first As String = words(0).ToString()

                    ' The loop runs once per unit with a Double counter from 0 to qty - 1, so qty
                    ' 4 gives i = 0, 1, 2, 3.
                    For i As Double = 0 To Val(StrQTY) - 1
                        ' The start number is recomputed from the same first word on every pass,
                        ' so it stays constant and i alone advances. Dropping 11 characters leaves
                        ' "1" in the example; a first word of 11 characters or fewer either throws
                        ' or leaves text that CInt cannot convert.
                        Dim strToBeConverted = first.Remove(0, 11)
                        Dim integer1 As Integer = CInt(strToBeConverted)
                        ' Integer plus Double yields a whole Double whose ToString has no
                        ' decimals. With start 1 the loop produces "SPO24-1234-1" through
                        ' "SPO24-1234-4".
                        StrPropertyNo = sta & "-" & (integer1 + i).ToString
                        ' Each generated number is checked locally on its own, so a clash on one
                        ' unit does not stop the others.
                        db = ModConn.LocalConnect("Select property_no from tbl_property where property_no = @p0", StrPropertyNo)

                        If db.Rows.Count > 0 Then
                            ' A message appears for each clashing unit and that unit is skipped.
                            ' The loop then continues with the next number.
                            MsgBox("Property Number already exist. Unable to save properties.", MsgBoxStyle.OkOnly)
                        Else
                            ' Both sides of this test send the same insert to the local database
                            ' with is_online = 1, so the flag does not change what is written
                            ' here.
                            If ModConn.OnlineServerConn = False Then
                                ' Each unit row gets qty 1 and the unit price as its amount,
                                ' inlined as a literal. Parameters @p0 to @p11 bind in call order:
                                ' number, item, description, additional description, type, date,
                                ' unit, stock number, PO, remarks, the logged-in user label and
                                ' fund.
                                Dim sql As String = ("Insert into tbl_property (property_no, is_deleted, ppe, tbl_property.desc, add_desc, pro_type, date_acq, unit, qty, amount,
                                    stock_no, po_num, remarks, edited_by, fund_cluster, is_online) Values (@p0, 0, @p1, @p2,@p3, @p4, @p5, @p6, 1 , " & Val(StrAmount) / Val(StrQTY) & ", 
                                   @p7, @p8, @p9, @p10, @p11, 1)")
                                ' The editor name is read from the main form's user label at save
                                ' time.
                                ModConn.EditDatabase(sql, StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, StrStockNo, StrPONum, StrRemarks, frmMain.lblUsername.Text, StrFund)
                            Else


                                Dim onlinesql As String = ("Insert into tbl_property (property_no, is_deleted, ppe, tbl_property.desc, add_desc, pro_type, date_acq, unit, qty, amount,
                                    stock_no, po_num, remarks, edited_by, fund_cluster, is_online) Values (@p0, 0, @p1, @p2,@p3, @p4, @p5, @p6, 1 , " & Val(StrAmount) / Val(StrQTY) & ", 
                                   @p7, @p8, @p9, @p10, @p11, 1)")
                                ' Same statement and arguments as the other side of the flag test,
                                ' also run through the local EditDatabase.
                                ModConn.EditDatabase(onlinesql, StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, StrStockNo, StrPONum, StrRemarks, frmMain.lblUsername.Text, StrFund)


                            End If
                        End If
                    Next

                Else

                    ' A single-row save still divides the total by the quantity, so qty 2 with
                    ' amount 120000 stores qty 1 and amount 60000. The local row starts with
                    ' is_online = 0.
                    Dim sql As String = ("Insert into tbl_property (property_no, is_deleted, ppe, tbl_property.desc, add_desc, pro_type, date_acq, unit, qty, amount,
                                    stock_no, po_num, remarks, edited_by, fund_cluster, is_online) Values (@p0, 0, @p1, @p2,@p3, @p4, @p5, @p6, 1, " & Val(StrAmount) / Val(StrQTY) & ", 
                                    @p7, @p8, @p9, @p10,  @p11, 0)")


                    ' The online copy carries the campus as @p12 in place of the is_online flag.
                    Dim onlinesql As String = ("Insert into tbl_property (property_no, is_deleted, ppe, tbl_property.desc, add_desc, pro_type, date_acq, unit, qty, amount,
                                    stock_no, po_num, remarks, edited_by, fund_cluster, campus) Values (@p0, 0, @p1, @p2,@p3, @p4, @p5, @p6, 1, " & Val(StrAmount) / Val(StrQTY) & ", 
                                    @p7, @p8, @p9, @p10,  @p11, @p12)")


                    ' Fallback statement that rewrites the just-inserted local row with is_online
                    ' = 1. Its @p7 is the fund and its @p8 is the PO number, so it needs a
                    ' different argument order from the inserts.
                    Dim update As String = "Update tbl_property set property_no = @p0,  ppe = @p1,  " _
                            & "tbl_property.desc = @p2,  add_desc = @p3,  pro_type = @p4, is_deleted = 0,  date_acq = @p5, " _
                            & "unit = @p6, qty = " & 1 & ", amount = " & Val(StrAmount) / Val(StrQTY) & " , fund_cluster = @p7 , po_num = @p8, is_online = 1 WHERE  property_no = @p0"
                    ' The local insert runs first, so a failed online insert still leaves the
                    ' local row in place to be flagged.
                    ModConn.EditDatabase(sql, StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, StrStockNo, StrPONum, StrRemarks, frmMain.lblUsername.Text, StrFund)
                    ' Any exception from the online write is caught here. The local row is then
                    ' marked is_online = 1, while a successful online write leaves it at 0.
                    Try
                        ModConn.EditOnlineDatabase(onlinesql, StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, StrStockNo, StrPONum, StrRemarks, frmMain.lblUsername.Text, StrFund, StrCampus)
                    Catch ex As Exception
                        ' Arguments follow the update's own placeholder order, with fund before
                        ' PO.
                        ModConn.EditDatabase(update, StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, StrFund, StrPONum)
                    End Try


                End If

            End If
        Else
            ' A number the campus already holds online is edited rather than inserted again.
            If onlinedb.Rows.Count > 0 Then

                ' EditPropertyOnline updates the online row and then sets the local flag according
                ' to whether that online update threw.
                EditPropertyOnline(StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, "1", Val(StrAmount) / Val(StrQTY), StrAmount, StrPONum, StrFund, StrCampus)


            Else
                ' Same fallback as in the range branch: it flags the local row with is_online = 1
                ' when the online insert fails.
                Dim update As String = "Update tbl_property set property_no = @p0,  ppe = @p1,  " _
                            & "tbl_property.desc = @p2,  add_desc = @p3,  pro_type = @p4, is_deleted = 0,  date_acq = @p5, " _
                            & "unit = @p6, qty = " & 1 & ", amount = " & Val(StrAmount) / Val(StrQTY) & " , fund_cluster = @p7 , po_num = @p8, is_online = 1 WHERE  property_no = @p0"

                ' The local insert stores qty 1 and the unit price, with is_online = 0 until an
                ' online failure changes it.
                Dim insert As String = ("Insert into tbl_property (property_no, is_deleted, ppe, tbl_property.desc, add_desc, pro_type, date_acq, unit, qty, amount,
                                    stock_no, po_num, remarks, edited_by, fund_cluster, is_online) Values (@p0, 0, @p1, @p2,@p3, @p4, @p5, @p6, 1 , " & Val(StrAmount) / Val(StrQTY) & ", 
                                   @p7, @p8, @p9, @p10, @p11, 0)")

                ' The online insert binds the campus as @p12.
                Dim onlinesql As String = ("Insert into tbl_property (property_no, is_deleted, ppe, tbl_property.desc, add_desc, pro_type, date_acq, unit, qty, amount,
                                    stock_no, po_num, remarks, edited_by, fund_cluster, campus) Values (@p0, 0, @p1, @p2,@p3, @p4, @p5, @p6, 1 , " & Val(StrAmount) / Val(StrQTY) & ", 
                                   @p7, @p8, @p9, @p10, @p11, @p12)")

                ' The local write comes first, so the catch below always has a row to update.
                ModConn.EditDatabase(insert, StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, StrStockNo, StrPONum, StrRemarks, frmMain.lblUsername.Text, StrFund)
                Try
                    ' On success the local row keeps is_online = 0.
                    ModConn.EditOnlineDatabase(onlinesql, StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, StrStockNo, StrPONum, StrRemarks, frmMain.lblUsername.Text, StrFund, StrCampus)
                Catch ex As Exception
                    ' Runs only when the online insert throws.
                    ModConn.EditDatabase(update, StrPropertyNo, StrItem, StrDesc, StrAddDesc, StrType, StrDate, StrUnit, StrFund, StrPONum)
                End Try


            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds a property-card row whose running balance builds on the latest earlier card entry, then
    ''' records the matching transfer row through NewPropertyTransfer.
    ''' </summary>
    Public Sub NewPropertyCard(StrProNo As String, StrAmount As String, StrDate As String, StrRemarks As String, StrQTY As String, StrSupplier As String, IsBlankProperty As Boolean, StrIssuedBy As String, StrReceivedBy As String, StrToOfficer As String, StrOffice As String, StrPAR As String, StrEditedBy As String, StrFund As String)

        'CHECK PROPERTY IF EXIST IN THE SYSTEM
        Dim db As DataTable = ModConn.LocalConnect("SELECT date_acq, bal_qty FROM tbl_propertycard where property_no = @p0 and date_acq < @p1 order by date_acq desc", StrProNo, StrDate)
        ' Stays 0 when there is no earlier card row, and that 0 is what gets written as bal_qty.
        Dim balQty As Integer


        Dim currentDateTime As DateTime = DateTime.Now
        ' Built from the current clock, not from StrDate.
        Dim formattedDateTime As String = currentDateTime.ToString("yyyy-MM-dd HH:mm:ss")

        ' The loop reads only the newest row and then exits.
        For Each item As DataRow In db.Rows
            Dim date_cmp As Integer = Val(item(1))
            ' The new balance is the previous balance plus the incoming quantity. Example: a
            ' previous bal_qty of 3 and a qty of 2 give 5.
            balQty = Val(item(1)) + Val(StrQTY)
            Exit For
        Next

        ' NewPTR receives the current date and time, converted to text and parsed back, so the PTR
        ' sequence follows the month of saving rather than StrDate.
        Dim PTR As String = NewPTR(currentDateTime)
        'property tranfer
        Dim amount As Integer = Val(StrQTY) * Val(StrAmount)

        ' bal_qty and qty are inlined as numbers, while the amount column gets StrAmount as
        ' passed. The product computed above, for example qty 3 × 1500 = 4500, goes only to the
        ' transfer's total.
        Dim sql As String = "Insert into tbl_propertycard (property_no, amount, date_acq, remarks, bal_qty, qty, supplier)Values (@p0, @p1,@p2, @p3, " & Val(balQty) & ", " & Val(StrQTY) & " , @p4 )"

        ' Parameters bind as number, amount, date, remarks, supplier.
        ModConn.EditDatabase(sql, StrProNo, StrAmount, StrDate, StrRemarks, StrSupplier)

        ' Both calls pass an empty transfer type, so NewPropertyTransfer takes its plain-insert
        ' branch. That branch writes the remarks as con_ppe and StrToOfficer as from_officer, and
        ' its insert has no ptr_no column.
        If IsBlankProperty = True Then
            NewPropertyTransfer("", StrProNo, StrDate, StrRemarks, StrToOfficer, "", "", "", StrIssuedBy, StrReceivedBy, StrQTY, amount.ToString(), StrOffice, StrPAR, "", StrEditedBy, StrFund)
        Else
            NewPropertyTransfer(PTR, StrProNo, StrDate, StrRemarks, StrToOfficer, "", "", "", StrIssuedBy, StrReceivedBy, StrQTY, amount.ToString(), StrOffice, StrPAR, "", StrEditedBy, StrFund)
        End If

    End Sub

    ''' <summary>
    ''' Builds a property number as fund first character + two-digit year + "-" + four type-code
    ''' characters, then a suffix. If the delivery grid already has a row with the same item,
    ''' description and type, the suffix is a bracketed letter after that row's number. Otherwise it
    ''' is the lowest "-n" free in both the grid and the local table. Returns Nothing when the type
    ''' code or fund is empty.
    ''' </summary>
    Public Function NewPropertyNo(StrDate As Date, StrFund As String, StrType As String, StrQty As String, StrPPE As String, StrDesc As String, StrPONum As String) As String

        ' Static: it keeps its value between calls, but every path that returns a number
        ' overwrites it first.
        Static proNoFinalize As String
        ' Static type code. When the type has no row in tbl_property_type, the loop below leaves
        ' it unchanged, so the previous call's code is reused.
        Static st As String

        Dim df As New clsStock

        'GET PROPERTY CODE FROM tbl_property_type USING THE PROPERTY TYPE JUST SELECTED (st = PropertyCode)
        Dim db As DataTable = ModConn.LocalConnect("SELECT no FROM tbl_property_type WHERE type = @p0", StrType)
        Dim po As String = frmNewDelivery.txtPO.Text
        For Each rw As DataRow In db.Rows
            ' With several matching rows, the last one read wins.
            st = rw(0).ToString
        Next

        ' A Nothing code compares equal to "" in VB, so the very first call with an unknown type
        ' also exits here. The result is then Nothing.
        If st = "" Or StrFund = "" Then
            Exit Function
        End If

        ' An empty fund has already exited above, so Substring(0, 1) has a character to take.
        Dim fl As String = StrFund.Substring(0, 1) 'get first character of fund cluster code
        Dim temp As String = String.Format("{0}", StrDate.ToString("yyyy"))
        ' Year 2024 gives "24".
        Dim sy As String = temp.Substring(2, 2)
        ' The code needs at least 10 characters. For example, "XXXX123456" becomes "123456" here
        ' and "1234" on the next line. Characters past the tenth survive the second Remove, so the
        ' segment is four characters only when the code is exactly 10 long.
        Dim ponumber As String = st.Remove(0, 4) 'Converts PPE code to number only
        Dim ponumberFinal As String = ponumber.Remove(4, 2) ' gets only 4 character

        ' The cleaned description is the one compared with the grid's description column below.
        StrDesc = Replace(StrDesc, """""", """") 'Replace "" with "
        ' Example: fund "1…", year 24 and code segment "1234" give "124-1234", which is 8
        ' characters.
        Dim propertyNumber As String = fl + sy + "-" + ponumberFinal ' here is the start of property number format

        Dim db2 As DataTable = ModConn.LocalConnect("Select property_no from tbl_property")


        ' Default value only; every return path below sets the result itself.
        proNoFinalize = propertyNumber & "-1"
        Dim found As Boolean = False


        'CHECK IF THE PROPERTY NUMBER EXISTS IN local DB
        'SEARCHING BEGINS HERE


        Dim adder As Integer = 0


            Dim tmp As Integer
            ' Rows are scanned in grid order, and tmp counts how many have been visited.
            For Each row As DataGridViewRow In frmNewDelivery.f.dgDelivery.Rows
                tmp += 1
                ' The cell values are Objects compared to strings through late binding, so all
                ' three columns must match the new line.
                If row.Cells("clmItem").Value = StrPPE And row.Cells("clmDesc").Value = StrDesc And row.Cells("clmPropertyType").Value = StrType Then
                    ' ToString on a cell holding Nothing throws a NullReferenceException.
                    Dim existingPN As String = row.Cells("clmPropertyNo").Value.ToString
                    'Check if there is already multiple or single before this property No
                    If existingPN.Length > 10 Then
                        ' A row number longer than 10 characters is cut back to 10 before a letter
                        ' is appended. "124-1234-12" becomes "124-1234-1", while "124-1234-1" is
                        ' exactly 10 characters and takes the other branch unchanged.
                        Dim GetOrigPN As String = existingPN.Remove(10)

                        Dim CheckChild As Boolean = False
                        ' Letters are tried in order until one is not used by any grid row.
                        While CheckChild = False
                            ' adder starts at 1, and CharacterIncrement(1) is "B", so the first
                            ' candidate is "124-1234-1(B)".
                            adder += 1

                            '------------- Property Search through dgDelivery with increment value of "adder" --------------- 


                            Dim cm As Integer
                            ' A full pass over the grid with no equal value accepts the candidate;
                            ' any equal value restarts the pass with the next letter.
                            For Each dgRow As DataGridViewRow In frmNewDelivery.f.dgDelivery.Rows
                                ' cm is declared inside the While without an initializer, so VB
                                ' keeps its value across passes. That is why it is reset to 0
                                ' before Exit For; without the reset the end-of-grid test would be
                                ' off.
                                cm += 1
                                Dim propertyNumberIterate As String = dgRow.Cells("clmPropertyNo").Value.ToString

                                ' Both the base and the compared grid value are trimmed, so stray
                                ' spaces in either do not stop a match.
                                proNoFinalize = GetOrigPN.Trim & "(" & CharacterIncrement(adder) & ")"

                                If propertyNumberIterate.Trim = proNoFinalize Then

                                    CheckChild = False
                                    cm = 0
                                    Exit For
                                ElseIf frmNewDelivery.f.dgDelivery.Rows.Count = cm Then


                                    ' Reached only when the last row was checked without a match.
                                    CheckChild = True


                                End If
                            Next

                        End While

                        ' The lettered number is returned without checking tbl_property.
                        NewPropertyNo = proNoFinalize


                        Exit Function
                    Else

                        ' Short numbers keep their full text and gain a bracketed letter, for
                        ' example "124-1234-1" becomes "124-1234-1(B)".
                        Dim CheckSimilat As Boolean = False

                        While CheckSimilat = False
                            adder = adder + 1
                            ' This comparison is untrimmed, unlike the branch above.
                            Dim candidatePN As String = existingPN & "(" & CharacterIncrement(adder) & ")"

                            '------------- Property Search through dgDelivery with increment value of "adder" ---------------
                            Dim cm As Integer
                            For Each dgRow As DataGridViewRow In frmNewDelivery.f.dgDelivery.Rows
                                cm += 1
                                Dim propertyNumberIterate As String = dgRow.Cells("clmPropertyNo").Value.ToString

                                proNoFinalize = candidatePN

                                If propertyNumberIterate = proNoFinalize Then
                                    CheckSimilat = False
                                    ' Reset for the same reason as in the branch above: the
                                    ' loop-scoped counter keeps its value between passes.
                                    cm = 0
                                    Exit For
                                ElseIf frmNewDelivery.f.dgDelivery.Rows.Count = cm Then
                                    CheckSimilat = True

                                End If
                            Next


                        End While
                        ' As above, only the grid is checked before returning.
                        NewPropertyNo = proNoFinalize

                        Exit Function
                    End If


                End If
                ' No grid row matched, so a plain numeric suffix is searched for. adder is still 0
                ' here, so the first try is "-1".
                If tmp = frmNewDelivery.f.dgDelivery.Rows.Count Then
                    Dim forceExit As Boolean = False
                    While forceExit = False
                    adder += 1

                    ' Example: "124-1234-1", then "124-1234-2", and so on.
                    proNoFinalize = String.Format("{0}-{1}", propertyNumber, adder)
                        ' The LIKE pattern has wildcards on both sides, so "124-1234-1" counts as
                        ' taken when "124-1234-10" or "124-1234-1(B)" exists.
                        Dim db3 As DataTable = ModConn.LocalConnect("Select property_no from tbl_property where property_no like @p0", "%" & proNoFinalize & "%")
                        ' A candidate is rejected if any grid row equals it or any table row
                        ' contains it.
                        If NoDGVDuplicate(proNoFinalize) = False Or db3.Rows.Count > 0 Then
                            forceExit = False

                        Else
                            forceExit = True
                        End If
                    End While

                    NewPropertyNo = proNoFinalize
                    Exit Function
                End If
            Next


            ' Reached only when the grid loop visits no rows, since its last row always returns.
            ' The same free-number search then runs against the table alone in practice.
            Dim forceExit2 As Boolean = False
        While forceExit2 = False
            adder += 1

            proNoFinalize = String.Format("{0}-{1}", propertyNumber, adder)
            ' Same two-sided LIKE as above, so longer numbers sharing the text also block a
            ' candidate.
            Dim db3 As DataTable = ModConn.LocalConnect("Select property_no from tbl_property where property_no like @p0", "%" & proNoFinalize & "%")
            If NoDGVDuplicate(proNoFinalize) = False Or db3.Rows.Count > 0 Then
                forceExit2 = False

            Else
                forceExit2 = True
            End If
        End While

        NewPropertyNo = proNoFinalize
        Exit Function

    End Function

    ''' <summary>
    ''' Gives the next PTR number for the month of StrDate, in the form "yyyy-MM-n", one above the
    ''' highest n already in tbl_transfer.
    ''' </summary>
    Public Function NewPTR(StrDate As String) As String
        Dim StrPTRPARNo As String
        ' StrDate must be text that DateTime.Parse accepts under the current culture.
        Dim df As DateTime = DateTime.Parse(StrDate)
        Dim YM As String = df.ToString("yyyy-MM")

        Dim temp As String = String.Format("{0}", df.ToString("yyyy"))
        Dim y As String = String.Format("{0}", df.ToString("MM"))
        ' Example: May 2024 gives "2024-05-", which is 8 characters.
        Dim YearMonth As String = temp + "-" + y + "-"

        ' SUBSTRING from position 9 skips that 8-character prefix and casts the rest. MAX over no
        ' rows is NULL, and CONCAT with NULL is NULL, so an unused month yields DBNull.
        Dim db As DataTable = ModConn.LocalConnect("SELECT concat(@p0, Max(CAST(SUBSTRING(ptr_no, 9) AS UNSIGNED))) FROM tbl_transfer WHERE ptr_no LIKE @p1", YearMonth, "%" & YearMonth & "%")
        ' An aggregate always returns one row, so Rows(0) exists.
        Dim reader As DataRow = db.Rows(0)
        Dim tryptr As String = reader(0).ToString
        ' DBNull.ToString is "", which starts the month at 1, for example "2024-05-1".
        If reader(0).ToString = "" Then
            StrPTRPARNo = YearMonth & "1"
        Else
            ' Example: a highest value of 7 arrives as "2024-05-7"; removing 8 characters leaves
            ' "7", so the result is "2024-05-8".
            Dim getnumber As String = reader(0).ToString.Remove(0, 8)
            StrPTRPARNo = String.Format("{0}{1}", YearMonth, Val(getnumber) + 1)
        End If

        NewPTR = StrPTRPARNo

    End Function

    Public Function ListPropertyNo() As DataTable
        ' Lists active property not yet in RLSDDP. CONCAT_WS skips NULL parts, so a missing
        ' additional description leaves no trailing comma.
        Dim db As DataTable = ModConn.LocalConnect("Select distinct property_no, ppe, CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description'  from tbl_property where tbl_property.RLSDDP_no is null and tbl_property.is_deleted = 0")
        Return db
    End Function

    ''' <summary>
    ''' Returns the transfer history for a property, oldest first. When no number is given, it first
    ''' looks one up from the card table by item and description.
    ''' </summary>
    Public Function DisplayProperty(StrPropertyNo As String, StrProperty As String, StrDesc As String) As DataTable
        Dim db As DataTable
        Dim strsql As String

        If StrPropertyNo = "" Then
            Try
                ' Any failure here, including Rows(0) on an empty result, is swallowed.
                ' StrPropertyNo then stays "" and the query matches no property.
                Dim dbparam As DataTable = ModConn.LocalConnect("Select property_no from tbl_propertycard where items =  @p0 and description  =  @p1 and is_deleted = 0", StrProperty, StrDesc)
                Dim reader As DataRow = dbparam.Rows(0)
                StrPropertyNo = reader(0).ToString
            Catch ex As Exception
            End Try

            ' Both branches build identical SQL; only the lookup above differs. ifnull shows the
            ' raw officer value when it has no matching employee id.
            strsql = "Select tbl_transfer.Date As Date, tbl_transfer.par_no As 'Reference/ PAR No.', tbl_transfer.qty as 'QTY', 
                                    tbl_transfer.office as 'Office', ifnull(from_officer.emp_name, tbl_transfer.from_officer) AS 'Accountable Officer',
                                    ifnull(to_officer.emp_name, tbl_transfer.to_officer) AS 'Transfer To', 
                                    tbl_transfer.total_cost as 'Total Cost', tbl_transfer.remarks as 'Remarks', tbl_transfer.ptr_no as 'PTR No.', 
                                    tbl_transfer.edited_by as 'Last Edit By', tbl_transfer.edit_date as 'Last Edit Date' from tbl_transfer
                                    LEFT JOIN tbl_property ON tbl_property.property_no = tbl_transfer.property_no
                                    LEFT JOIN tbl_emp AS from_officer ON from_officer.id = tbl_transfer.from_officer 
                                    LEFT JOIN tbl_emp AS to_officer ON to_officer.id = tbl_transfer.to_officer where 
                                    tbl_transfer.property_no = @p0 and tbl_property.RLSDDP_no is null 
                                    order by tbl_transfer.date asc"
        Else
            strsql = "Select tbl_transfer.Date As Date, tbl_transfer.par_no As 'Reference/ PAR No.', tbl_transfer.qty as 'QTY', 
                                    tbl_transfer.office as 'Office', ifnull(from_officer.emp_name, tbl_transfer.from_officer) AS 'Accountable Officer',
                                    ifnull(to_officer.emp_name, tbl_transfer.to_officer) AS 'Transfer To', 
                                    tbl_transfer.total_cost as 'Total Cost', tbl_transfer.remarks as 'Remarks', tbl_transfer.ptr_no as 'PTR No.', 
                                    tbl_transfer.edited_by as 'Last Edit By', tbl_transfer.edit_date as 'Last Edit Date' from tbl_transfer
                                    LEFT JOIN tbl_property ON tbl_property.property_no = tbl_transfer.property_no
                                    LEFT JOIN tbl_emp AS from_officer ON from_officer.id = tbl_transfer.from_officer 
                                    LEFT JOIN tbl_emp AS to_officer ON to_officer.id = tbl_transfer.to_officer where 
                                    tbl_transfer.property_no = @p0 and tbl_property.RLSDDP_no is null 
                                    order by tbl_transfer.date asc"
        End If

        ' Parameter binding keeps the property number out of the SQL text.
        db = ModConn.LocalConnect(strsql, StrPropertyNo)
        Return db
    End Function

    ''' <summary>
    ''' Returns property details either by number, or by the text formed from PPE and description.
    ''' The by-text form must equal CONCAT_WS(', ', ppe, desc, add_desc) exactly.
    ''' </summary>
    Public Function DisplayItemProperty(StrPropertyNo As String, StrDesc As String, StrPPE As String) As DataTable
        ' Static: it holds the last built description between calls, but it is rebuilt on every
        ' call that uses it.
        Static LblDesc As String
        Static PropertyNO As String
        Dim db2 As DataTable
        Dim db3 As DataTable

        If StrPropertyNo = "" Then
            If StrPPE = "" Then
                ' Without a PPE, the description alone must equal the joined text, so it has to
                ' include the PPE itself.
                LblDesc = StrDesc
            Else
                ' Example: PPE "Laptop" and description "Core i5" give "Laptop, Core i5". This
                ' matches only rows whose add_desc is NULL, because CONCAT_WS skips NULLs but
                ' keeps empty strings, so an empty add_desc adds a trailing ", ".
                LblDesc = StrPPE & ", " & StrDesc
            End If
            Dim db1 As DataTable = ModConn.LocalConnect("Select property_no, CONCAT_WS(', ', ppe, tbl_property.desc, add_desc) as 'Description', unit, entity, fund_cluster, date_acq, qty, amount from tbl_property where CONCAT_WS(', ', ppe, tbl_property.desc, add_desc) =  @p0 and tbl_property.is_deleted = 0", LblDesc)


                For Each rw As DataRow In db1.Rows
                    PropertyNO = rw(0).ToString
                Next

            ' The filter on tbl_po_details.is_deleted makes the left join act like an inner join,
            ' so property without a matching PO detail is left out.
            db3 = ModConn.LocalConnect("Select property_no, ppe, CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description', unit, tbl_po_details.fund_cluster, 
                                                    tbl_po_details.del_date, qty, amount, tbl_property.life_span, stock_no, tbl_po_details.fund_cluster from tbl_property left join tbl_po_details on 
                                                    tbl_property.po_num = tbl_po_details.po_num where CONCAT_WS(', ', ppe, tbl_property.desc, add_desc) =  @p0 and tbl_property.is_deleted = 0 and tbl_po_details.is_deleted = 0", LblDesc)
            Return db3

        Else

            ' This by-number query has no filter on tbl_po_details, so property without a PO match
            ' still appears, with NULL PO columns.
            db2 = ModConn.LocalConnect("Select ppe, CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description', unit, tbl_po_details.fund_cluster, 
                                                    tbl_po_details.del_date, qty, amount, tbl_property.life_span, stock_no , tbl_po_details.fund_cluster from tbl_property left join tbl_po_details on 
                                                    tbl_property.po_num = tbl_po_details.po_num where property_no =  @p0 and tbl_property.is_deleted = 0", StrPropertyNo)


            Return db2

        End If


    End Function

    Public Function ListPPE() As DataTable
        ' Active property types, used as the type list for number generation.
        Dim db As DataTable = ModConn.LocalConnect("Select distinct type from tbl_property_type where is_deleted = 0")
        Return db
    End Function

    Public Function ListPropertyItems() As DataTable
        ' Distinct PPE names of active property not in RLSDDP.
        Dim db As DataTable = ModConn.LocalConnect("Select distinct ppe from tbl_property where RLSDDP_no is null and tbl_property.is_deleted = 0")
        Return db
    End Function

    ''' <summary>
    ''' Looks up quantity, unit and description by property number, or by description text when one
    ''' is supplied.
    ''' </summary>
    Public Function ListItemDesc(StrPropertyNo As String, StrPropertyDesc As String) As DataTable
        If StrPropertyDesc = "" Then
            ' The description is joined with a space here, unlike the comma joins used elsewhere.
            Dim db As DataTable = ModConn.LocalConnect("Select qty ,unit, CONCAT_WS(' ', tbl_property.desc, add_desc) as 'Description', property_no, fund_cluster from tbl_property where property_no = @p0 and is_deleted = 0", StrPropertyNo)
            Return db
        Else
            Dim db As DataTable = ModConn.LocalConnect("Select qty ,unit, CONCAT_WS(' ', tbl_property.desc, add_desc) as 'Description', property_no, fund_cluster from tbl_property where is_deleted = 0 having ItemDesc = @p0", StrPropertyDesc)
            Return db

        End If


    End Function

    Public Function ListPropertyDetails(StrPropertyNo As String, StrDate As String) As DataTable
        ' Returns only the single newest card row dated before StrDate.
        Dim db As DataTable = ModConn.LocalConnect("Select date_acq, bal_qty, fund_cluster, remarks from tbl_propertycard where property_no = @p0  and date_acq < @p1 order by date_acq desc limit 1", StrPropertyNo, StrDate)

        Return db
    End Function

    ''' <summary>
    ''' Maps 1 to 10 to "A" to "J" and returns that letter.
    ''' </summary>
    Public Function NumberToLetter(StrNo As Integer) As String
        ' Static: for a number outside 1 to 10 the previous call's letter is returned, or Nothing
        ' on the first call.
        Static letter As String

        Dim values As New Dictionary(Of Integer, String)
        values.Add(1, "A")
        values.Add(2, "B")
        values.Add(3, "C")
        values.Add(4, "D")
        values.Add(5, "E")
        values.Add(6, "F")
        values.Add(7, "G")
        values.Add(8, "H")
        values.Add(9, "I")
        values.Add(10, "J")


        ' ContainsKey prevents the KeyNotFoundException an out-of-range index would raise.
        If values.ContainsKey(StrNo) Then
            letter = values(StrNo)
        End If

        Return letter
    End Function


    ''' <summary>
    ''' Writes a transfer row. An empty transfer type means an initial record, which is inserted
    ''' as-is. Any other type needs an earlier transfer for the property: the property's PAR is
    ''' updated, the previous row is closed by setting its to_officer, and a new row naming StrTo as
    ''' holder is inserted.
    ''' </summary>
    Public Sub NewPropertyTransfer(StrPTRPARNo As String, StrPropertyNo As String, StrDate As String, StrConPPE As String, StrFrom As String, StrTo As String, StrTransferType As String, StrReason As String, StrIssuedBy As String, StrReceivedBy As String, StrQty As String, StrTotal As String, StrOffice As String, StrPAR As String, StrRemarks As String, StrEditedBy As String, StrFund As String)
        ' NewPropertyCard always arrives here with an empty type.
        If StrTransferType = "" Then
            ''NO TRANSFER
            Dim sqlTransfer As String = "Insert into tbl_transfer (property_no, date, con_ppe, from_officer, transfer_type, reason, issued_by, received_by, qty, office, par_no, remarks, edited_by, fund_cluster)" _
            & "Values (@p0,@p1, @p2, @p3, @p4,@p5, @p6, @p7, " & Val(StrQty) & ", 
                                       @p8, @p9, @p10, @p11, @p12)"
            ' Parameters bind in order from property number to fund; qty is inlined as a number.
            ModConn.EditDatabase(sqlTransfer, StrPropertyNo, StrDate, StrConPPE, StrFrom, StrTransferType, StrReason, StrIssuedBy, StrReceivedBy, StrOffice, StrPAR, StrRemarks, StrEditedBy, StrFund)


        Else
            ' Earlier rows are sorted newest first, so the first one is the holding being
            ' replaced.
            Dim StrCheckDb As DataTable = ModConn.LocalConnect("Select date from tbl_transfer WHERE  property_no = @p0 and date < @p1 order by date desc", StrPropertyNo, StrDate)

            ' With no earlier row the transfer is refused with a message and nothing is written.
            If StrCheckDb.Rows.Count < 1 Then
                MsgBox("Transfer failed. Please check and change the date value to a valid one. Property cannot be transfer before the date it was issued to its current owner.", MsgBoxStyle.Exclamation, "Transfer Failed")
                Exit Sub
            End If
            Dim prevDate As DateTime

            For Each row As DataRow In StrCheckDb.Rows

                ' The database date goes through ToString and DateTime.Parse under the current
                ' culture.
                prevDate = DateTime.Parse(row(0).ToString)
                Exit For
            Next


            ' Invariant formatting gives "yyyy-MM-dd HH:mm:ss" text for the exact-date match on
            ' the previous row.
            Dim sqlDate As String = prevDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim bal As Integer = Val(StrQty)

            ''WITH TRANSFER TO
            Dim sqlTransfer As String = "Insert into tbl_transfer (property_no, ptr_no, date, con_ppe, from_officer, transfer_type, reason, issued_by, received_by, qty, office, total_cost, par_no, edited_by, fund_cluster)" _
                & "Values (@p0, @p1,@p2, @p3, @p4,@p5,@p6, @p7, @p8, " & Val(StrQty) & ", 
                                       @p9 , @p10, @p11 , @p12, @p13)"
            ' The new row's from_officer is StrTo (@p4), which makes the receiver the current
            ' holder. total_cost takes StrTotal and qty is inlined.
            Dim toUpdate As String = "Update tbl_transfer set to_officer = @p0 WHERE  property_no = @p1 and date = @p2"
            Dim PARtoPro As String = "Update tbl_property set par_no = @p0 where property_no = @p1"
            ' PAR first, then closing the old row, then the insert. The new row is dated after
            ' prevDate, so the date-equality update cannot touch it.
            ModConn.EditDatabase(PARtoPro, StrPAR, StrPropertyNo)
            ' Only rows at exactly the previous date are closed; parameters bind as receiver,
            ' property number, date.
            ModConn.EditDatabase(toUpdate, StrTo, StrPropertyNo, sqlDate)
            ModConn.EditDatabase(sqlTransfer, StrPropertyNo, StrPTRPARNo, StrDate, StrConPPE, StrTo, StrTransferType, StrReason, StrIssuedBy, StrReceivedBy, StrOffice, StrTotal, StrPAR, StrEditedBy, StrFund)

        End If


    End Sub

    Public Function DateFilter(StrFromDate As String, StrToDate As String, StrPropertyNo As String) As DataTable
        ' Card rows are joined to every transfer row of the property, so each card entry repeats
        ' once per transfer. BETWEEN includes both end dates.
        Dim db As DataTable = ModConn.LocalConnect("Select date_acq as Date, par_no as 'Reference/ PAR No.', tbl_propertycard.qty as 'QTY', tbl_transfer.office as 'Office',tbl_transfer.from_officer as 'Accountable Officer', tbl_transfer.to_officer as 'Transfer To', bal_qty as Balance,amount as 'Amount', remarks as 'Remarks' from tbl_propertycard left join tbl_transfer on tbl_transfer.property_no =  tbl_propertycard.property_no where tbl_transfer.property_no =  @p0 and tbl_propertycard.date_acq BETWEEN @p1 AND @p2", StrPropertyNo, StrFromDate, StrToDate)
        Return db
    End Function

    ''' <summary>
    ''' Lists descriptions and numbers for a PPE, narrowed to one PO when StrPO is not empty.
    ''' </summary>
    Public Function ListDetail(StrPPE As String, StrPO As String) As DataTable
        If StrPO = "" Then
            Dim db As DataTable = ModConn.LocalConnect("Select distinct CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description', tbl_property.property_no from tbl_property where ppe = @p0 and is_deleted = 0", StrPPE)

            Return db
        Else
            Dim db As DataTable = ModConn.LocalConnect("Select distinct CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description', tbl_property.property_no from tbl_property where ppe = @p0 and po_num = @p1 and is_deleted = 0", StrPPE, StrPO)
            Return db
        End If
    End Function

    Public Function DisplayProNo(StrItem As String, StrDesc As String, StrAddDesc As String, StrAmount As String) As DataTable
        ' The cutoff is inclusive on both queries, so a row with amount exactly 15000 appears in
        ' either result.
        If Val(StrAmount) >= 15000 Then
            Dim db As DataTable = ModConn.LocalConnect("Select property_no from tbl_property where ppe = @p0  and tbl_property.desc = @p1 and is_deleted = 0 and amount >= 15000", StrItem, StrDesc)
            Return db
        Else
            Dim db As DataTable = ModConn.LocalConnect("Select property_no from tbl_property where ppe = @p0  and tbl_property.desc = @p1 and is_deleted = 0 AND amount <= 15000", StrItem, StrDesc)
            Return db
        End If


    End Function

    ''' <summary>
    ''' Builds a "yy-MM" based number. If rows for the same PPE and description match, the newest
    ''' number of the month gets a bracketed letter. If not, and the month has any numbers, the
    ''' lowest free "yy-MM-n" is used. Otherwise the result is "yy-MM-1". Returns Nothing when the
    ''' type has no code.
    ''' </summary>
    Public Function NewSemiProNo(StrProCode As String, StrQty As String, StrPPE As String, StrDesc As String, StrDate As Date) As String
        ' Static locals keep their values between calls. ssq in particular is only overwritten
        ' when the type has a row, so an unknown type reuses the last code.
        Static StrNewSemiProNo As String
        Static ssq As String
        Static property_no As String
        Dim strYear As String
        Dim strMonth As String

        ' Example: 5 May 2024 gives "24" and "05".
        strYear = String.Format("{0}", StrDate.ToString("yy"))
        strMonth = String.Format("{0}", StrDate.ToString("MM"))
        Dim db As DataTable = ModConn.LocalConnect("SELECT no FROM tbl_property_type WHERE type = @p0", StrProCode)
        For Each row As Object In db.Rows
            ssq = row(0).ToString
        Next

        ' Nothing compares equal to "" in VB, so a first call with an unknown type exits here.
        If ssq = "" Then
            Exit Function
        End If
        Dim firstLetter As String
        Dim [rem] As String
        Dim strYearMonth As String
        ' Needs a code of at least 10 characters, or Remove throws.
        firstLetter = ssq.Remove(0, 4)
        [rem] = firstLetter.Remove(4, 2)

        ' Example: "24-05".
        strYearMonth = strYear & "-" & strMonth

        ' Rows whose first five characters are the year-month, newest number first.
        Dim DBYM As DataTable = ModConn.LocalConnect("SELECT property_no, ppe, tbl_property.desc FROM tbl_property WHERE substr(property_no, 1, 5) = @p0 order by property_no desc", strYearMonth)
        Dim DBYMPPEDESC As DataTable = ModConn.LocalConnect("SELECT property_no, ppe, tbl_property.desc FROM tbl_property WHERE ppe = @p0 and tbl_property.desc = @p1 and substr(property_no, 1, 9) = @p2 order by property_no desc", StrPPE, StrDesc, strYearMonth)
        ' This branch runs when at least one row with the same PPE and description matched.
        If Not DBYMPPEDESC.Rows.Count < 1 Then
            For Each row As DataRow In DBYM.Rows
                ' Takes the newest number of the month from DBYM, not from the PPE/description
                ' match.
                property_no = row(0)
                Exit For
            Next


            Dim newPA As String
                ' The first 11 characters are the base, and Substring throws on a shorter number.
                ' Example: 2 matching rows give "(B)".
                newPA = property_no.Substring(0, 11) & "(" & NumberToLetter(Val(DBYMPPEDESC.Rows.Count)) & ")"
                Dim count As Integer
                count = DBYMPPEDESC.Rows.Count
                Dim LoopAdder As Integer
                ' Letters advance one at a time until no row with this PPE and description starts
                ' with the candidate.
                While count <> 0
                    Dim db1 As DataTable = Nothing
                    LoopAdder = LoopAdder + 1
                ' When the next letter is "Z", the base is advanced by taking the digits after the
                ' first seven characters plus 1, and the loop ends. The last built newPA is
                ' returned.
                If NumberToLetter(Val(DBYMPPEDESC.Rows.Count + LoopAdder)) = "Z" Then
                    Dim getOrigNoPA As Integer = Val(property_no.Remove(0, 7))
                    getOrigNoPA = getOrigNoPA + 1
                    property_no = strYearMonth & "-" & getOrigNoPA.ToString

                    Exit While

                End If
                    newPA = property_no.Substring(0, 11) & "(" & NumberToLetter(Val(DBYMPPEDESC.Rows.Count + LoopAdder)) & ")"

                    ' Matches the first 11 characters against the candidate with its bracketed
                    ' letter.
                    db1 = ModConn.LocalConnect("SELECT property_no, ppe, tbl_property.desc FROM tbl_property WHERE ppe = @p0 and tbl_property.desc = @p1 and substr(property_no, 1, 11) = @p2 order by property_no desc", StrPPE, StrDesc, newPA)
                    count = db1.Rows.Count
                End While

                StrNewSemiProNo = newPA
                NewSemiProNo = StrNewSemiProNo
            Exit Function
        ElseIf Not DBYM.Rows.Count < 1 Then
            Dim count As Integer
            count = DBYM.Rows.Count
            Dim LoopAdder1 As Integer
            While count <> 0
                Dim db1 As DataTable = Nothing
                ' Counts up from 1, so gaps are reused. Example: with "24-05-1" and "24-05-2"
                ' present, the loop tries 1, 2 and 3 and returns "24-05-3".
                LoopAdder1 = LoopAdder1 + 1
                StrNewSemiProNo = strYearMonth & "-" & LoopAdder1.ToString

                ' Comparing only the first 11 characters means a longer stored number can block a
                ' shorter candidate that it starts with.
                db1 = ModConn.LocalConnect("SELECT property_no, ppe, tbl_property.desc FROM tbl_property WHERE substr(property_no, 1, 11) = @p0 order by property_no desc", StrNewSemiProNo)
                count = db1.Rows.Count
            End While
            NewSemiProNo = StrNewSemiProNo
        Else
            ' The first number of an unused month.
            StrNewSemiProNo = strYearMonth & "-" & "1"
            NewSemiProNo = StrNewSemiProNo

        End If

    End Function


    ''' <summary>
    ''' Removes one transfer row, then reopens the newest remaining row of that property by clearing
    ''' its to_officer.
    ''' </summary>
    Public Sub DeletePropertyDetails(StrDate As String, StrAccOfficer As String, StrPropertyNo As String)
        Dim DbSql As String = "Delete from tbl_transfer where property_no = @p0 and date = @p1 and from_officer = @p2"
        Dim toUpdate As String = "Update tbl_transfer set to_officer = null where property_no = @p0 and date = (select max(date) from 
                                 tbl_transfer where property_no = @p0)"

        ' The delete has to run first so that max(date) below points at the row that becomes
        ' current.
        ModConn.EditDatabase(DbSql, StrPropertyNo, StrDate, StrAccOfficer)
        ModConn.EditDatabase(toUpdate, StrPropertyNo)


    End Sub

    ''' <summary>
    ''' Rewrites a property's transfer rows and its card rows from an edit form.
    ''' </summary>
    Public Sub EditPropertyDetails(StrPtrNo As String, StrPropertyNo As String, StrDate As String, StrParNo As String, StrQTY As String, StrOffice As String, StrAccOfficer As String, StrTransferTo As String, StrBalance As String, StrAmount As String, StrRemarks As String)

        ' Matches every transfer row of the property whose ptr_no is NULL or equal to StrPtrNo,
        ' not a single dated row. qty is inlined.
        Dim Dbsql As String = "Update tbl_transfer set date = @p0,  qty = " & Val(StrQTY) & ",  office = @p1, " _
            & " from_officer = @p2,  to_officer = @p3,  remarks = @p4 WHERE  property_no = @p5 and (ptr_no is null or ptr_no = @p6)"

        ' No date filter, so every card row of the property gets the same PAR, balance and amount.
        Dim CardSql As String = "Update tbl_propertycard set par_no = @p0, bal_qty = " & Val(StrBalance) & ", amount = " & Val(StrAmount) & " where property_no = @p1"
        ModConn.EditDatabase(Dbsql, StrDate, StrOffice, StrAccOfficer, StrTransferTo, StrRemarks, StrPropertyNo, StrPtrNo)
        ModConn.EditDatabase(CardSql, StrParNo, StrPropertyNo)
    End Sub

    Public Function TestStockNo() As DataTable
        ' Stock numbers of active items, excluding empty ones.
        Dim db As DataTable = ModConn.LocalConnect("Select stock_no from tbl_items where is_deleted = 0 and stock_no <> ''")
        Return db
    End Function

    Public Function SummaryPAR(StrName As String) As DataTable
        ' Current PAR holdings of one officer: rows with a PAR and no to_officer. A zero quantity
        ' makes MySQL return NULL for the unit price.
        Dim db As DataTable = ModConn.LocalConnect("Select tbl_transfer.qty as 'QTY', tbl_property.unit as 'Unit' , CONCAT_WS(', ', tbl_property.ppe, tbl_property.desc, tbl_property.add_desc) as 'Description', tbl_transfer.property_no as 'Property Number', tbl_transfer.par_no as 'PAR/ Reference Number', tbl_property.amount / tbl_property.qty as 'Unit Price' , tbl_property.amount as 'Total Price' from tbl_transfer left join tbl_property on tbl_transfer.property_no = tbl_property.property_no where 
                                                     from_officer = @p0 and tbl_transfer.par_no is not null and tbl_property.RLSDDP_no is null and tbl_transfer.to_officer is null", StrName)
        Return db
    End Function

    Public Function ListPARName() As DataTable
        ' The newest transfer row per property, through a join on the grouped maximum date. Two
        ' rows sharing that date both appear.
        Dim db As DataTable = ModConn.LocalConnect("Select distinct TT.from_officer, TT.par_no, TT.date, TT.property_no from tbl_transfer TT 
                                                       inner JOIN (Select property_no, max(date) as MaxDate from tbl_transfer 
                                                       group by property_no) GroupedTT on TT.property_no = GroupedTT.property_no 
                                                       and TT.date = groupedTT.MaxDate")
        Return db
    End Function

    ''' <summary>
    ''' Issues property under a PAR: it sets life span and PAR on the property, then inserts the
    ''' issuance transfer row.
    ''' </summary>
    Public Sub SavePAR(StrFund As String, StrPropertyNo As String, StrUser As String, StrDateIssued As String, IntTotalCost As Integer, IntQTY As Integer, StrOffice As String, StrPAR As String, StrLifeSpan As String, StrEditedBy As String, StrRIS As String)
        ' @p2 fills both from_officer and received_by, so the receiver becomes the holder.
        ' Quantity and cost are inlined integers.
        Dim sqlTransfer As String = "Insert into tbl_transfer (property_no, date, from_officer, received_by, qty, office, par_no, total_cost, edited_by, ris_no, fund_cluster)" _
            & "Values (@p0,@p1, @p2, @p2," & IntQTY & ", @p3, @p4, " & IntTotalCost & ", @p5, @p6 , @p7)"
        Dim DBquery As String = "Update tbl_property set life_span = @p0,  par_no = @p1 where property_no = @p2"
        ' The property update runs before the transfer insert.
        ModConn.EditDatabase(DBquery, StrLifeSpan, StrPAR, StrPropertyNo)
        ModConn.EditDatabase(sqlTransfer, StrPropertyNo, StrDateIssued, StrUser, StrOffice, StrPAR, StrEditedBy, StrRIS, StrFund)

    End Sub

    ''' <summary>
    ''' Updates a local property row in place and marks it is_online = 1. Quantity and total are
    ''' inlined; the other values are bound.
    ''' </summary>
    Public Sub EditProperty(StrProNo As String, StrPPE As String, StrDesc As String, StrAddDesc As String, StrProType As String, StrDate As String, StrUnit As String, IntQTY As Integer, IntPrice As Integer, IntTotal As Integer, StrPONum As String, StrFund As String, StrCampus As String)
        ' property_no is set from @p0, the same value used in WHERE, so this statement cannot
        ' renumber a row. It also restores a deleted row by setting is_deleted = 0.
        Dim sql As String = "Update tbl_property set property_no = @p0,  ppe = @p1,  " _
            & "tbl_property.desc = @p2,  add_desc = @p3,  pro_type = @p4, is_deleted = 0,  date_acq = @p5, " _
            & "unit = @p6, qty = " & IntQTY & ", amount = " & IntTotal & " , fund_cluster = @p7 , po_num = @p8, is_online = 1 WHERE property_no = @p0"
        Dim undelete As String = "Update tbl_items set is_deleted = 0 where property_no = @p0"
        ' Fund goes to @p7 and PO to @p8, matching the placeholders.
        ModConn.EditDatabase(sql, StrProNo, StrPPE, StrDesc, StrAddDesc, StrProType, StrDate, StrUnit, StrFund, StrPONum)

    End Sub

    ''' <summary>
    ''' Records the issuing employee. It inserts a first transfer row when the property has none;
    ''' otherwise it updates every existing row of the property.
    ''' </summary>
    Public Sub UpdateIssuedEMP(StrProNo As String, StrEmp As String, StrIssuedBy As String, StrOffice As String, StrFund As String)
        Dim sql As String = "Update tbl_transfer set property_no = @p0,  from_officer = @p1, issued_by = @p2, " _
            & " office = @p3,  fund_cluster = @p4 where property_no = @p0"
        ' The insert stores StrEmp as to_officer with current_ao = 1, while the update stores it
        ' as from_officer.
        Dim FromTransfer As String = "Insert into tbl_transfer (property_no, to_officer, issued_by, office, fund_cluster, current_ao)" _
            & "Values (@p0, @p1, @p2, @p3, @p4, 1)"
        ' Both statements use @p0 to @p4 in the same order, so one argument list serves whichever
        ' is chosen.
        ModConn.EditDatabase(If(ModConn.LocalConnect("Select property_no from tbl_transfer where property_no = @p0", StrProNo).Rows.Count = 0, FromTransfer, sql), StrProNo, StrEmp, StrIssuedBy, StrOffice, StrFund)
    End Sub

    ''' <summary>
    ''' Updates the online row including campus. The local row then gets is_online = 0 if the online
    ''' update worked, or is_online = 1 if it threw.
    ''' </summary>
    Public Sub EditPropertyOnline(StrProNo As String, StrPPE As String, StrDesc As String, StrAddDesc As String, StrProType As String, StrDate As String, StrUnit As String, IntQTY As Integer, IntPrice As Integer, IntTotal As Integer, StrPONum As String, StrFund As String, StrCampus As String)
        Dim sql As String = "Update tbl_property set property_no = @p0,  ppe = @p1,  " _
    & "tbl_property.desc = @p2,  add_desc = @p3,  pro_type = @p4, is_deleted = 0,  date_acq = @p5, " _
    & "unit = @p6, qty = " & IntQTY & ", amount = " & IntTotal & " , fund_cluster = @p7 , po_num = @p8, is_online = 0 WHERE  property_no = @p0"

        Dim OfflineSql As String = "Update tbl_property set property_no = @p0,  ppe = @p1,  " _
                            & "tbl_property.desc = @p2,  add_desc = @p3,  pro_type = @p4, is_deleted = 0,  date_acq = @p5, " _
                            & "unit = @p6, qty = " & IntQTY & ", amount = " & IntTotal & " , fund_cluster = @p7 , po_num = @p8, is_online = 1 WHERE  property_no = @p0"

        Try
            ' Only the online statement sets campus; the local ones carry the is_online flag
            ' instead.
            Dim realSqlOnline = "Update tbl_property set property_no = @p0,  ppe = @p1,  " _
   & "tbl_property.desc = @p2,  add_desc = @p3,  pro_type = @p4, is_deleted = 0,  date_acq = @p5, " _
   & "unit = @p6, qty = " & IntQTY & ", amount = " & IntTotal & " , fund_cluster = @p7 , po_num = @p8, campus = @p9 WHERE  property_no = @p0"

            ModConn.EditOnlineDatabase(realSqlOnline, StrProNo, StrPPE, StrDesc, StrAddDesc, StrProType, StrDate, StrUnit, StrFund, StrPONum, StrCampus)

        Catch ex As Exception
            ' Failure path: the local row is updated with is_online = 1 and the method returns, so
            ' the statement below does not run.
            ModConn.EditDatabase(OfflineSql, StrProNo, StrPPE, StrDesc, StrAddDesc, StrProType, StrDate, StrUnit, StrFund, StrPONum)
            Exit Sub

        End Try


        ' Reached only after the online update succeeded.
        ModConn.EditDatabase(sql, StrProNo, StrPPE, StrDesc, StrAddDesc, StrProType, StrDate, StrUnit, StrFund, StrPONum)

    End Sub

    ''' <summary>
    ''' Lists property not in RLSDDP, split by price for ICS forms and all others. The left join to
    ''' tbl_transfer has no DISTINCT, so a property repeats once per transfer row.
    ''' </summary>
    Public Function ListPropertyNoOnPAR(StrFormName As String) As DataTable
        If StrFormName = "Inventory Custodian Slip" Or StrFormName = "ICS Details" Then
            ' Below 14999.99 for ICS forms, while the other branch takes 15000 and above. An
            ' amount such as 14999.995 falls in neither list.
            Dim db As DataTable = ModConn.LocalConnect("Select tbl_property.property_no, ppe, CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description', 
                                                           tbl_property.amount as 'Price' from tbl_property left join tbl_transfer on 
                                                           tbl_property.property_no = tbl_transfer.property_no where (
                                                           tbl_property.RLSDDP_no is null or tbl_property.RLSDDP_no = '') and tbl_property.amount < 14999.99")
            Return db
        Else
            Dim db As DataTable = ModConn.LocalConnect("Select tbl_property.property_no, ppe, CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description', 
                                                           tbl_property.amount as 'Price' from tbl_property left join tbl_transfer on 
                                                           tbl_property.property_no = tbl_transfer.property_no where (
                                                           tbl_property.RLSDDP_no is null or tbl_property.RLSDDP_no = '') and tbl_property.amount >= 15000")
            Return db
        End If
    End Function

    ''' <summary>
    ''' Lists PPE names by form with the same price split.
    ''' </summary>
    Public Function ListPPE(StrFormName As String) As DataTable
        If StrFormName = "Inventory Custodian Slip" Or StrFormName = "ICS Details" Then
            ' AND binds tighter than OR. The filter is therefore (no transfer AND RLSDDP null) OR
            ' (RLSDDP empty AND price test), and the price cutoff applies only to the second
            ' group.
            Dim db As DataTable = ModConn.LocalConnect("Select distinct ppe from tbl_property left join tbl_transfer on 
                                                           tbl_property.property_no = tbl_transfer.property_no where tbl_transfer.property_no Is null and 
                                                           tbl_property.RLSDDP_no is null or tbl_property.RLSDDP_no = '' and tbl_property.amount < 14999.99")
            Return db
        Else
            Dim db As DataTable = ModConn.LocalConnect("Select distinct ppe from tbl_property left join tbl_transfer on 
                                                           tbl_property.property_no = tbl_transfer.property_no where tbl_transfer.property_no Is null and 
                                                           tbl_property.RLSDDP_no is null or tbl_property.RLSDDP_no = '' and tbl_property.amount >= 15000")
            Return db
        End If

    End Function
    Public Function ListPropertyItemsOnPAR() As DataTable
        ' Property with no transfer row at all, because the left join leaves transfer columns
        ' NULL, and not in RLSDDP.
        Dim db As DataTable = ModConn.LocalConnect("Select ppe, tbl_property.property_no from tbl_property left join tbl_transfer on tbl_property.property_no = tbl_transfer.property_no where tbl_transfer.property_no is null and tbl_property.RLSDDP_no is null")
        Return db
    End Function

    Public Function ListPropertyOnTransferPerUser(StrName As String) As DataTable
        ' Property an officer holds now: they are from_officer on a row not yet passed on.
        Dim db As DataTable = ModConn.LocalConnect("Select tbl_property.property_no, ppe, CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description', tbl_property.fund_cluster 
                                                      from tbl_property left join tbl_transfer on tbl_property.property_no = tbl_transfer.property_no where 
                                                      tbl_transfer.from_officer = @p0 and tbl_transfer.to_officer is null", StrName)
        Return db
    End Function
    Public Function ListPropertyOnTransfer() As DataTable
        ' Any property that has ever had an accountable officer and is not in RLSDDP.
        Dim db As DataTable = ModConn.LocalConnect("Select distinct tbl_property.property_no, ppe, CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description'
                                                        from tbl_property left join tbl_transfer on tbl_property.property_no = tbl_transfer.property_no 
                                                        where tbl_transfer.from_officer is not null and tbl_property.RLSDDP_no is null")
        Return db
    End Function
    Public Function ListForDisposal() As DataTable
        ' Driven from tbl_lsddp, so a disposal row without a matching property still appears, with
        ' NULL property columns.
        Dim db As DataTable = ModConn.LocalConnect("Select tbl_property.date_acq as 'Date Acquired', CONCAT_WS(', ', tbl_property.ppe, tbl_property.desc, tbl_property.add_desc) as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_lsddp.report_as as 'Remarks' from tbl_lsddp left join tbl_property on tbl_lsddp.property_no = tbl_property.property_no")
        Return db
    End Function
    Public Function ListFundCluster() As DataTable
        ' A property without a matching PO adds a NULL fund to the list.
        Dim db As DataTable = ModConn.LocalConnect("Select distinct tbl_po_details.fund_cluster from tbl_property left join tbl_po_details on tbl_property.po_num = tbl_po_details.po_num")
        Return db
    End Function

    ''' <summary>
    ''' Returns SQL text for a property's transfer history instead of running it. The property
    ''' number is inlined through MySqlHelper.EscapeString inside quotes because there is no
    ''' parameter list.
    ''' </summary>
    Public Function CMDPropertyDetail(StrPropertyNo As String, StrUser As String) As String
        ' The match is exact, including the trailing colon. Only this value adds the last-edit
        ' columns.
        If StrUser = "Administrator:" Then

            Dim strsql As String = "Select tbl_transfer.Date As Date, tbl_transfer.par_no As 'Reference/ PAR No.', tbl_transfer.qty as 'QTY', 
                                    tbl_transfer.office as 'Office', ifnull(from_officer.emp_name, tbl_transfer.from_officer) AS 'Accountable Officer',
                                    ifnull(to_officer.emp_name, tbl_transfer.to_officer) AS 'Transfer To', 
                                    tbl_transfer.total_cost as 'Total Cost', tbl_transfer.remarks as 'Remarks', tbl_transfer.ptr_no as 'PTR No.', 
                                    tbl_transfer.edited_by as 'Last Edit By', tbl_transfer.edit_date as 'Last Edit Date' from tbl_transfer
                                    LEFT JOIN tbl_property ON tbl_property.property_no = tbl_transfer.property_no
                                    LEFT JOIN tbl_emp AS from_officer ON from_officer.id = tbl_transfer.from_officer 
                                    LEFT JOIN tbl_emp AS to_officer ON to_officer.id = tbl_transfer.to_officer where 
                                    tbl_transfer.property_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(StrPropertyNo) & "' and tbl_property.RLSDDP_no is null 
                                    order by tbl_transfer.date asc"
            Return strsql
        Else
            Dim strsql2 As String = "Select tbl_transfer.Date As Date, tbl_transfer.par_no As 'Reference/ PAR No.', tbl_transfer.qty as 'QTY', 
                                    tbl_transfer.office as 'Office', ifnull(from_officer.emp_name, tbl_transfer.from_officer) AS 'Accountable Officer',
                                    ifnull(to_officer.emp_name, tbl_transfer.to_officer) AS 'Transfer To', 
                                    tbl_transfer.total_cost as 'Total Cost', tbl_transfer.remarks as 'Remarks', tbl_transfer.ptr_no as 'PTR No.' from tbl_transfer 
                                    LEFT JOIN tbl_property ON tbl_property.property_no = tbl_transfer.property_no
                                    LEFT JOIN tbl_emp AS from_officer ON from_officer.id = tbl_transfer.from_officer 
                                    LEFT JOIN tbl_emp AS to_officer ON to_officer.id = tbl_transfer.to_officer where 
                                    tbl_transfer.property_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(StrPropertyNo) & "' and tbl_property.RLSDDP_no is null 
                                    order by tbl_transfer.date asc"

            Return strsql2
        End If
    End Function
    ''' <summary>
    ''' Same as CMDPropertyDetail but limited to a date range. Officers are shown as stored, without
    ''' the employee-name join.
    ''' </summary>
    Public Function CMDPropertyDetailByDate(StrPropertyNo As String, StrUser As String, StrFrom As String, StrTo As String) As String
        If StrUser = "Administrator:" Then

            ' BETWEEN includes both ends. A date-only end such as "2024-05-31" compares as
            ' midnight, so later rows on that day fall outside.
            Dim strsql As String = "Select tbl_transfer.Date As Date, tbl_transfer.par_no As 'Reference/ PAR No.', tbl_transfer.qty as 'QTY', 
                                    tbl_transfer.office as 'Office', tbl_transfer.from_officer as 'Accountable Officer', tbl_transfer.to_officer as 'Transfer To', 
                                    tbl_transfer.total_cost as 'Total Cost', tbl_transfer.remarks as 'Remarks', tbl_transfer.ptr_no as 'PTR No.', 
                                    tbl_transfer.edited_by as 'Last Edit By', tbl_transfer.edit_date as 'Last Edit Date' from tbl_transfer 
                                    Left Join tbl_property on tbl_property.property_no =  tbl_transfer.property_no where 
                                    tbl_transfer.property_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(StrPropertyNo) & "' and tbl_property.RLSDDP_no is null and tbl_transfer.date BETWEEN '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(StrFrom) & "' and '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(StrTo) & "'
                                    order by tbl_transfer.date asc"
            Return strsql
        Else
            Dim strsql2 As String = "Select tbl_transfer.Date As Date, tbl_transfer.par_no As 'Reference/ PAR No.', tbl_transfer.qty as 'QTY', 
                                    tbl_transfer.office as 'Office', tbl_transfer.from_officer as 'Accountable Officer', tbl_transfer.to_officer as 'Transfer To', 
                                    tbl_transfer.total_cost as 'Total Cost', tbl_transfer.remarks as 'Remarks', tbl_transfer.ptr_no as 'PTR No.' from tbl_transfer 
                                    Left Join tbl_property on tbl_property.property_no =  tbl_transfer.property_no where 
                                    tbl_transfer.property_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(StrPropertyNo) & "' and tbl_property.RLSDDP_no is null and tbl_transfer.date BETWEEN '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(StrFrom) & "' and '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(StrTo) & "'
                                    order by tbl_transfer.date asc"

            Return strsql2
        End If

    End Function

    Public Function SearchPAR(StrPAR As String) As DataTable
        ' Every transfer row under one PAR, with property details for printing.
        Dim db As DataTable = ModConn.LocalConnect("Select tbl_transfer.qty as 'QTY', tbl_property.unit as 'Unit' , tbl_property.ppe,
                                                      CONCAT_WS(', ', tbl_property.desc, tbl_property.add_desc) as 'Description', 
                                                      tbl_transfer.property_no as 'Property Number', tbl_transfer.par_no as 'PAR/ Reference Number', 
                                                      tbl_property.amount / tbl_property.qty as 'Unit Price' , tbl_property.amount as 'Total Price', 
                                                      tbl_property.life_span as 'Estimated Time of Use', tbl_transfer.office, tbl_transfer.received_by, 
							                          tbl_transfer.issued_by, tbl_transfer.date from tbl_transfer left join tbl_property on 
							                          tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.par_no = @p0", StrPAR)
        Return db
    End Function
    Public Sub UpdatePARICS(StrPARNo As String, StrPropertyNo As String, StrDate As String, StrReceivedBy As String, StrRecOffice As String, StrIssuedBy As String, StrCost As String, StrQTY As String, StrEditBy As String)

        ' @p1 sets both received_by and from_officer, so the receiver stays the holder. Only the
        ' row with this property and PAR is changed.
        Dim sql As String = "Update tbl_transfer set tbl_transfer.date = @p0,  received_by = @p1,  
                                  office = @p2,  issued_by = @p3,  from_officer = @p1, 
                                  total_cost = @p4, tbl_transfer.qty = @p5, tbl_transfer.edited_by = @p6 WHERE 
                                  property_no = @p7 and par_no = @p8"
        ' Quantity and cost are bound as text, unlike the inlined numbers in other updates.
        ModConn.EditDatabase(sql, StrDate, StrReceivedBy, StrRecOffice, StrIssuedBy, StrCost, StrQTY, StrEditBy, StrPropertyNo, StrPARNo)
    End Sub

    Public Function SelectPTRnoDetails(StrPTRNo As String) As DataTable
        ' Unit price is computed as total cost divided by quantity; a zero quantity gives NULL in
        ' MySQL.
        Dim db As DataTable = ModConn.LocalConnect("Select tbl_transfer.ptr_no, tbl_property.date_acq, tbl_property.property_no, 
                                                    CONCAT_WS(', ', ppe, tbl_property.desc, add_desc) as 'Description',tbl_transfer.qty, 
                                                    tbl_property.unit, tbl_transfer.total_cost / tbl_transfer.qty as 'Unit Price', tbl_transfer.total_cost, 
                                                    tbl_transfer.remarks, tbl_transfer.transfer_type, tbl_transfer.reason, tbl_property.fund_cluster, 
                                                    tbl_transfer.from_officer, tbl_transfer.office, tbl_transfer.issued_by, tbl_transfer.date, 
                                                    tbl_transfer.approved_by from tbl_transfer left join tbl_property on 
                                                    tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.ptr_no = @p0", StrPTRNo)
        Return db
    End Function

    ''' <summary>
    ''' Undoes a PTR. For each property on it, the previous holding is reopened and the property's
    ''' PAR restored through DeleteAllPTR. Then every row with that PTR number is deleted.
    ''' </summary>
    Public Sub UpdatePTR(StrPTRNo As String, StrToOfficer As String, StrFromOfficer As String, StrToOffice As String, StrTransferType As String,
                         StrDate As String, StrPropertyNo As String, StrDesc As String, StrQty As String, StrTotalValue As String, StrCon As String, StrReason As String, StrEditedBy As String, StrFund As String)
        'Getting previous to officer and previous date to newly assigned date.

        Dim df As DateTime = DateTime.Parse(StrDate)
        ' Invariant-format text for date comparisons in SQL.
        Dim sqlDate As String = df.ToString("yyyy-MM-dd HH:mm:ss")

        Dim db1 As DataTable = ModConn.LocalConnect("Select date from tbl_transfer WHERE  property_no = @p0 and date < @p1 and date <> @p1 order by date desc", StrPropertyNo, sqlDate)
        Dim prevDate As DateTime

        For Each row As DataRow In db1.Rows
            ' row(0) is an Object passed to DateTime.Parse through late binding.
            prevDate = DateTime.Parse(row(0))
            Exit For
        Next

        Dim sqlDate2 As String = prevDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

        ' Each property carried by the PTR is handled separately.
        Dim db2 As DataTable = ModConn.LocalConnect("Select property_no from tbl_transfer where ptr_no = @p0", StrPTRNo)

        For Each row As DataRow In db2.Rows
            Dim getProNo As String = row(0)
            Dim convDate As DateTime = Convert.ToDateTime(StrDate)
            Dim sqlDate3 As String = convDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Newest row dated before the PTR date for this property.
            Dim db3 As DataTable = ModConn.LocalConnect("Select date from tbl_transfer WHERE  property_no = @p0 and date < @p1 order by date desc", getProNo, sqlDate3)
            For Each rw As DataRow In db3.Rows
                ' If a property has no earlier row, prevDate keeps the value from the previous
                ' lookup.
                prevDate = DateTime.Parse(rw(0))
                Exit For
            Next
            Dim sqlDateR As String = prevDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim db4 As DataTable = ModConn.LocalConnect("Select from_officer from tbl_transfer where property_no = @p0 and date < @p1 order by date desc", getProNo, sqlDateR)

            For Each r As DataRow In db4.Rows
                Dim gtTo As String
            Next
            ' Reopens the earlier holding by clearing to_officer on the row at exactly that date.
            Dim sql3 = "Update tbl_transfer set to_officer = null WHERE  property_no = @p0 and date = @p1"
            ModConn.EditDatabase(sql3, getProNo, sqlDateR)
            ' DeleteAllPTR reads rows dated before the PTR, so it works before the final delete.
            DeleteAllPTR(StrPTRNo, getProNo, StrFromOfficer, StrDate)
        Next
        ' Removes all rows of the PTR at once, after every property has been reopened.
        Dim sql As String = "Delete from tbl_transfer where ptr_no = @p0"
        ModConn.EditDatabase(sql, StrPTRNo)

    End Sub

    ''' <summary>
    ''' Copies a PAR number from the previous holder's earlier transfer rows back onto the property.
    ''' </summary>
    Public Sub DeleteAllPTR(StrPTR As String, StrProNo As String, StrPrevUser As String, StrDate As String)
        Dim StrSQLupdate As String = "select par_no from tbl_transfer where tbl_transfer.date < @p0 and from_officer = @p1 and property_no = @p2"
        ' There is no ORDER BY, so with several matching rows, which one is first depends on the
        ' database.
        Dim db As DataTable = ModConn.LocalConnect(StrSQLupdate, StrDate, StrPrevUser, StrProNo)
        ' Rows(0) throws an IndexOutOfRangeException when the previous holder has no earlier row.
        Dim reader As DataRow = db.Rows(0)

        Dim getPARNo As String = reader(0).ToString
        Dim UpdateProParNo As String = "Update tbl_property set par_no = @p0 where property_no = @p1"

        ModConn.EditDatabase(UpdateProParNo, getPARNo, StrProNo)

    End Sub

    Public Function ListAllProperty(StrPropertyNo As String) As DataTable
        ' The filter on tbl_po_details.is_deleted drops property without a matching PO detail.
        Dim db As DataTable = ModConn.LocalConnect("Select tbl_property.date_acq as 'Date Acquired', tbl_property.property_no as 'Property No.', 
                                                   CONCAT_WS(', ', tbl_property.ppe, tbl_property.desc, tbl_property.add_desc) as 'Particulars/ Articles', 
                                                   tbl_property.unit as 'Unit',  tbl_property.qty as 'QTY', tbl_property.amount/ tbl_property.qty 
                                                   as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_po_details.fund_cluster as 'Fund' from tbl_property
                                                   left join tbl_po_details on tbl_property.po_num = tbl_po_details.po_num where 
                                                   tbl_property.property_no = @p0 and tbl_property.is_deleted = 0 and tbl_po_details.is_deleted = 0", StrPropertyNo)
        Return db
    End Function

    Public Function SearchPODetails(StrPO As String) As DataTable
        Dim db As DataTable = ModConn.LocalConnect("Select tbl_property.stock_no, tbl_property.property_no, tbl_supply")
    End Function

    ''' <summary>
    ''' Turns a zero-based index into spreadsheet-style letters: 0 gives "A", 25 gives "Z", 26 gives
    ''' "AA", 27 gives "AB", 52 gives "BA" and 702 gives "AAA".
    ''' </summary>
    Public Function CharacterIncrement(colCount As Integer) As String

        Dim count As Integer = 0
        Dim outString As String = String.Empty

        ' Values 0 to 25 skip straight to a single letter.
        If colCount > 25 Then

            ' Repeated subtraction splits the value into a quotient (count) and a remainder below
            ' 26. Example: 52 ends with count 2 and colCount 0.
            While colCount >= 26


                colCount = colCount - 26

                count = count + 1
            End While

            ' count - 1 makes the leading part zero-based as well, so 26 becomes "A" + "A" rather
            ' than "B" + "A".
            outString += CharacterIncrement(count - 1)
            outString += CharacterIncrement(colCount)
            Return outString
        End If

        count = colCount
        ' Adds the offset to the code of "A". A negative input gives a character before "A".
        Dim c As Char = Convert.ToChar(Convert.ToInt32("A"c) + count)
        outString += c

        Return outString
    End Function


    ''' <summary>
    ''' Returns False when any grid row's property number equals the given text exactly, and True
    ''' otherwise, including for an empty grid.
    ''' </summary>
    Public Function NoDGVDuplicate(StrPropertyNo As String) As Boolean
        Dim tmp As Integer
        For Each row As DataGridViewRow In frmNewDelivery.f.dgDelivery.Rows
            tmp += 1

            ' A cell holding Nothing makes ToString throw.
            If row.Cells("clmPropertyNo").Value.ToString = StrPropertyNo Then
                Return False
            Else


                ' True is returned once the last row has been checked without a match.
                If tmp = frmNewDelivery.f.dgDelivery.Rows.Count Then
                    Return True
                End If
            End If

        Next
        Return True

    End Function


    Public Function ListPPEForIssuance() As DataTable
        ' The left join makes "from_officer is null" true both for property with no transfer row
        ' and for rows without an officer.
        Dim db As DataTable = ModConn.LocalConnect("Select distinct tbl_property.property_no, ppe, CONCAT_WS(', ', tbl_property.desc, add_desc) as 'Description'
                                                        from tbl_property left join tbl_transfer on tbl_property.property_no = tbl_transfer.property_no 
                                                        where tbl_transfer.from_officer is null and tbl_property.RLSDDP_no is null")
        Return db
    End Function


    ''' <summary>
    ''' Builds a semi-property number of the form "SPO" + yy + "-" + four type-code characters + "-"
    ''' + n. It appends " to " and the quantity when the quantity is above 1. Grid rows with the
    ''' same item, description and type get a lettered variant; otherwise the lowest n free in both
    ''' the grid and the table is used. Returns Nothing when the code or fund is empty.
    ''' </summary>
    Public Function TestNewSemiPro(StrDate As Date, StrFund As String, StrType As String, StrQty As String, StrPPE As String, StrDesc As String, StrPONum As String) As String

        ' Static, and overwritten by every path that returns.
        Static y1 As String
        ' Static type code. An unknown type leaves the previous call's code in place.
        Static st As String

        Dim df As New clsStock

        'GET PROPERTY CODE FROM tbl_property_type USING THE PROPERTY TYPE JUST SELECTED (st = PropertyCode)
        Dim db As DataTable = ModConn.LocalConnect("SELECT no FROM tbl_property_type WHERE type = @p0", StrType)
        Dim po As String = frmNewDelivery.txtPO.Text
        For Each rw As DataRow In db.Rows
            st = rw(0).ToString
        Next

        ' Nothing equals "" in VB, so a first call with an unknown type exits here.
        If st = "" Or StrFund = "" Then
            Exit Function
        End If

        Dim fl As String = StrFund.Substring(0, 1) 'get first character of fund cluster code
        Dim ye As String = String.Format("{0}", StrDate.ToString("yy"))
        Dim mon As String = String.Format("{0}", StrDate.ToString("MM"))
        ' Needs a code of at least 10 characters. Only an exactly 10-character code leaves a
        ' four-character segment.
        Dim ponumber As String = st.Remove(0, 4) 'Converts PPE code to number only
        Dim ponumberFinal As String = ponumber.Remove(4, 2) ' gets only 4 character

        ' Example: year 24 and segment "1234" give "SPO24-1234-", which is 11 characters.
        Dim strYearMonth As String = "SPO" + ye + "-" + ponumberFinal + "-" ' here is the start of property number format
        StrDesc = Replace(StrDesc, """""", """") 'Replace "" with "

        Dim db2 As DataTable = ModConn.LocalConnect("Select property_no from tbl_property")
        ' Default result for an empty grid, for example "SPO24-1234-1", or "SPO24-1234-1 to 3" for
        ' qty 3.
        y1 = strYearMonth & "1"

        If Val(StrQty) > 1 Then
            y1 = y1 & " to " & StrQty
        End If

        Dim found As Boolean = False

        'SEARCHING BEGINS HERE

        Dim tmp As Integer
        Dim LoopAdder As Integer
        Dim LoopAdder1 As Integer
            ' Same grid scan as NewPropertyNo: the first row matching on item, description and
            ' type decides the form of the number.
            For Each row As DataGridViewRow In frmNewDelivery.f.dgDelivery.Rows
                tmp += 1
                If row.Cells("clmItem").Value = StrPPE And row.Cells("clmDesc").Value = StrDesc And row.Cells("clmPropertyType").Value = StrType Then
                    Dim existingPN As String = row.Cells("clmPropertyNo").Value.ToString
                    'Check if there is already multiple or single before
                    If existingPN.Length > 10 Then
                        ' "SPO24-1234-1" is cut to "SPO24-1234", so a lettered candidate looks
                        ' like "SPO24-1234(B)".
                        Dim GetOrigPN As String = existingPN.Remove(10)

                        Dim CheckChild As Boolean = False
                        While CheckChild = False
                            ' Declared outside the scans, so the letter index keeps climbing and
                            ' the first try is "B".
                            LoopAdder = LoopAdder + 1
                            '------------- Property Search through dgDelivery --------------- 
                            Dim cm As Integer
                            For Each dgRow As DataGridViewRow In frmNewDelivery.f.dgDelivery.Rows
                                cm += 1
                                Dim propertyNumberIterate As String = dgRow.Cells("clmPropertyNo").Value.ToString
                                y1 = GetOrigPN & "(" & CharacterIncrement(LoopAdder) & ")"

                                If propertyNumberIterate = y1 Then
                                    CheckChild = False
                                    ' Loop-scoped counters keep their value between passes in VB,
                                    ' so cm is reset before leaving the scan.
                                    cm = 0
                                    Exit For
                                ElseIf frmNewDelivery.f.dgDelivery.Rows.Count = cm Then
                                    CheckChild = True
                                    If Val(StrQty) > 1 Then
                                        ' Val of a letter such as "B" is 0, so the end figure is
                                        ' just the quantity. Qty 3 gives "SPO24-1234-B to 3".
                                        y1 = GetOrigPN & "-" & CharacterIncrement(LoopAdder) & " to " & Val(CharacterIncrement(LoopAdder)) + Val(StrQty)
                                    End If
                                End If
                            Next
                        End While

                        TestNewSemiPro = y1


                        Exit Function
                    Else

                        Dim CheckSimilat As Boolean = False

                        While CheckSimilat = False
                            LoopAdder1 = LoopAdder1 + 1
                            Dim newPropertyNo As String = existingPN & "(" & CharacterIncrement(LoopAdder1) & ")"

                            '------------- Property Search through dgDelivery ---------------
                            Dim cm As Integer
                            For Each dgRow As DataGridViewRow In frmNewDelivery.f.dgDelivery.Rows
                                cm += 1
                                Dim propertyNumberIterate As String = dgRow.Cells("clmPropertyNo").Value.ToString
                                y1 = newPropertyNo
                                If propertyNumberIterate = y1 Then
                                    CheckSimilat = False
                                    cm = 0

                                    Exit For
                                ElseIf frmNewDelivery.f.dgDelivery.Rows.Count = cm Then
                                    CheckSimilat = True
                                    If Val(StrQty) > 1 Then
                                        ' Same pattern as above: the number after " to " equals
                                        ' the quantity.
                                        y1 = newPropertyNo & "-" & CharacterIncrement(LoopAdder1) & " to " & Val(CharacterIncrement(LoopAdder1)) + Val(StrQty)
                                    End If

                                End If
                            Next


                        End While
                        TestNewSemiPro = y1

                        Exit Function
                    End If


                End If
                ' No grid row matched, so the lowest free numeric suffix is searched for.
                If tmp = frmNewDelivery.f.dgDelivery.Rows.Count Then
                    Dim CheckSimilat As Boolean = False

                    While CheckSimilat = False
                        LoopAdder1 = LoopAdder1 + 1
                        ' Example: "SPO24-1234-1", then "SPO24-1234-2".
                        y1 = String.Format("{0}{1}", strYearMonth, LoopAdder1)
                        '------------- Property Search through dgDelivery ---------------
                        Dim db4 As DataTable = ModConn.LocalConnect("Select property_no from tbl_property where property_no = @p0", y1)
                        If NoDGVDuplicate(y1) = False Or db4.Rows.Count > 0 Then
                            CheckSimilat = False

                        Else
                            CheckSimilat = True
                            If Val(StrQty) > 1 Then
                                ' The range end is the quantity, not start + quantity - 1. Start 5
                                ' with qty 3 gives "SPO24-1234-5 to 3". SaveNewProperty reads only
                                ' the start and StrQTY, so the end figure does not drive the
                                ' expansion.
                                y1 = y1 & " to " & StrQty
                            End If
                        End If
                    End While
                    TestNewSemiPro = y1

                    Exit Function

                End If


            Next

            ' Reached only when the grid has no rows, returning the default built above.
            TestNewSemiPro = y1

    End Function

    ''' <summary>
    ''' Builds the next "SPO" semi-property number from the table alone. It takes the highest number
    ''' already stored under the prefix plus 1, and returns a " to " range when the quantity is
    ''' above 1.
    ''' </summary>
    Public Function TestNewSemiProNo(StrDate As Date, StrFund As String, StrType As String, StrQty As String, StrPPE As String, StrDesc As String, StrPONum As String) As String

        ' These Static locals keep their values across calls. copyProPrefix is overwritten only
        ' when the type has a row.
        Static copyProSemicolon As String
        Static copyProPrefix As String
        Static copyProSemiNo As String

        Dim df As New clsStock

        'GET PROPERTY CODE FROM tbl_property_type USING THE PROPERTY TYPE JUST SELECTED
        Dim db As DataTable = ModConn.LocalConnect("SELECT no FROM tbl_property_type WHERE type = @p0", StrType)
        Dim po As String = frmNewDelivery.txtPO.Text
        For Each rw As DataRow In db.Rows
            copyProPrefix = rw(0).ToString
        Next

        ' A code or fund that is empty or Nothing skips everything, and the function returns
        ' Nothing.
        If copyProPrefix = "" Or StrFund = "" Then


        Else
            Dim fl As String = StrFund.Substring(0, 1) 'get first character of fund cluster code
            Dim ye As String = String.Format("{0}", StrDate.ToString("yy"))
            Dim mon As String = String.Format("{0}", StrDate.ToString("MM"))
            Dim ponumber As String = copyProPrefix.Remove(0, 4) 'Converts PPE code to number only
            Dim ponumberFinal As String = ponumber.Remove(4, 2) ' gets only 4 character

            ' An 11-character prefix when the code segment is four characters; the Remove(0, 11)
            ' and Substring(11) below rely on that length.
            Dim strYearMonth As String = "SPO" + ye + "-" + ponumberFinal + "-" ' here is the start of property number format

            ' REPLACE strips the prefix and CAST reads the leading digits. A stored range
            ' "SPO24-1234-1 to 4" therefore counts as 1, so only its start is seen.
            Dim dup As DataTable = ModConn.LocalConnect("SELECT MAX(CAST(REPLACE(property_no, @p0, '') AS UNSIGNED)) FROM tbl_property WHERE property_no LIKE @p1", strYearMonth, "%" & strYearMonth & "%")

            For Each row As DataRow In dup.Rows
                ' MAX over no rows is NULL, which gives "" here, so copyProSemiNo becomes the bare
                ' prefix rather than "".
                copyProSemiNo = strYearMonth & row(0).ToString
            Next

            ' The aggregate always returns a row and the prefix is not empty, so this branch runs.
            ' An unused prefix leaves "" after removal, Val gives 0, and the number starts at 1.
            If dup.Rows.Count > 0 And copyProSemiNo <> "" Then
                If Val(StrQty) > 1 Then
                    ' Example: highest 7 and qty 3 give lastNo 8 and "SPO24-1234-8 to 10".
                    Dim lastNo As Integer = Val(copyProSemiNo.Remove(0, 11)) + 1
                    copyProSemicolon = strYearMonth & lastNo.ToString & " to " & (lastNo + (Val(StrQty) - 1)).ToString
                    For cm As Double = 1 To Val(StrQty)

                    Next

                Else
                    Dim copyProNoLastNoD = copyProSemiNo.Substring(11)
                    ' Example: highest 7 gives "SPO24-1234-8".
                    Dim copyProNoLastNoDecimal As Integer = Val(copyProNoLastNoD) + 1
                    copyProSemicolon = strYearMonth & copyProNoLastNoDecimal.ToString
                End If


            Else
                If Val(StrQty) > 1 Then
                copyProSemicolon = strYearMonth & "1"
                If Val(StrQty) > 1 Then
                    copyProSemicolon = copyProSemicolon & " to " & StrQty
                End If
            Else
                copyProSemicolon = strYearMonth & "1"
            End If
        End If
            TestNewSemiProNo = copyProSemicolon
        End If

    End Function


    ''' <summary>
    ''' Inserts an AR header with status 0 and is_deleted 0. It does nothing when reason, date,
    ''' office or from is empty. The AR number itself is not checked.
    ''' </summary>
    Public Sub SearchAR(StrARNo As String, StrReason As String, StrDate As String, StrOffice As String, StrFrom As String, StrName As String)

        If StrReason = "" Or StrDate = "" Or StrOffice = "" Or StrFrom = "" Then
            Exit Sub
        End If

        ' "from" is qualified with the table name so it is read as a column.
        Dim sql As String = "Insert into tbl_ardetails (ar_no, reason, date_returned, office, tbl_ardetails.from, status, is_deleted, last_edit) Values 
                                        (@p0, @p1, @p2, @p3, @p4, 0, 0, @p5)"

        ModConn.EditDatabase(sql, StrARNo, StrReason, StrDate, StrOffice, StrFrom, StrName)

    End Sub

    ''' <summary>
    ''' Same insert as SearchAR, with the same required fields and the same starting status.
    ''' </summary>
    Public Sub SaveARDetails(StrARNo As String, StrReason As String, StrDate As String, StrOffice As String, StrFrom As String, StrName As String)

        If StrReason = "" Or StrDate = "" Or StrOffice = "" Or StrFrom = "" Then
            Exit Sub
        End If

        Dim sql As String = "Insert into tbl_ardetails (ar_no, reason, date_returned, office, tbl_ardetails.from, status, is_deleted, last_edit) Values 
                                        (@p0, @p1, @p2, @p3, @p4, 0, 0, @p5)"

        ModConn.EditDatabase(sql, StrARNo, StrReason, StrDate, StrOffice, StrFrom, StrName)

    End Sub

    ''' <summary>
    ''' Adds one property line to an AR with status 0 and is_deleted 0. It does nothing when any
    ''' argument is empty.
    ''' </summary>
    Public Sub SaveARItems(StrARNo As String, StrProNo As String, StrFund As String)

        If StrARNo = "" Or StrProNo = "" Or StrFund = "" Then
            Exit Sub
        End If

        Dim sql As String = "Insert into tbl_aritems ( ar_no, pro_no, fund_cluster, status, is_deleted) values 
                                        (@p0, @p1, @p2, 0, 0)"

        ModConn.EditDatabase(sql, StrARNo, StrProNo, StrFund)

    End Sub
    ''' <summary>
    ''' Updates reason, return date and last editor of an AR header. It skips when reason or date is
    ''' empty, but does not check the AR number.
    ''' </summary>
    Public Sub EditARDetails(StrARNo As String, StrReason As String, StrDate As String, StrName As String)

        If StrReason = "" Or StrDate = "" Then
            Exit Sub
        End If

        Dim sql As String = "Update tbl_ardetails set reason = @p0, date_returned = @p1, last_edit = @p2 
                                        where ar_no = @p3"

        ModConn.EditDatabase(sql, StrReason, StrDate, StrName, StrARNo)

    End Sub

    ''' <summary>
    ''' Inserts a new item row rather than changing an existing one, so calling it for a pair
    ''' already stored adds a second row.
    ''' </summary>
    Public Sub EditARItems(StrARNo As String, StrProNo As String, StrFund As String)

        If StrARNo = "" Or StrProNo = "" Or StrFund = "" Then
            Exit Sub
        End If

        Dim sql As String = "Insert into tbl_aritems ( ar_no, pro_no, fund_cluster, status, is_deleted) values 
                                        (@p0, @p1, @p2, 0, 0)"

        ModConn.EditDatabase(sql, StrARNo, StrProNo, StrFund)

    End Sub

    Public Sub DeleteARItems(StrArNo As String)

        ' Soft-deletes every item of the AR at once.
        Dim sql As String = "Update tbl_aritems set is_deleted = 1 where ar_no = @p0"

        ModConn.EditDatabase(sql, StrArNo)

    End Sub

    ''' <summary>
    ''' Soft-deletes the header and records the editor, then soft-deletes its items.
    ''' </summary>
    Public Sub DeleteAR(StrARNo As String, StrName As String)

        Dim sql As String = "Update tbl_ardetails set is_deleted = 1, last_edit = @p0 where ar_no = @p1"

        ModConn.EditDatabase(sql, StrName, StrARNo)

        DeleteARItems(StrARNo)

    End Sub

    ''' <summary>
    ''' Marks one property on an AR as released. Once no item of that AR has status 0, the header
    ''' gets status 1 as well.
    ''' </summary>
    Public Sub ReleaseAR(StrARNo As String, StrPropertyNo As String, StrName As String)

        Dim sqlAR As String = "Update tbl_aritems set status = 1 where ar_no = @p0 and pro_no = @p1"
        ' The item is updated first, so the count below already leaves it out.
        ModConn.EditDatabase(sqlAR, StrARNo, StrPropertyNo)

        ' Soft-deleted items still count here if their status is 0.
        Dim sql As String = "Select * from tbl_aritems where ar_no = @p0 and status = 0"
        Dim db1 As DataTable = ModConn.LocalConnect(sql, StrARNo)
        ' Example: an AR with three items, two already released, closes when the third is
        ' released.
        If db1.Rows.Count = 0 Then
            Dim sql2 As String = "Update tbl_ardetails set status = 1, last_edit = @p0 where ar_no = @p1"
            ModConn.EditDatabase(sql2, StrName, StrARNo)
        End If

    End Sub


End Class
