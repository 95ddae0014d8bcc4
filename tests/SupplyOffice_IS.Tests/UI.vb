Imports System.IO
Imports System.Reflection
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the real program (SupplyOffice_IS.exe, from its own Main) on a thread of this test
''' process and drives it as a user would: code runs on the program's UI thread, and the message
''' boxes and modal dialogs it opens are answered from here.
''' </summary>
Public Module UI
    Private MainForm As Form
    Public ReadOnly Repo As String = FindRepo()
    Public ReadOnly Messages As New List(Of String)

    Private Function FindRepo() As String
        Dim dir = Path.GetDirectoryName(GetType(UI).Assembly.Location)
        Do Until File.Exists(Path.Combine(dir, "src", "schema.sql"))
            dir = Path.GetDirectoryName(dir)
        Loop
        Return dir
    End Function

    ''' <summary>Starts the program once, then gives each test an empty database, no open windows
    ''' but frmMain, and the Administrator logged in (or logged out when asked).</summary>
    Public Sub Fresh(Optional loggedIn As Boolean = True)
        Db.Reset()
        If MainForm Is Nothing Then
            CopyTemplates()
            Dim exe = Path.Combine(Path.GetDirectoryName(GetType(UI).Assembly.Location), "SupplyOffice_IS.exe")
            Dim t As New Thread(Sub() AppDomain.CurrentDomain.ExecuteAssembly(exe))
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            WaitFor(Function() FindForm("frmLogin") IsNot Nothing, 60)
            MainForm = FindForm("frmMain")
            ' Closes the program as its user does before the test domain goes away, or the
            ' runner fails on the live windows.
            AddHandler AppDomain.CurrentDomain.DomainUnload,
                Sub()
                    Run(AddressOf DisposeForms)
                    Answer(Sub() Forms.frmMain.Close(), "Yes")
                    t.Join(10000)
                End Sub
        End If
        Run(Sub()
                For Each f In Application.OpenForms.Cast(Of Form).ToList()
                    If f IsNot MainForm AndAlso f.Name <> "frmLogin" Then f.Close()
                Next
            End Sub)
        Dim isIn = Run(Function() Forms.frmMain.LoginToolStripMenuItem.ToolTipText <> "Log-In")
        Dim isAdmin = isIn AndAlso Run(Function() Forms.frmMain.lblUsername.Text = "admin")
        If isIn AndAlso Not (loggedIn AndAlso isAdmin) Then Answer(Sub() Forms.frmMain.LoginToolStripMenuItem.PerformClick(), "Yes")
        If loggedIn AndAlso Not isAdmin Then LogIn("admin", "admin123")
        Messages.Clear()
    End Sub

    ''' <summary>Disposes, on the UI thread, the forms the program keeps (default instances and the
    ''' dialogs they hold), which Mono's finalizers would otherwise fail on when the test domain unloads.</summary>
    Private Sub DisposeForms()
        Dim found As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim holders As New List(Of Object) From {Forms}
        holders.AddRange(found)
        For Each holder In holders.ToList()
            For Each field In holder.GetType.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
                Dim f = TryCast(field.GetValue(holder), Form)
                If f IsNot Nothing AndAlso Not found.Contains(f) Then
                    found.Add(f)
                    holders.Add(f)
                End If
            Next
        Next
        For Each f In found
            If f IsNot MainForm AndAlso Not f.IsDisposed Then f.Dispose()
        Next
    End Sub

    ''' <summary>Fills the open login form and clicks Log-In; returns the messages it showed.</summary>
    Public Function LogIn(user As String, pass As String) As List(Of String)
        Dim form = CType(FindForm("frmLogin"), SupplyOffice_IS.frmLogin)
        Return Answer(Sub()
                          form.txtUsername.Text = user
                          form.txtPass.Text = pass
                          form.btnLogin.PerformClick()
                      End Sub)
    End Function

    ''' <summary>The program's default form instances (frmMain, frmAuthorization, ...). They belong to
    ''' the thread that asks, so use this only inside code given to Run or Answer.</summary>
    Friend ReadOnly Property Forms As SupplyOffice_IS.My.MyProject.MyForms
        Get
            Return SupplyOffice_IS.My.MyProject.Forms
        End Get
    End Property

    Public Function FindForm(name As String) As Form
        Return Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Name = name AndAlso Not f.IsDisposed)
    End Function

    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException("The program did not reach the expected state.")
            Thread.Sleep(50)
        Loop
    End Sub

    Public Sub Run(action As Action)
        MainForm.Invoke(action)
    End Sub

    Public Function Run(Of T)(func As Func(Of T)) As T
        Return CType(MainForm.Invoke(func), T)
    End Function

    ''' <summary>
    ''' Runs the action on the UI thread and answers whatever it opens, in order: a String clicks
    ''' that button of the next message box, an Action(Of Form) is called with the next modal form
    ''' that is not a message box (it should fill and close it). Message boxes beyond the answers
    ''' get OK. Returns the texts of the message boxes shown.
    ''' </summary>
    Public Function Answer(action As Action, ParamArray answers() As Object) As List(Of String)
        Dim shown As New List(Of String)
        Dim queue As New Queue(Of Object)(answers)
        Dim handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim result = MainForm.BeginInvoke(action)
        Dim until = Date.Now.AddSeconds(60)
        Do Until result.IsCompleted
            If Date.Now > until Then Throw New TimeoutException("Dialog left open: " & String.Join(" | ", shown))
            Dim dialog As Form = Nothing
            Try
                dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) Not handled.Contains(f) AndAlso f.Visible AndAlso f.Modal)
            Catch ex As InvalidOperationException
                ' The program's thread opened or closed a form while this one read the list.
            End Try
            If dialog Is Nothing Then
                Thread.Sleep(50)
                Continue Do
            End If
            handled.Add(dialog)
            Dim reply = If(queue.Count > 0, queue.Dequeue(), "OK")
            If dialog.GetType.Name = "MessageBoxForm" Then
                Dim text = dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(dialog)
                shown.Add(CStr(text))
                Messages.Add(CStr(text))
                MainForm.BeginInvoke(Sub() Click(dialog, CStr(reply)))
            Else
                Dim fill = CType(reply, Action(Of Form))
                MainForm.BeginInvoke(Sub() fill(dialog))
            End If
        Loop
        MainForm.EndInvoke(result)
        Return shown
    End Function

    Private Sub Click(dialog As Form, buttonText As String)
        For Each b In dialog.Controls.OfType(Of Button)()
            If b.Text.Replace("&", "") = buttonText Then
                b.PerformClick()
                Return
            End If
        Next
        dialog.Close()
    End Sub

    ''' <summary>An answer for frmAuthorization: signs in with these credentials.</summary>
    Friend Function Authorize(user As String, pass As String) As Action(Of Form)
        Return Sub(form)
                   Dim f = CType(form, SupplyOffice_IS.frmAuthorization)
                   f.txtUsername.Text = user
                   f.txtPass.Text = pass
                   f.btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>Puts the Excel templates (src/Templates) where the exports open them, as start.sh does.</summary>
    Private Sub CopyTemplates()
        Dim docs = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        For Each f In Directory.GetFiles(Path.Combine(Repo, "src", "Templates"))
            Dim dest = Path.Combine(docs, If(Path.GetFileName(f) = "IIRUP.xlsx", "NPC", "DORDEFEN") & "-SupplySystemReports", Path.GetFileName(f))
            Directory.CreateDirectory(Path.GetDirectoryName(dest))
            If Not File.Exists(dest) OrElse File.GetLastWriteTime(f) > File.GetLastWriteTime(dest) Then File.Copy(f, dest, True)
        Next
    End Sub
End Module

''' <summary>Direct access to the test database, to set up records and read back what the program wrote.</summary>
Public Module Db
    Public ReadOnly Property ConnectionString As String
        Get
            Return Configuration.ConfigurationManager.AppSettings("localconn")
        End Get
    End Property

    Public Function Query(sql As String, ParamArray values() As Object) As DataTable
        Return QueryOn(ConnectionString, sql, values)
    End Function

    ''' <summary>The same on another database, such as the online one (appSettings "onlineconn").</summary>
    Public Function QueryOn(connection As String, sql As String, ParamArray values() As Object) As DataTable
        Using con As New MySqlConnection(connection), cmd As New MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable
            con.Open()
            dt.Load(cmd.ExecuteReader())
            Return dt
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Dim dt = Query(sql, values)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    Public Sub Exec(sql As String, ParamArray values() As Object)
        Query(sql, values)
    End Sub

    ''' <summary>Empties every table of both test databases and loads the schema's seed (the Administrator).</summary>
    Public Sub Reset()
        Dim schema = File.ReadAllText(Path.Combine(UI.Repo, "src", "schema.sql"))
        For Each conn In {ConnectionString, Configuration.ConfigurationManager.AppSettings("onlineconn")}
            Using con As New MySqlConnection(conn)
                con.Open()
                Dim tables As New DataTable
                tables.Load(New MySqlCommand("Select table_name from information_schema.tables where table_schema = database()", con).ExecuteReader())
                For Each r As DataRow In tables.Rows
                    Call New MySqlCommand("Truncate table `" & r(0).ToString & "`", con).ExecuteNonQuery()
                Next
                Call New MySqlCommand(schema, con).ExecuteNonQuery()
            End Using
        Next
    End Sub
End Module
