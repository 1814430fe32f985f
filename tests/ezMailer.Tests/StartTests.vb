''' <summary>Start and window: the main window as Main opens it, its state kept in the database, themes.</summary>
Public Class StartTests
    <Fact>
    Public Sub Main_OpensTheDatabaseShowsTheTrialSplashThenTheTrialWindow()
        Dim config = IO.Path.Combine(IO.Path.GetTempPath(), "config" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(config, "DraviVel/ezMailer"))
        MakeDatabase(IO.Path.Combine(config, "DraviVel/ezMailer/ezMailer.db3"))
        Using old As New System.Data.SQLite.SQLiteConnection("Data Source=" & IO.Path.Combine(config, "DraviVel/ezMailer/ezMailer.db3"))
            old.Open()
            ' These columns are dropped to make an older table, which Main is expected to bring
            ' back up to date.
            Using cmd As New System.Data.SQLite.SQLiteCommand("ALTER TABLE Settings DROP COLUMN Delivery; ALTER TABLE Settings DROP COLUMN NonDelivery; ALTER TABLE Settings DROP COLUMN Read", old)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Run(Sub()
                ' The window and the connection are closed, so Main must open its own database
                ' from XDG_CONFIG_HOME.
                MainWindow().Close()
                Global.ezMailer.My.MyProject.Forms.frmMain = Nothing
                MainModule.cnl.Close()
                Dim trial As New List(Of String)
                OnDialog = Function(d)
                               If TypeOf d Is frmSplash AndAlso Not trial.Contains("splash") AndAlso DirectCast(d, frmSplash).lblTrial.Visible Then
                                   ' Calling OnActivated by hand lets the splash go on as it would
                                   ' once shown. The list records each form only once.
                                   trial.Add("splash") : Calls(d, "OnActivated", EventArgs.Empty) ' as a window manager activates it
                               End If
                               If TypeOf d Is frmMain AndAlso Not trial.Contains("window") AndAlso DirectCast(d, frmMain).lblTrial.Visible Then
                                   ' Closing the trial main window ends Main's message loop.
                                   ' Returning False leaves all other dialogs to Answer.
                                   trial.Add("window") : d.Close()
                               End If
                               Return False
                           End Function
                ' The variable is reset in Finally, so later tests do not read this folder.
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
                Try
                    MainModule.Main({})
                Finally
                    Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Nothing)
                End Try
                ' The order is splash, then the window.
                Assert.Equal({"splash", "window"}, trial.Distinct())
                Assert.Contains(config, MainModule.cnl.ConnectionString)
                ' The query can only run if Main added the three columns back. A count of 0 means
                ' no row holds values in all three.
                Using cmd As New System.Data.SQLite.SQLiteCommand("SELECT count(Delivery + NonDelivery + Read) FROM Settings", MainModule.cnl)
                    Assert.Equal(0L, cmd.ExecuteScalar())
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub WindowPlaceSizeStateFolderAndTheme_SavedOnClose_RestoredAtNextStart()
        Run(Sub()
                NewDatabase()
                Dim f = MainWindow()
                Assert.True(f.lblTrial.Visible)
                Dim theme = DirectCast(Field(f, "_btnTheme"), DevComponents.DotNetBar.ButtonItem).SubItems(1)
                ' The second theme item is applied as its menu command would apply it.
                Calls(f, "ChangeMetroThemeExecuted", theme, EventArgs.Empty)
                Assert.Equal(theme.Text, gsTheme)
                f.SetBounds(40, 30, 900, 650)
                gsLastDir = "/tmp/lists"
                f.Close()
                ' The globals are cleared, so ReadINI must restore them from what Close saved.
                gsTheme = "" : gsLastDir = ""
                Dim g = Global.ezMailer.My.MyProject.Forms.frmMain
                Calls(GetType(MainModule), "ReadINI")
                Assert.Equal(New Drawing.Rectangle(40, 30, 900, 650), g.Bounds)
                Assert.Equal(FormWindowState.Normal, g.WindowState)
                Assert.Equal("/tmp/lists", gsLastDir)
                Assert.Equal(theme.Text, gsTheme)
                g.WindowState = FormWindowState.Maximized
                ' Saving the state with the window maximized, then reading it again, restores
                ' Maximized.
                MainModule.SaveWinState(0)
                Calls(GetType(MainModule), "ReadINI")
                Assert.Equal(FormWindowState.Maximized, g.WindowState)
                g.WindowState = FormWindowState.Normal
                g.Show()
                ' Back in the Normal state, the window shows at the place saved on close.
                Assert.Equal(New Drawing.Point(40, 30), g.Location)
            End Sub)
    End Sub
End Class
