' Starts the mailer and opens its SQLite database, then either shows the main form or, when given
' a command-line argument, runs an unattended send that writes a timestamped log file. Shared
' module-level state ties the routines together: cnl is the one open connection used by the config
' and schema routines, and gbAuto chooses log-file output over grid and form updates. gbError,
' gbMsgSent and iMsgCtr are set by SendEMail and its completion handler. SendEMail builds each
' message from the main form's fields and sends it asynchronously, and SmtpClient_OnCompleted
' records the outcome and disposes the message. Wait pumps the UI message loop so those
' completions can fire while a caller polls.
Option Explicit On

Imports System
Imports System.IO
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Reflection
Imports DevComponents.Instrumentation
Imports DevComponents.DotNetBar
Imports NetSpell.SpellChecker
Imports System.Security.Permissions
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SQLite

Module MainModule
    Private CopyRight As String = "Copyright 2014, BelvaVio LLC - All rights reserved."
    ''' <summary>
    ''' Wait leaves its loop as soon as this is True.
    ''' </summary>
    Public gbPaused As Boolean = False
    ''' <summary>
    ''' Opened once in Main before any other routine runs; ReadINI, SaveWinState and
    ''' FixSettingsTable all use it and none of them closes it.
    ''' </summary>
    Public cnl As New SQLiteConnection
    ''' <summary>
    ''' Set True by SendEMail failures and by failed completions; nothing in this module resets it.
    ''' </summary>
    Public gbError As Boolean = False
    Public gsHTMLGuide As String = "http://w3schools.com/html/default.asp"
    Public gsUsername As String
    Public gsPassword As String
    ''' <summary>
    ''' Column index of the address cell, used by both WriteToErrorLog and BinarySearch.
    ''' </summary>
    Public giEmail As Integer
    Public gsImageURL As String
    ''' <summary>
    ''' True only in an unattended run; it routes results to the log file instead of the form's
    ''' grids and counters.
    ''' </summary>
    Public gbAuto As Boolean = False
    ''' <summary>
    ''' Main sets this False before the unattended steps and checks it after each one, skipping the
    ''' rest once it is True.
    ''' </summary>
    Public gbAutoError As Boolean = True
    ''' <summary>
    ''' Log file writer, created only in unattended runs, so it stays Nothing interactively.
    ''' </summary>
    Private sw As StreamWriter
    ''' <summary>
    ''' Counts messages handed to SendAsync, not confirmed deliveries.
    ''' </summary>
    Private iMsgCtr As Integer
    Public giErrors As Integer
    Public gsw As StreamWriter
    Public gbTestMessage As Boolean = False
    Private SMTP As SmtpClient
    Public gsTheme As String
    Public bIsDemo As Boolean = True
    ''' <summary>
    ''' Cleared by SendEMail before each send and set by the completion handler; Wait uses it to end
    ''' a test-message wait early.
    ''' </summary>
    Public gbMsgSent As Boolean
    Public gsMyDocuments As String
    <STAThread()> _
    Public Sub Main(ByVal args() As String)
        Dim objCurrentDomain As AppDomain = System.AppDomain.CurrentDomain
        ' The database must already exist under the roaming application-data folder; Main quits
        ' rather than create one.
        Dim appPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DraviVel\ezMailer"

        ' Registered first so that an unhandled exception anywhere later still reaches LogError
        ' and closes the log.
        AddHandler objCurrentDomain.UnhandledException, AddressOf MyHandler
        Application.EnableVisualStyles()


        If File.Exists(appPath & "\ezMailer.db3") Then
            cnl.ConnectionString = "Data Source=" & appPath & "\ezMailer.db3;"
            cnl.Open()
            ' The schema upgrade runs on every start, right after opening and before anything
            ' reads Settings.
            FixSettingsTable()
        Else
            MsgBox("ezMailer.db3 database not found!" & vbCrLf & "Please re-install ezMailer")
            End
        End If

        ' gsUser keys the Config rows, so it must be set before ReadINI runs.
        gsUser = GetUserName()
        gsMyDocuments = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\ezMailer"

        frmMain.lblBuild.Text = "Build# " & My.Application.Info.Version.ToString

        ' No arguments gives an interactive run; with any argument, args(0) is passed to
        ' frmMain.ReadDef and the send runs unattended.
        If args.Length = 0 Then
            ReadINI()
            frmSplash.ShowDialog()
            frmMain.ShowDialog()
        Else
            'process
            Try
                gbAuto = True
                gbAutoError = False
                frmMain.NotifyIcon.Visible = True
                frmMain.NotifyIcon.Text = DateTime.Now.ToLongTimeString
                ' A short message pump so the tray icon is shown before work starts.
                Wait(200)
                ' TickCount in the name gives each run its own log file. If the folder under My
                ' Documents is missing the constructor throws, control lands in the Catch, and
                ' CloseLog finds sw still Nothing.
                sw = New StreamWriter(gsMyDocuments & "\ezMailer" & Environment.TickCount.ToString & ".log")
                sw.AutoFlush = True
                sw.WriteLine(Now & ": Started with " & args(0))
                frmMain.ReadDef(args(0))
                ' Each step runs only while the earlier steps have left gbAutoError False.
                If gbAutoError = False Then
                    frmMain.btnOpenAddFile_Click(Nothing, Nothing)
                    If gbAutoError = False Then
                        WriteToLog(frmMain.txtAddressFile.Text & " Loaded.")
                        frmMain.cmdOpen_Click(Nothing, Nothing)
                        ' Reset after loading, so the final count covers only sends started by
                        ' cmdStart_Click.
                        iMsgCtr = 0
                    End If
                End If
                If gbAutoError = False Then
                    WriteToLog(frmMain.lblFileName.Text & " Loaded.")
                    frmMain.cmdStart_Click(Nothing, Nothing)
                    ' A fixed 60-second pump keeps the message loop alive so pending SendCompleted
                    ' callbacks can log before the file is closed; it ends sooner only through
                    ' gbPaused or a finished test message.
                    Wait(60000)
                    ' The reported figure is the number of SendAsync calls made.
                    CloseLog("Finished - " & iMsgCtr & " Emails sent.")
                Else
                    CloseLog("Cannot process due to errors.")
                End If
                frmMain.NotifyIcon.Visible = False
            Catch ex As Exception
                CloseLog("Error occurred:  " & ex.Message & vbCrLf & ex.StackTrace)
            End Try
            End
        End If
    End Sub
    Public gsLastDir As String = ""
    Public gsLastSet As Integer
    Public gsUser As String

    ''' <summary>
    ''' Loads the current user's saved window geometry, last directory, theme and last set from
    ''' Config. Exactly one matching row is required; otherwise the defaults stay. Any error, such
    ''' as a missing table or a null column failing CInt, is swallowed, so a first run simply starts
    ''' with defaults.
    ''' </summary>
    Private Sub ReadINI()
        Dim sSql As String = "SELECT * FROM Config WHERE AppUser=@AppUser"
        Dim ds As New DataSet

        Try

            Dim da As New SQLiteDataAdapter(sSql, cnl)
            da.SelectCommand.Parameters.AddWithValue("@AppUser", gsUser)
            da.Fill(ds, "Config")
            Dim dv As DataView = ds.Tables(0).DefaultView
            If dv.Count = 1 Then
                frmMain.Left = CInt(dv(0).Item("Left"))
                frmMain.Top = CInt(dv(0).Item("Top"))
                frmMain.Width = CInt(dv(0).Item("Width"))
                frmMain.Height = CInt(dv(0).Item("Height"))
                ' 2 is the code SaveWinState writes for maximized; any other value restores the
                ' normal state.
                If CInt(dv(0).Item("WindowState")) = 2 Then
                    frmMain.WindowState = FormWindowState.Maximized
                Else
                    frmMain.WindowState = FormWindowState.Normal
                End If
                gsLastDir = dv(0).Item("LastDir").ToString
                gsTheme = dv(0).Item("Theme").ToString
                gsLastSet = CInt(dv(0).Item("LastSet"))
            End If
        Catch
            'new
        End Try
    End Sub

    ''' <summary>
    ''' Updates the user's Config row if any exists, otherwise inserts one. Geometry integers are
    ''' concatenated into the SQL, while text values go as parameters with Nothing turned into "".
    ''' Every error is swallowed.
    ''' </summary>
    Public Sub SaveWinState(ByVal iSet As Integer)
        Dim sSql As String
        Dim iState As Integer
        Dim cmd As New SQLiteCommand
        Dim ds As New DataSet

        Try
            If frmMain.WindowState = FormWindowState.Maximized Then
                iState = 2
            Else
                iState = 0
            End If

            sSql = "SELECT * FROM Config WHERE AppUser=@AppUser"
            Dim da As New SQLiteDataAdapter(sSql, cnl)
            da.SelectCommand.Parameters.AddWithValue("@AppUser", gsUser)
            da.Fill(ds, "Config")
            Dim dv As DataView = ds.Tables(0).DefaultView
            If dv.Count <> 0 Then
                sSql = "UPDATE Config Set WindowState=" & _
                           iState.ToString & ",Top=" + _
                           frmMain.Top.ToString + ",Left=" + _
                           frmMain.Left.ToString + ",Width=" + _
                           frmMain.Width.ToString + ",Height=" + _
                           frmMain.Height.ToString + ", LastDir=@LastDir, Theme=@Theme,LastSet=" + _
                           CStr(iSet) + " WHERE AppUser=@AppUser"
                With cmd
                    .Connection = cnl
                    .CommandType = CommandType.Text
                    .CommandText = sSql
                    .Parameters.AddWithValue("@LastDir", If(gsLastDir, ""))
                    .Parameters.AddWithValue("@Theme", If(gsTheme, ""))
                    .Parameters.AddWithValue("@AppUser", gsUser)
                    .ExecuteNonQuery()
                End With
            Else
                ' The insert omits LastSet, so iSet is stored only once a later save takes the
                ' update path.
                sSql = "INSERT Into Config (AppUser,WindowState,Top,Left,Width,Height,LastDir,Theme) Values(@AppUser," & _
                        iState.ToString & "," + _
                        frmMain.Top.ToString + "," + _
                        frmMain.Left.ToString + "," + _
                        frmMain.Width.ToString + "," + _
                        frmMain.Height.ToString + ",@LastDir,@Theme)"
                With cmd
                    .Connection = cnl
                    .CommandType = CommandType.Text
                    .CommandText = sSql
                    .Parameters.AddWithValue("@AppUser", gsUser)
                    .Parameters.AddWithValue("@LastDir", If(gsLastDir, ""))
                    .Parameters.AddWithValue("@Theme", If(gsTheme, ""))
                    .ExecuteNonQuery()
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' vbProperCase capitalises the first letter of each word and lowers the rest, e.g. "mc DONALD"
    ''' becomes "Mc Donald".
    ''' </summary>
    Public Function Proper(ByVal sLast As String) As String
        Proper = StrConv(sLast, vbProperCase)
    End Function
    ''' <summary>
    ''' Polls until interval milliseconds pass, calling DoEvents on each pass. Form event handlers
    ''' and SendCompleted callbacks can therefore run re-entrantly inside this loop.
    ''' </summary>
    Public Sub Wait(ByVal interval As Integer, Optional ByVal bShow As Boolean = False)
        Dim sw As New Stopwatch
        sw.Start()

        Try
            Do While sw.ElapsedMilliseconds < interval
                Application.DoEvents()
                If gbAuto = True Then
                    frmMain.NotifyIcon.Visible = True
                    frmMain.NotifyIcon.Text = DateTime.Now.ToLongTimeString
                End If
                ' The pause check comes first, so a paused wait returns without clearing
                ' gbTestMessage.
                If gbPaused = True Then
                    Exit Do
                ElseIf gbTestMessage = True Then
                    If gbMsgSent Then
                        gbTestMessage = False
                        Exit Do
                    End If
                End If
            Loop
        Catch

        End Try

        sw.Stop()
    End Sub
    Public Sub LogError(ByVal sMsg As String)

        ' Writes only in unattended mode, where Main has opened sw. Any write failure is swallowed.
        If gbAuto = True Then
            Try
                sw.WriteLine("ERROR:  " & sMsg)
            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Prefixes the current time; does nothing in interactive mode.
    ''' </summary>
    Public Sub WriteToLog(ByVal sMsg As String)
        If gbAuto = True Then
            Try
                sw.WriteLine(Now & ": " & sMsg)
            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' After the log is closed, later WriteToLog calls fail inside their own Try and are ignored.
    ''' </summary>
    Public Sub MyHandler(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)
        Dim ex As Exception = CType(args.ExceptionObject, Exception)
        LogError("Internal Error: " & ex.Message)
        If sw IsNot Nothing Then sw.Close()
    End Sub
    Public Sub CloseLog(Optional ByVal sMsg As String = "")
        If sMsg <> "" Then
            WriteToLog(sMsg)
        End If
        ' Without a log file (one that could not be created, or an interactive run) there is
        ' nothing to close.
        If sw IsNot Nothing Then sw.Close()
    End Sub
    ''' <summary>
    ''' strTo is a comma-separated address list, strCC a single address, and strAttachments a
    ''' semicolon-separated list of file paths. sAlt is the plain-text alternative, used only in
    ''' HTML mode. Any failure is logged, sets gbError and, interactively, bumps the error counter.
    ''' </summary>
    Public Sub SendEMail(ByVal strTo As String, ByVal strCC As String, ByVal strSubject As String, _
        ByVal strBody As String, ByVal strAttachments As String, Optional ByVal sAlt As String = "")
        Dim iCtr As Integer
        Dim sTo As String()
        Dim message As System.Net.Mail.MailMessage
        Dim sUser As Net.NetworkCredential
        Try
            message = New System.Net.Mail.MailMessage()
            sTo = Split(strTo, ",")
            sUser = New Net.NetworkCredential( _
                frmMain.txtUsername.Text.Trim, frmMain.txtPassword.Text.Trim)

            ' A new client per message, because an SmtpClient rejects a second SendAsync while one
            ' is still pending.
            SMTP = New SmtpClient
            gbMsgSent = False
            With SMTP
                .Host = frmMain.txtSMTP.Text.Trim
                ' Val returns 0 for blank or non-numeric text, which keeps the client's default
                ' port.
                If Val(frmMain.txtPort.Text) > 0 Then
                    .Port = CInt(frmMain.txtPort.Text)
                End If
                ' A blank username sends the empty credentials below, which a server without AUTH
                ' ignores; Mono's SmtpClient refuses UseDefaultCredentials = True.
                .UseDefaultCredentials = False
                .EnableSsl = frmMain.chkSSL.Checked
                .Credentials = sUser
            End With
            AddHandler SMTP.SendCompleted, AddressOf SmtpClient_OnCompleted

            With message
                .From = New MailAddress(frmMain.txtFrom.Text.Trim, frmMain.txtName.Text.Trim)

                .Sender = .From
                .ReplyTo = .Sender
                ' Together with the next block: both boxes checked gives OnSuccess Or OnFailure,
                ' delivery alone gives OnSuccess, non-delivery alone gives OnFailure, and neither
                ' leaves the default.
                If frmMain.chkDelivery.Checked Then
                    If frmMain.chkNonDelivery.Checked Then
                        .DeliveryNotificationOptions = DeliveryNotificationOptions.OnSuccess Or DeliveryNotificationOptions.OnFailure
                    Else
                        .DeliveryNotificationOptions = DeliveryNotificationOptions.OnSuccess
                    End If
                End If
                If frmMain.chkNonDelivery.Checked Then
                    If frmMain.chkDelivery.Checked = False Then
                        .DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure
                    End If
                End If
                .Headers.Add("Return-Path", "<" & frmMain.txtFrom.Text.Trim & ">")

                If frmMain.chkRead.Checked Then
                    .Headers.Add("Read-Receipt-To", "<" & frmMain.txtFrom.Text.Trim & ">")
                    .Headers.Add("Disposition-Notification-To", "<" & frmMain.txtFrom.Text.Trim & ">")
                End If

                For iCtr = 0 To sTo.Length - 1
                    .[To].Add(New MailAddress(sTo(iCtr)))
                Next
                .Subject = strSubject
                ' The plain view is added before the HTML view; in multipart/alternative the last
                ' part is the preferred one, so capable clients show the HTML.
                If frmMain.radHTML.Checked Then
                    .IsBodyHtml = True
                    Dim plainView As AlternateView = AlternateView.CreateAlternateViewFromString _
                    (sAlt, New ContentType("text/plain"))
                    plainView.TransferEncoding = System.Net.Mime.TransferEncoding.QuotedPrintable
                    .AlternateViews.Add(plainView)
                    Dim htmlView As AlternateView = AlternateView.CreateAlternateViewFromString _
                   (strBody, New ContentType("text/html"))
                    .AlternateViews.Add(htmlView)

                End If
                .Body = strBody
                If strCC.Trim <> "" Then
                    .CC.Add(New MailAddress(strCC))
                End If

                ' "a.pdf; b.pdf" splits into two trimmed paths. An empty segment, for example from
                ' a trailing ';', makes the Attachment constructor throw.
                If Not strAttachments.Equals(String.Empty) Then
                    Dim Attachments As String() = strAttachments.Split(";"c)
                    Dim Attachment As String
                    For Each Attachment In Attachments
                        .Attachments.Add(New System.Net.Mail.Attachment(Attachment.Trim()))
                    Next
                End If
            End With

            ' The message itself is the user state, so the completion handler can read its
            ' recipients and dispose it.
            SMTP.SendAsync(message, message)
            ' Counted when queued; a later delivery failure does not decrement it.
            iMsgCtr += 1
        Catch ex As Exception

            WriteToLog("Error:  " & strTo & " - " & ex.Message)
            ' Releases the attachment files already opened for this message.
            If message IsNot Nothing Then message.Dispose()
            gbError = True
            If gbAuto = False Then
                frmMain.oErrors.Value += 1
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Runs once per SendAsync when the send ends. Unattended runs log the result to the file.
    ''' Interactive runs add a LogGrid row through WriteToErrorLog, and test-message errors go
    ''' straight to LogGrid. gbMsgSent is set whether the send failed or succeeded.
    ''' </summary>
    Public Sub SmtpClient_OnCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

        Dim mail As System.Net.Mail.MailMessage = CType(e.UserState, MailMessage)
        Try
            If Not (e.Error Is Nothing) Then
                If gbAuto Then
                    WriteToLog(mail.[To].ToString & " - " & e.Error.Message)
                End If
                gbError = True
                If gbTestMessage = False Then
                    If Not gbAuto Then
                        frmMain.oErrors.Value += 1
                        WriteToErrorLog(mail.To.ToString, frmMain.DataGrid, "ERROR:  " & e.Error.Message)
                    End If
                Else
                    If gbAuto = False Then
                        ' A two-element row of which only the first cell is filled.
                        Dim drow(1) As String
                        frmMain.SetErrorLog()
                        drow(0) = "Error sending test message:  " & e.Error.Message
                        frmMain.LogGrid.Rows.Add(drow)
                    End If
                End If

            Else
                If gbAuto = False Then
                    WriteToErrorLog(mail.[To].ToString, frmMain.DataGrid, "Sent")
                Else
                    WriteToLog("Message Sent To:  " & mail.[To].ToString)
                End If
            End If
            gbMsgSent = True
            ' The message is done with, so its attachment files are released.
            mail.Dispose()
        Catch ex As Exception
            WriteToLog(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the UTF-8 bytes as Base64 with no key, e.g. "ab" becomes "YWI="; Decrypt reverses
    ''' it.
    ''' </summary>
    Public Function Encrypt(ByVal sData As String) As String
        Try

            Dim bytesToEncode As Byte() = System.Text.Encoding.UTF8.GetBytes(sData)
            Encrypt = Convert.ToBase64String(bytesToEncode)

        Catch ex As Exception
            Throw New Exception("Error in base64Encode" + ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Blank input, or input that is not valid Base64, returns "".
    ''' </summary>
    Public Function Decrypt(ByVal sData As String) As String
        Dim sVal As String = ""

        If sData.Trim <> "" Then
            Try
                Dim encoder As New System.Text.UTF8Encoding()
                Dim utf8Decode As System.Text.Decoder = encoder.GetDecoder()

                Dim todecode_byte As Byte() = Convert.FromBase64String(sData)
                Dim charCount As Integer = utf8Decode.GetCharCount(todecode_byte, 0, todecode_byte.Length)
                Dim decoded_char As Char() = New Char(charCount - 1) {}
                utf8Decode.GetChars(todecode_byte, 0, todecode_byte.Length, decoded_char, 0)
                sVal = New String(decoded_char)
            Catch ex As Exception

            End Try

        End If
        Return sVal
    End Function
    ''' <summary>
    ''' Finds the grid row holding sEmail and copies every cell, plus sMsg in one extra slot, into a
    ''' new LogGrid row. ReDim to ColumnCount gives ColumnCount + 1 elements, and after the loop
    ''' iCol equals ColumnCount, which indexes that last slot.
    ''' </summary>
    Public Sub WriteToErrorLog(ByVal sEmail As String, ByRef DataGrid As DataGridViewX, _
                               Optional ByVal sMsg As String = "")
        Dim sFields() As String
        Dim iCol As Integer
        Dim i As Integer

        ' Binary search first, then a linear scan as a fallback for grids not sorted by address.
        ' Both stop at RowCount - 2, leaving the grid's last row out.
        i = BinarySearch(sEmail, DataGrid)
        ReDim sFields(DataGrid.ColumnCount)
        Try


            If i = -1 Then
                For iCol = 0 To DataGrid.RowCount - 2
                    If "" & CStr(DataGrid.Rows(iCol).Cells(giEmail).Value) = sEmail Then
                        i = iCol
                        Exit For
                    End If
                Next
            End If

            If i > -1 Then
                For iCol = 0 To DataGrid.ColumnCount - 1
                    sFields(iCol) = "" & CStr(DataGrid.Rows(i).Cells(iCol).Value)
                Next
                sFields(iCol) = sMsg
                frmMain.LogGrid.Rows.Add(sFields)
            End If
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Expects rows sorted ascending by the giEmail cell under VB string comparison, and returns
    ''' the row index or -1. With RowCount 6, high starts at 4 and the first probe is row 2.
    ''' </summary>
    Public Function BinarySearch(ByVal sEmail As String, ByRef datagrid As DataGridViewX) As Integer
        Dim high As Integer
        Dim low As Integer = 0
        high = datagrid.RowCount - 2
        While low <= high
            Dim middle As Integer = (low + high) \ 2
            If sEmail = datagrid.Rows(middle).Cells(giEmail).Value.ToString() Then
                Return middle
            ElseIf sEmail < datagrid.Rows(middle).Cells(giEmail).Value.ToString() Then
                high = middle - 1
            Else
                low = middle + 1
            End If
        End While
        Return -1
    End Function
    Public Function GetUserName() As String
        If TypeOf My.User.CurrentPrincipal Is System.Security.Principal.WindowsPrincipal Then
            Dim parts() As String = Split(My.User.Name, "\")
            Dim username As String = parts(1)
            Return username
        Else
            Return System.Windows.Forms.SystemInformation.UserName
        End If
    End Function
    ''' <summary>
    ''' Tries an exclusive read-write open. Any failure, a lock or missing permission alike, reports
    ''' True, and a file that does not exist reports False.
    ''' </summary>
    Public Function IsFileOpen(ByVal sFilename As String) As Boolean
        Dim bVal As Boolean = False
        If File.Exists(sFilename) Then
            Try
                Using fs As New FileStream(sFilename, FileMode.Open, _
                                    FileAccess.ReadWrite, FileShare.None)
                    ' file is not locked
                End Using
            Catch
                bVal = True
            End Try
        End If
        Return bVal
    End Function
    ''' <summary>
    ''' Upgrades an older Settings table by adding three Boolean columns defaulting to 1, only when
    ''' the table's CREATE text lacks "Delivery". Errors are swallowed, so if one ALTER fails the
    ''' remaining ones are skipped.
    ''' </summary>
    Private Sub FixSettingsTable()
        Dim cmd As New SQLiteCommand()
        Dim sMsg As String
        Try


            With cmd
                .Connection = cnl
                .CommandType = CommandType.Text
                .CommandText = "SELECT sql FROM sqlite_master WHERE type='table' AND name='Settings'"
            End With
            sMsg = CStr(cmd.ExecuteScalar())
            If sMsg.IndexOf("Delivery") = -1 Then
                With cmd
                    .CommandText = "ALTER TABLE Settings ADD COLUMN Delivery  BOOLEAN NOT NULL DEFAULT 1"
                    .ExecuteNonQuery()
                End With
                With cmd
                    .CommandText = "ALTER TABLE Settings ADD COLUMN NonDelivery  BOOLEAN NOT NULL DEFAULT 1"
                    .ExecuteNonQuery()
                End With
                With cmd
                    .CommandText = "ALTER TABLE Settings ADD COLUMN Read BOOLEAN NOT NULL DEFAULT 1"
                    .ExecuteNonQuery()
                End With
            End If

        Catch ex As Exception
        End Try
    End Sub
End Module
