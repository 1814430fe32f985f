Imports System.Data.SQLite

''' <summary>
''' Runs the tests as the program runs: on one UI thread with a message loop (the forms' default
''' instances belong to the thread that asks for them), against a database made from the shipped
''' schema. The program's modal dialogs are answered as a user would answer them, and their
''' messages are kept in Said.
''' </summary>
Friend Module TestHost
    Private host As Control
    Public Said As New List(Of String)
    ''' <summary>The answer to the next Question dialogs: "Yes", "No" or "Cancel".</summary>
    Public Reply As String = "Yes"
    ''' <summary>Paths typed into the next file dialogs, one each; a dialog with none is cancelled. Print dialogs print.</summary>
    Public Files As New Queue(Of String)
    ''' <summary>Answers other dialogs (frmSplitFile, frmColHeader, the editors...): True when handled.</summary>
    Public OnDialog As Func(Of Form, Boolean)
    Public ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub Run(body As Action)
        SyncLock Said
            If host Is Nothing Then
                Dim ready As New Threading.ManualResetEvent(False)
                Dim t As New Threading.Thread(Sub()
                                        host = New Control()
                                        host.CreateControl()
                                        Dim tm As New System.Windows.Forms.Timer With {.Interval = 150}
                                        AddHandler tm.Tick, AddressOf Answer
                                        tm.Start()
                                        ready.Set()
                                        Application.Run()
                                    End Sub)
                t.SetApartmentState(Threading.ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.WaitOne()
            End If
            Dim failure As Exception = Nothing
            host.Invoke(Sub()
                            Try
                                body()
                            Catch ex As Exception
                                failure = ex
                            End Try
                        End Sub)
            If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        End SyncLock
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal Then Continue For
            If OnDialog IsNot Nothing AndAlso OnDialog(f) Then Continue For
            If TypeOf f Is Question Then
                Dim q = DirectCast(f, Question)
                Said.Add(q.lblMsg.Text)
                Select Case Reply
                    Case "Yes" : q.cmdYes.PerformClick()
                    Case "No" : q.cmdNo.PerformClick()
                    Case Else : q.ButtonX1.PerformClick()
                End Select
            ElseIf TypeOf f Is FlashMsg Then
                Said.Add(DirectCast(f, FlashMsg).lblMsg.Text) : f.Close()
            ElseIf TypeOf f Is Alert Then
                Said.Add(DirectCast(f, Alert).lblMsg.Text) : f.Close()
            ElseIf TypeOf f Is ErrorBox Then
                Said.Add(DirectCast(f, ErrorBox).lblMsg.Text) : f.Close()
            ElseIf TypeOf f Is frmKeyCols Then
                DirectCast(f, frmKeyCols).ButtonX2.PerformClick()
            ElseIf f.GetType().Name = "DialogForm" Then
                Dim dlg = Field(f, "owner")
                If TypeOf dlg Is FileDialog AndAlso Files.Count > 0 Then
                    DirectCast(Field(dlg, "fileNameComboBox"), ComboBox).Text = Files.Dequeue()
                    DirectCast(Field(dlg, "openSaveButton"), Button).PerformClick()
                ElseIf TypeOf dlg Is PrintDialog Then
                    DirectCast(Field(dlg, "accept_button"), Button).PerformClick()
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub

    ''' <summary>A field of a library's object, by name, as a test of it needs.</summary>
    Public Function Field(o As Object, name As String) As Object
        Dim t = o.GetType()
        Do
            Dim fi = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If fi IsNot Nothing Then Return fi.GetValue(o)
            t = t.BaseType
        Loop While t IsNot Nothing
        Return Nothing
    End Function

    ''' <summary>Runs a form's own handler, as a click on its control does.</summary>
    Public Sub Click(f As Object, handler As String, Optional e As EventArgs = Nothing)
        Dim m = f.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        m.Invoke(f, {Nothing, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Calls a form's or module's own method by name.</summary>
    Public Function Calls(f As Object, name As String, ParamArray args() As Object) As Object
        Dim t = If(TypeOf f Is Type, DirectCast(f, Type), f.GetType())
        Dim m = t.GetMethod(name, BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return m.Invoke(If(TypeOf f Is Type, Nothing, f), args)
    End Function

    ''' <summary>A new database from the shipped schema, opened as Main opens it.</summary>
    Public Sub NewDatabase()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "ezMailer" & Guid.NewGuid().ToString("N") & ".db3")
        MakeDatabase(path)
        MainModule.cnl.Close()
        MainModule.cnl.ConnectionString = "Data Source=" & path & ";"
        MainModule.cnl.Open()
        MainModule.gsUser = MainModule.GetUserName()
    End Sub

    Public Sub MakeDatabase(path As String)
        Using c As New SQLiteConnection("Data Source=" & path & ";")
            c.Open()
            Using cmd As New SQLiteCommand(IO.File.ReadAllText(IO.Path.Combine(Bin, "ezMailer.sql")), c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A fresh main window, shown, with the program's globals as at start.</summary>
    Public Function MainWindow() As frmMain
        Global.ezMailer.My.MyProject.Forms.frmMain = Nothing
        gbAuto = False : gbAutoError = True : gbPaused = False : giEmail = 0 : gsLastDir = ""
        gsMyDocuments = IO.Path.GetDirectoryName(MakeFile("_")) ' a folder of its own: Mono's file dialog can hang listing a busy /tmp
        Said.Clear() : Files.Clear() : Reply = "Yes" : OnDialog = Nothing
        If MainModule.cnl.State <> ConnectionState.Open Then NewDatabase()
        Dim f = Global.ezMailer.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>A file with the given lines in a new folder.</summary>
    Public Function MakeFile(name As String, ParamArray lines() As String) As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim path = IO.Path.Combine(dir, name)
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function
End Module

''' <summary>Debian's aiosmtpd on this machine (the SMTP stand-in), keeping each message as a file.</summary>
Friend Module MailServer
    Private server As Process
    Public Port As Integer
    Public Maildir As String

    Public Sub Start()
        If server IsNot Nothing Then Exit Sub
        Maildir = IO.Path.Combine(IO.Path.GetTempPath(), "maildir" & Guid.NewGuid().ToString("N"))
        Port = 20000 + New Random().Next(20000)
        server = Process.Start(New ProcessStartInfo("/usr/bin/python3",
            "-m aiosmtpd -n -l 127.0.0.1:" & Port & " -c aiosmtpd.handlers.Mailbox " & Maildir) With {.UseShellExecute = False})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() server.Kill()
        For i = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", Port)
                    Exit Sub
                End Using
            Catch
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    ''' <summary>The messages received for an address; with wait, once at least one has come (10 s at most).</summary>
    Public Function MailsTo(address As String, Optional wait As Boolean = False) As List(Of String)
        For i = 1 To 50
            If Not wait OrElse MailsTo(address).Count > 0 Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Dim found As New List(Of String)
        Dim box = IO.Path.Combine(Maildir, "new")
        If IO.Directory.Exists(box) Then
            For Each f In IO.Directory.GetFiles(box)
                Dim text = IO.File.ReadAllText(f).Replace("=" & vbLf, "")
                If text.Contains("To: " & address) Then found.Add(text)
            Next
        End If
        Return found
    End Function

    ''' <summary>Fills the Settings tab for this server.</summary>
    Public Sub UseIn(f As frmMain)
        Start()
        f.txtSMTP.Text = "127.0.0.1"
        f.txtPort.Text = CStr(Port)
        f.txtFrom.Text = "sender@ezmailer.test"
        f.txtName.Text = "Sender"
        f.radNone.Checked = True
        f.cboBatch.SelectedIndex = 0
        f.cboWait.SelectedIndex = 0
        f.chkSMTPWait.Checked = True
    End Sub
End Module
