Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Configuration
Imports System.Data.Sql
Imports System.Reflection

Module ModConn
    Dim MySQLCon As MySqlConnection = New MySqlConnection
    Dim MySQLCmd As MySqlCommand
    ''' <summary>
    ''' Shared connection strings for the whole program. StrConnection is set by
    ''' CreateServerSettingTxt, ServerConn and ServerConnString, and read by LocalConnect and
    ''' EditDatabase. StrOnlineConn is set by CreateServerSettingTxt and OnlineServerConn, and read
    ''' by EditOnlineDatabase and OnlineConnect. EditDatabase and EditOnlineDatabase do not reload
    ''' them, so they see whatever the last of those calls stored.
    ''' </summary>
    Public StrConnection, StrOnlineConn As String
    ''' <summary>
    ''' Asks the network for visible SQL Server instances and returns the first one found, or an
    ''' empty string when none answer.
    ''' </summary>
    Public Function ServerName() As String
        Dim SrvName As String = String.Empty

        ' The enumerator broadcasts and waits for replies, so this call can take several seconds
        ' and may miss instances that reply late.
        Dim SQLDB As SqlDataSourceEnumerator = SqlDataSourceEnumerator.Instance
        Dim dtb As DataTable = SQLDB.GetDataSources()
        Dim ServerCol As New Collection
        For Each dr As DataRow In dtb.Rows
            SrvName = String.Empty
            ' A named instance is written as server\instance, for example a row with ServerName
            ' PC1 and InstanceName SQLEXPRESS gives PC1\SQLEXPRESS. A default instance has an
            ' empty InstanceName and keeps the bare server name.
            SrvName = dr("ServerName")
            If dr("InstanceName").ToString.Length > 0 Then
                SrvName &= "\" & dr("InstanceName")
            End If
            ' The fixed key lets the collection hold only one entry, so later rows are still
            ' formatted but never stored. The first row in enumeration order wins.
            If Not ServerCol.Contains("ServerCon") Then ServerCol.Add(SrvName, "ServerCon")
        Next
        Dim Server As String
        Server = If(ServerCol.Contains("ServerCon"), ServerCol.Item("ServerCon").ToString, String.Empty)
        Return Server
    End Function
    ''' <summary>
    ''' Builds both connection strings from their parts, stores them in the shared fields, and
    ''' writes them with the campus value into the executable's appSettings.
    ''' </summary>
    Public Sub CreateServerSettingTxt(strServer As String, strDB As String, strUser As String, strPassword As String, StrOnlineServer As String,
                                      StrOnlineDB As String, StrOnlineUser As String, StrOnlinePWD As String, StrCampus As String)
        StrConnection = "Server=" & strServer & ";Database=" & strDB & ";User Id=" & strUser & ";Password=" & strPassword & ";Convert Zero Datetime=True;Charset=utf8mb4"
        StrOnlineConn = "Server=" & StrOnlineServer & ";database=" & StrOnlineDB & ";Uid=" & StrOnlineUser & ";Pwd=" & StrOnlinePWD & ";Convert Zero Datetime=True; ConnectionLifeTime=100;"
        Dim configFile As System.Configuration.Configuration
        configFile = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        ' Settings.Item returns Nothing for a key that is not already in the config file, and
        ' setting Value on it then throws. So localconn, onlineconn and campus must already exist
        ' in appSettings.
        configFile.AppSettings.Settings.Item("localconn").Value = StrConnection
        configFile.AppSettings.Settings.Item("onlineconn").Value = StrOnlineConn
        configFile.AppSettings.Settings.Item("campus").Value = StrCampus
        ' Modified mode writes only the changed values back to the exe's .config file. The process
        ' must be allowed to write in the program's folder.
        configFile.Save(ConfigurationSaveMode.Modified)
        ' Drops the cached appSettings section, so later ConfigurationManager.AppSettings reads in
        ' this process see the new values instead of the ones loaded at startup.
        ConfigurationManager.RefreshSection("appSettings")
        MessageBox.Show("Server connection settings saved")
    End Sub
    ''' <summary>
    ''' Reloads StrOnlineConn from the config file and then tests it by opening and closing a
    ''' connection. True means the open worked. False means the server could not be reached or the
    ''' string was rejected.
    ''' </summary>
    Public Function OnlineServerConn() As Boolean
        Try
            Dim configfile As System.Configuration.Configuration
            configfile = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            StrOnlineConn = configfile.AppSettings.Settings.Item("onlineconn").Value()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Database Connection Failed")
            ' Return Nothing in a Boolean function gives False, so a config read error and a
            ' failed connection look the same to callers, except that this path also shows the
            ' dialog.
            Return Nothing
        End Try
        Dim SQLCon As New MySqlConnection(StrOnlineConn)
        Try
            SQLCon.Open
            SQLCon.Close
            Return True
        Catch ex As Exception
            SQLCon.Close
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same as OnlineServerConn but for the local database: it refreshes StrConnection from
    ''' localconn and reports whether a connection opens.
    ''' </summary>
    Function ServerConn() As Boolean
        Try
            Dim config As System.Configuration.Configuration
            config = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            StrConnection = config.AppSettings.Settings.Item("localconn").Value()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Database Connection Failed")
            Return Nothing
        End Try
        ' This local variable hides the module-level MySQLCon for the rest of the function, so the
        ' shared field is never opened or changed here.
        Dim MySQLCon As New MySqlConnection(StrConnection)
        Try
            MySQLCon.Open
            MySQLCon.Close
            Return True
        Catch ex As Exception
            MySQLCon.Close
            Return False
        End Try
    End Function
    Public Function LocalConnect(StringCommand As String, ParamArray Values() As Object) As DataTable
        ServerConn()
        Dim dt As New DataTable
        Dim Sqlda As New MySqlDataAdapter
        Try
            Using LocalCon As New MySqlConnection(StrConnection)
                LocalCon.Open
                Using LocalCmd As New MySqlCommand(StringCommand, LocalCon)
                    AddValues(LocalCmd, Values)
                    Using sdr As MySqlDataReader = LocalCmd.ExecuteReader
                        ' OverwriteChanges loads the reader's rows into the new table as unchanged
                        ' rows, and the table's columns come from the result set.
                        dt.Load(sdr, LoadOption.OverwriteChanges)
                    End Using
                End Using
                LocalCon.Close
            End Using
        Catch ex As Exception
            ' Errors from any command text that mentions tbl_users are swallowed without a
            ' message. All other errors show one. Either way the method still returns the table,
            ' which is empty or partly filled.
            If StringCommand.Contains("tbl_users") Then
            Else
                MsgBox("Error: " & ex.Message & ". Please contact the ICT Section.")
            End If
        End Try
        Return dt
    End Function

    ' Binds Values to @p0, @p1, ... in order. Nothing is bound as an empty text, as it read when
    ' joined into the SQL.
    Private Sub AddValues(Command As MySqlCommand, Values() As Object)
        ' Parameter names follow the array index. For example, EditDatabase("UPDATE t SET a=@p0
        ' WHERE id=@p1", "x", 5) binds @p0 to "x" and @p1 to 5. An empty ParamArray adds no
        ' parameters, so the SQL must then have no placeholders.
        For i = 0 To Values.Length - 1
            Command.Parameters.AddWithValue("@p" & i, If(Values(i), ""))
        Next
    End Sub

    ''' <summary>
    ''' Runs an insert, update or delete on the local database with StrConnection as it stands. It
    ''' does not reload the config first, so something such as ServerConn or LocalConnect must have
    ''' set the field beforehand. Errors only show a message box, and the caller cannot tell success
    ''' from failure.
    ''' </summary>
    Public Sub EditDatabase(StringCommand As String, ParamArray Values() As Object)
        Try
            Using dbcon As New MySqlConnection(StrConnection)
                dbcon.Open
                Dim SQLCom As New MySqlCommand(StringCommand, dbcon)
                AddValues(SQLCom, Values)
                SQLCom.ExecuteNonQuery
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs a non-query on the online database. The Catch block retries the command once on a
    ''' freshly reopened connection. If the retry also throws, Finally closes the connection and the
    ''' exception reaches the caller.
    ''' </summary>
    Public Sub EditOnlineDatabase(StringCommand As String, ParamArray Values() As Object)
        ' This literal equals the string CreateServerSettingTxt builds when all four online parts
        ' are empty, so with no online server configured the call silently does nothing.
        If StrOnlineConn = "Server=;database=;Uid=;Pwd=;Convert Zero Datetime=True; ConnectionLifeTime=100;" Then
           Exit Sub
        End If
        Dim SQLCon As New MySqlConnection(StrOnlineConn)
        Try
            SQLCon.Open
            Dim SQLCom As New MySqlCommand(StringCommand, SQLCon)
            AddValues(SQLCom, Values)
            SQLCom.ExecuteNonQuery
        Catch ex As Exception
            SQLCon.Close
            SQLCon.Open
            Dim SQLCom As New MySqlCommand(StringCommand, SQLCon)
            AddValues(SQLCom, Values)
            SQLCom.ExecuteNonQuery
        Finally
            SQLCon.Close
        End Try
    End Sub
    ''' <summary>
    ''' Shows a form as an MDI child of frmMain, reusing the form if one with that Name is already
    ''' open. FormName must be a Form type name that CreateObjectInstance can resolve, and the
    ''' type's Name property must equal FormName for the reuse check to find it again.
    ''' </summary>
    Public Sub OpenWindowsForm(ByVal FormName As String, ByVal FormText As String)
        Dim frmActive As Form
        ' SingleOrDefault returns Nothing when no open form matches and throws when two or more
        ' open forms share the name.
        frmActive = (From frm In Application.OpenForms.OfType(Of Form)()
                           Where frm.Name = FormName).SingleOrDefault()
        If Not IsNothing(frmActive) Then
            frmActive.Select()
            frmActive.BringToFront()
            Exit Sub
        Else
            Dim FormOrig As New Form
            ' If the type cannot be found or created, CreateObjectInstance returns Nothing, and
            ' the next line then throws a NullReferenceException.
            FormOrig = CType(CreateObjectInstance(FormName), Form)
            FormOrig.MdiParent = frmMain
            FormOrig.Text = FormText
            FormOrig.Show()
        End If
    End Sub
    ''' <summary>
    ''' Creates an object from a type name in the entry assembly using its parameterless
    ''' constructor. It returns Nothing if any exception occurs. Assembly.CreateInstance also
    ''' returns Nothing when no type has that name, and the match is case-sensitive.
    ''' </summary>
    Public Function CreateObjectInstance(ByVal objectName As String) As Object
        Try
            ' If we don't specify the namespace of the form to open, then we'll
            ' derive it from the startup assembly. This is to avoid problems in
            ' case the assembly namespace and the assembly name are different.
            If objectName.LastIndexOf(".") = -1 Then
                objectName = _
                    Assembly.GetEntryAssembly.GetName.Name & "." & objectName
            End If
            Return Assembly.GetEntryAssembly.CreateInstance(objectName)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds StrConnection from a text file whose first four lines are, in order, server,
    ''' database, user and password. It returns the field either way, so if the file cannot be read
    ''' the previous value comes back unchanged.
    ''' </summary>
    Public Function ServerConnString() As String
        ' UserAppDataPath is joined straight to Conn.txt with no separator added, so the file name
        ' depends on that folder path exactly as written.
        Dim FilePath = Application.UserAppDataPath & "Conn.txt"
        Try
            Dim objReader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(FilePath)
            Dim strLine As String
            Dim arrString(3) As String
            For i = 0 To 3
                strLine = objReader.ReadLine
                ' When the file has fewer than four lines, ReadLine returns Nothing, calling
                ' ToString on it throws, and the empty Catch keeps StrConnection as it was.
                arrString(i) = strLine.ToString
            Next
            objReader.Close
            StrConnection = "Server=" & arrString(0) & ";Database=" & arrString(1) & ";User Id=" & arrString(2) & ";Password=" & arrString(3) & ";Convert Zero Datetime=True;Charset=utf8mb4"
        Catch ex As Exception

        End Try
        Return StrConnection
    End Function
    ''' <summary>
    ''' Draws TheText as a Code 128 barcode bitmap. It takes the start pattern for set A, B or C,
    ''' adds one 11-module pattern per character, then a weighted checksum pattern and a 13-module
    ''' end pattern, and finally renders each module as a one-pixel column. Any other CodeLetter
    ''' leaves the start pattern empty and the checksum seed at 0.
    ''' </summary>
    Public Function Code128(ByVal TheText As String, ByVal CodeLetter As String) As Image
        Dim TheCode As String = ""
        Dim CheckSum As Integer
        Dim CurrentCharLoc As Integer

        ''Start Characters
        If CodeLetter = "A" Or CodeLetter = "a" Then
            ' Each start set seeds the checksum: 103 for A, 104 for B and 105 for C. The letter
            ' test is case-insensitive.
            CheckSum = 103
            TheCode = "00101111011"
        End If

        If CodeLetter = "B" Or CodeLetter = "b" Then
            CheckSum = 104
            TheCode = "00101101111"
        End If

        ' Each character stands for its value plus 32; in code set C that value is a pair of digits.
        Dim TheValues As String = TheText
        ' In set C each two-digit pair becomes one character. For example, 1234 gives ChrW(12+32)
        ' and ChrW(34+32), which are the codes 44 and 66. An odd length leaves a final single
        ' digit, which Val reads on its own, so 123 gives values 12 and 3.
        If CodeLetter = "C" Or CodeLetter = "c" Then
            CheckSum = 105
            TheCode = "00101100011"
            TheValues = ""
            For CurrentCharLoc = 1 To Len(TheText) Step 2
                TheValues = TheValues & ChrW(Val(Mid(TheText, CurrentCharLoc, 2)) + 32)
            Next
        End If

        For CurrentCharLoc = 1 To Len(TheValues)
            ' Each value is weighted by its 1-based position. For example, AB in set B gives 104 +
            ' 33*1 + 34*2 = 205. For 1234 in set C the sum is 105 + 12*1 + 34*2 = 185.
            CheckSum = CheckSum + (AscW(Mid(TheValues, CurrentCharLoc, 1)) - 32) * CurrentCharLoc
            ' Each character must have a code from 32 to 138. Any other character still changes
            ' the checksum but adds no pattern, so the bars and the checksum no longer describe
            ' the same data.
            Select Case AscW(Mid(TheValues, CurrentCharLoc, 1))
                Case 32 : TheCode = TheCode & "00100110011"
                Case 33 : TheCode = TheCode & "00110010011"
                Case 34 : TheCode = TheCode & "00110011001"
                Case 35 : TheCode = TheCode & "01101100111"
                Case 36 : TheCode = TheCode & "01101110011"
                Case 37 : TheCode = TheCode & "01110110011"
                Case 38 : TheCode = TheCode & "01100110111"
                Case 39 : TheCode = TheCode & "01100111011"
                Case 40 : TheCode = TheCode & "01110011011"
                Case 41 : TheCode = TheCode & "00110110111"
                Case 42 : TheCode = TheCode & "00110111011"
                Case 43 : TheCode = TheCode & "00111011011"
                Case 44 : TheCode = TheCode & "01001100011"
                Case 45 : TheCode = TheCode & "01100100011"
                Case 46 : TheCode = TheCode & "01100110001"
                Case 47 : TheCode = TheCode & "01000110011"
                Case 48 : TheCode = TheCode & "01100010011"
                Case 49 : TheCode = TheCode & "01100011001"
                Case 50 : TheCode = TheCode & "00110001101"
                Case 51 : TheCode = TheCode & "00110100011"
                Case 52 : TheCode = TheCode & "00110110001"
                Case 53 : TheCode = TheCode & "00100011011"
                Case 54 : TheCode = TheCode & "00110001011"
                Case 55 : TheCode = TheCode & "00010010001"
                Case 56 : TheCode = TheCode & "00010110011"
                Case 57 : TheCode = TheCode & "00011010011"
                Case 58 : TheCode = TheCode & "00011011001"
                Case 59 : TheCode = TheCode & "00010011011"
                Case 60 : TheCode = TheCode & "00011001011"
                Case 61 : TheCode = TheCode & "00011001101"
                Case 62 : TheCode = TheCode & "00100100111"
                Case 63 : TheCode = TheCode & "00100111001"
                Case 64 : TheCode = TheCode & "00111001001"
                Case 65 : TheCode = TheCode & "01011100111"
                Case 66 : TheCode = TheCode & "01110100111"
                Case 67 : TheCode = TheCode & "01110111001"
                Case 68 : TheCode = TheCode & "01001110111"
                Case 69 : TheCode = TheCode & "01110010111"
                Case 70 : TheCode = TheCode & "01110011101"
                Case 71 : TheCode = TheCode & "00101110111"
                Case 72 : TheCode = TheCode & "00111010111"
                Case 73 : TheCode = TheCode & "00111011101"
                Case 74 : TheCode = TheCode & "01001000111"
                Case 75 : TheCode = TheCode & "01001110001"
                Case 76 : TheCode = TheCode & "01110010001"
                Case 77 : TheCode = TheCode & "01000100111"
                Case 78 : TheCode = TheCode & "01000111001"
                Case 79 : TheCode = TheCode & "01110001001"
                Case 80 : TheCode = TheCode & "00010001001"
                Case 81 : TheCode = TheCode & "00101110001"
                Case 82 : TheCode = TheCode & "00111010001"
                Case 83 : TheCode = TheCode & "00100010111"
                Case 84 : TheCode = TheCode & "00100011101"
                Case 85 : TheCode = TheCode & "00100010001"
                Case 86 : TheCode = TheCode & "00010100111"
                Case 87 : TheCode = TheCode & "00010111001"
                Case 88 : TheCode = TheCode & "00011101001"
                Case 89 : TheCode = TheCode & "00010010111"
                Case 90 : TheCode = TheCode & "00010011101"
                Case 91 : TheCode = TheCode & "00011100101"
                Case 92 : TheCode = TheCode & "00010000101"
                Case 93 : TheCode = TheCode & "00110111101"
                Case 94 : TheCode = TheCode & "00001110101"
                Case 95 : TheCode = TheCode & "01011001111"
                Case 96 : TheCode = TheCode & "01011110011"
                Case 97 : TheCode = TheCode & "01101001111"
                Case 98 : TheCode = TheCode & "01101111001"
                Case 99 : TheCode = TheCode & "01111010011"
                Case 100 : TheCode = TheCode & "01111011001"
                Case 101 : TheCode = TheCode & "01001101111"
                Case 102 : TheCode = TheCode & "01001111011"
                Case 103 : TheCode = TheCode & "01100101111"
                Case 104 : TheCode = TheCode & "01100111101"
                Case 105 : TheCode = TheCode & "01111001011"
                Case 106 : TheCode = TheCode & "01111001101"
                Case 107 : TheCode = TheCode & "00111101101"
                Case 108 : TheCode = TheCode & "00110101111"
                Case 109 : TheCode = TheCode & "00001000101"
                Case 110 : TheCode = TheCode & "00111101011"
                Case 111 : TheCode = TheCode & "01110000101"
                Case 112 : TheCode = TheCode & "01011000011"
                Case 113 : TheCode = TheCode & "01101000011"
                Case 114 : TheCode = TheCode & "01101100001"
                Case 115 : TheCode = TheCode & "01000011011"
                Case 116 : TheCode = TheCode & "01100001011"
                Case 117 : TheCode = TheCode & "01100001101"
                Case 118 : TheCode = TheCode & "00001011011"
                Case 119 : TheCode = TheCode & "00001101011"
                Case 120 : TheCode = TheCode & "00001101101"
                Case 121 : TheCode = TheCode & "00100100001"
                Case 122 : TheCode = TheCode & "00100001001"
                Case 123 : TheCode = TheCode & "00001001001"
                Case 124 : TheCode = TheCode & "01010000111"
                Case 125 : TheCode = TheCode & "01011100001"
                Case 126 : TheCode = TheCode & "01110100001"
                Case 127 : TheCode = TheCode & "01000010111"
                Case 128 : TheCode = TheCode & "01000011101"
                Case 129 : TheCode = TheCode & "00001010111"
                Case 130 : TheCode = TheCode & "00001011101"
                Case 131 : TheCode = TheCode & "01000100001"
                Case 132 : TheCode = TheCode & "01000010001"
                Case 133 : TheCode = TheCode & "00010100001"
                Case 134 : TheCode = TheCode & "00001010001"
                Case 135 : TheCode = TheCode & "00101111011"
                Case 136 : TheCode = TheCode & "00101101111"
                Case 137 : TheCode = TheCode & "00101100011"
                Case 138 : TheCode = TheCode & "0011100010100"
            End Select

        Next

        ' Reduces the sum to 0..102 before choosing the pattern. For example, 205 mod 103 is 102
        ' and 185 mod 103 is 82. The patterns below are the same ones used for codes 32 to 134
        ' above.
        CheckSum = CheckSum Mod 103
        Select Case CheckSum
            Case 0 : TheCode = TheCode & "00100110011"
            Case 1 : TheCode = TheCode & "00110010011"
            Case 2 : TheCode = TheCode & "00110011001"
            Case 3 : TheCode = TheCode & "01101100111"
            Case 4 : TheCode = TheCode & "01101110011"
            Case 5 : TheCode = TheCode & "01110110011"
            Case 6 : TheCode = TheCode & "01100110111"
            Case 7 : TheCode = TheCode & "01100111011"
            Case 8 : TheCode = TheCode & "01110011011"
            Case 9 : TheCode = TheCode & "00110110111"
            Case 10 : TheCode = TheCode & "00110111011"
            Case 11 : TheCode = TheCode & "00111011011"
            Case 12 : TheCode = TheCode & "01001100011"
            Case 13 : TheCode = TheCode & "01100100011"
            Case 14 : TheCode = TheCode & "01100110001"
            Case 15 : TheCode = TheCode & "01000110011"
            Case 16 : TheCode = TheCode & "01100010011"
            Case 17 : TheCode = TheCode & "01100011001"
            Case 18 : TheCode = TheCode & "00110001101"
            Case 19 : TheCode = TheCode & "00110100011"
            Case 20 : TheCode = TheCode & "00110110001"
            Case 21 : TheCode = TheCode & "00100011011"
            Case 22 : TheCode = TheCode & "00110001011"
            Case 23 : TheCode = TheCode & "00010010001"
            Case 24 : TheCode = TheCode & "00010110011"
            Case 25 : TheCode = TheCode & "00011010011"
            Case 26 : TheCode = TheCode & "00011011001"
            Case 27 : TheCode = TheCode & "00010011011"
            Case 28 : TheCode = TheCode & "00011001011"
            Case 29 : TheCode = TheCode & "00011001101"
            Case 30 : TheCode = TheCode & "00100100111"
            Case 31 : TheCode = TheCode & "00100111001"
            Case 32 : TheCode = TheCode & "00111001001"
            Case 33 : TheCode = TheCode & "01011100111"
            Case 34 : TheCode = TheCode & "01110100111"
            Case 35 : TheCode = TheCode & "01110111001"
            Case 36 : TheCode = TheCode & "01001110111"
            Case 37 : TheCode = TheCode & "01110010111"
            Case 38 : TheCode = TheCode & "01110011101"
            Case 39 : TheCode = TheCode & "00101110111"
            Case 40 : TheCode = TheCode & "00111010111"
            Case 41 : TheCode = TheCode & "00111011101"
            Case 42 : TheCode = TheCode & "01001000111"
            Case 43 : TheCode = TheCode & "01001110001"
            Case 44 : TheCode = TheCode & "01110010001"
            Case 45 : TheCode = TheCode & "01000100111"
            Case 46 : TheCode = TheCode & "01000111001"
            Case 47 : TheCode = TheCode & "01110001001"
            Case 48 : TheCode = TheCode & "00010001001"
            Case 49 : TheCode = TheCode & "00101110001"
            Case 50 : TheCode = TheCode & "00111010001"
            Case 51 : TheCode = TheCode & "00100010111"
            Case 52 : TheCode = TheCode & "00100011101"
            Case 53 : TheCode = TheCode & "00100010001"
            Case 54 : TheCode = TheCode & "00010100111"
            Case 55 : TheCode = TheCode & "00010111001"
            Case 56 : TheCode = TheCode & "00011101001"
            Case 57 : TheCode = TheCode & "00010010111"
            Case 58 : TheCode = TheCode & "00010011101"
            Case 59 : TheCode = TheCode & "00011100101"
            Case 60 : TheCode = TheCode & "00010000101"
            Case 61 : TheCode = TheCode & "00110111101"
            Case 62 : TheCode = TheCode & "00001110101"
            Case 63 : TheCode = TheCode & "01011001111"
            Case 64 : TheCode = TheCode & "01011110011"
            Case 65 : TheCode = TheCode & "01101001111"
            Case 66 : TheCode = TheCode & "01101111001"
            Case 67 : TheCode = TheCode & "01111010011"
            Case 68 : TheCode = TheCode & "01111011001"
            Case 69 : TheCode = TheCode & "01001101111"
            Case 70 : TheCode = TheCode & "01001111011"
            Case 71 : TheCode = TheCode & "01100101111"
            Case 72 : TheCode = TheCode & "01100111101"
            Case 73 : TheCode = TheCode & "01111001011"
            Case 74 : TheCode = TheCode & "01111001101"
            Case 75 : TheCode = TheCode & "00111101101"
            Case 76 : TheCode = TheCode & "00110101111"
            Case 77 : TheCode = TheCode & "00001000101"
            Case 78 : TheCode = TheCode & "00111101011"
            Case 79 : TheCode = TheCode & "01110000101"
            Case 80 : TheCode = TheCode & "01011000011"
            Case 81 : TheCode = TheCode & "01101000011"
            Case 82 : TheCode = TheCode & "01101100001"
            Case 83 : TheCode = TheCode & "01000011011"
            Case 84 : TheCode = TheCode & "01100001011"
            Case 85 : TheCode = TheCode & "01100001101"
            Case 86 : TheCode = TheCode & "00001011011"
            Case 87 : TheCode = TheCode & "00001101011"
            Case 88 : TheCode = TheCode & "00001101101"
            Case 89 : TheCode = TheCode & "00100100001"
            Case 90 : TheCode = TheCode & "00100001001"
            Case 91 : TheCode = TheCode & "00001001001"
            Case 92 : TheCode = TheCode & "01010000111"
            Case 93 : TheCode = TheCode & "01011100001"
            Case 94 : TheCode = TheCode & "01110100001"
            Case 95 : TheCode = TheCode & "01000010111"
            Case 96 : TheCode = TheCode & "01000011101"
            Case 97 : TheCode = TheCode & "00001010111"
            Case 98 : TheCode = TheCode & "00001011101"
            Case 99 : TheCode = TheCode & "01000100001"
            Case 100 : TheCode = TheCode & "01000010001"
            Case 101 : TheCode = TheCode & "00010100001"
            Case 102 : TheCode = TheCode & "00001010001"
        End Select

        ' This final pattern is 13 modules long, while every start, data and checksum pattern is
        ' 11. So AB in set B gives 11 + 22 + 11 + 13 = 57 modules.
        TheCode = TheCode & "0011100010100"

        ' The bitmap is one pixel wide per module and 60 pixels high, so a long text gives a wide
        ' image. The top 40 rows hold the bars and the rest holds the caption.
        Dim TheReturnImage As New Bitmap(Len(TheCode), 60, PixelFormat.Format24bppRgb)
        Dim TheGraphic As Graphics = Graphics.FromImage(TheReturnImage)
        Dim newRect As New Rectangle(0, 0, TheReturnImage.Width, TheReturnImage.Height)
        ' A gradient from white to white acts as a solid white fill. It clears the 24-bit bitmap,
        ' which would otherwise start out black.
        Dim WhiteBrush As Brush = New LinearGradientBrush(newRect, Color.White, Color.White, LinearGradientMode.ForwardDiagonal)
        TheGraphic.FillRectangle(WhiteBrush, newRect)
        Dim CurrentBarX As Integer
        Dim TempString As String
        Dim NewPen As Pen
        Dim LinePoint1 As Point
        Dim LinePoint2 As Point
        For CurrentBarX = 1 To Len(TheCode)
            TempString = Mid(TheCode, CurrentBarX, 1)
            ' A 0 in the pattern draws a black bar and a 1 leaves a white gap, each one pixel
            ' wide. Module n is drawn at x = n, counting from 1.
            If TempString = "0" Then
                NewPen = New Pen(Color.Black, 1)
                LinePoint1 = New Point(CurrentBarX, 0)
                LinePoint2 = New Point(CurrentBarX, 40)
                TheGraphic.DrawLine(NewPen, LinePoint1, LinePoint2)
            Else
                NewPen = New Pen(Color.White, 1)
                LinePoint1 = New Point(CurrentBarX, 0)
                LinePoint2 = New Point(CurrentBarX, 40)
                TheGraphic.DrawLine(NewPen, LinePoint1, LinePoint2)
            End If
        Next
        ' The plain text is printed under the bars at x 20, y 40 in bold 12-point dark blue. It is
        ' written as given, not as the pairs used in set C.
        TheGraphic.DrawString(TheText, New Font("times new roman", 12, FontStyle.Bold), New SolidBrush(Color.DarkBlue), 20, 40)
        Return TheReturnImage
    End Function
    ''' <summary>
    ''' Runs a query on the online database and returns its rows as a DataTable. It first calls
    ''' OnlineServerConn to reload StrOnlineConn. Unlike LocalConnect, every error is swallowed
    ''' without a message, so a failure and a query that finds nothing both give an empty table.
    ''' </summary>
    Public Function OnlineConnect(StringCommand As String, ParamArray Values() As Object) As DataTable
        OnlineServerConn()
        Dim dt As New DataTable
        Dim onlineCon As New MySqlConnection(StrOnlineConn)
        Dim Sqlda As New MySqlDataAdapter
        Try
            onlineCon.Open
            Dim sdr As MySqlDataReader
            Dim SQLCMD As New MySqlCommand(StringCommand, onlineCon)
            AddValues(SQLCMD, Values)
            sdr = SQLCMD.ExecuteReader
            dt.Load(sdr, LoadOption.OverwriteChanges)
        Catch ex As Exception
        Finally
            ' Closing the connection also closes the open reader, so nothing stays open even
            ' though the reader is not disposed separately.
            onlineCon.Close
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Uses ClickOnce deployment to check for a newer version. If one is found, it installs the
    ''' update and restarts the program, asking the user first unless the update is marked as
    ''' required. Every outcome is reported in a message box.
    ''' </summary>
    Public Sub CheckForUpdates()
            ' Check if the application is deployed
            If Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                Dim updater = Deployment.Application.ApplicationDeployment.CurrentDeployment

                Try
                    ' Check for an update
                    Dim info As Deployment.Application.UpdateCheckInfo = updater.CheckForDetailedUpdate()

                    If info.UpdateAvailable Then
                        Dim doUpdate As Boolean = True

                        ' A required update skips the prompt, because doUpdate stays True.
                        If Not info.IsUpdateRequired Then
                            ' This is an optional update, so ask the user
                            Dim dr As DialogResult =
                                MessageBox.Show($"A new version ({info.AvailableVersion}) is available. Would you like to update now?",
                                                "Update Available",
                                                MessageBoxButtons.YesNo)

                            doUpdate = (dr = DialogResult.Yes)
                        End If

                        If doUpdate Then
                            ' Update the application
                            MessageBox.Show("The application will now update and restart.", "Updating")

                            ' The application will shut down and restart with the new version
                            updater.Update()
                            ' Update only installs the new version. The Restart call is what
                            ' closes this process and starts the updated program, so any code
                            ' after CheckForUpdates does not run in that case.
                            Application.Restart()
                        End If
                    Else
                        ' No update available
                        MessageBox.Show("Your application is up to date.", "No Updates Available")
                    End If

                Catch ex As Deployment.Application.DeploymentDownloadException
                    ' Handle download errors
                    MessageBox.Show("The update could not be downloaded at this time. Please check your network connection or try again later.", "Update Error")
                Catch ex As Deployment.Application.InvalidDeploymentException
                    ' Handle deployment errors
                    MessageBox.Show("Cannot check for a new version of the application. The ClickOnce deployment is corrupt. Please redeploy the application and try again.", "Deployment Error")
                Catch ex As InvalidOperationException
                    ' Handle other errors
                    MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application.", "Update Error")
                End Try
            Else
                ' Application is not network-deployed, can't check for updates
                MessageBox.Show("This application is not network deployed and cannot check for updates.", "Not Deployed")
            End If
    End Sub
End Module
