Imports ezMailer

''' <summary>Start and window: the main window as Main opens it, its state kept in the database, themes.</summary>
Public Class StartTests
    <Fact>
    Public Sub WindowPlaceSizeStateFolderAndTheme_SavedOnClose_RestoredAtNextStart()
        Run(Sub()
                NewDatabase()
                Dim f = MainWindow()
                Assert.True(f.lblTrial.Visible)
                Dim theme = DirectCast(Field(f, "_btnTheme"), DevComponents.DotNetBar.ButtonItem).SubItems(1)
                Calls(f, "ChangeMetroThemeExecuted", theme, EventArgs.Empty)
                Assert.Equal(theme.Text, gsTheme)
                f.SetBounds(40, 30, 900, 650)
                gsLastDir = "/tmp/lists"
                f.Close()
                gsTheme = "" : gsLastDir = ""
                Dim g = Global.ezMailer.My.MyProject.Forms.frmMain
                Calls(GetType(MainModule), "ReadINI")
                Assert.Equal(New Drawing.Rectangle(40, 30, 900, 650), g.Bounds)
                Assert.Equal(FormWindowState.Normal, g.WindowState)
                Assert.Equal("/tmp/lists", gsLastDir)
                Assert.Equal(theme.Text, gsTheme)
                g.WindowState = FormWindowState.Maximized
                MainModule.SaveWinState(0)
                Calls(GetType(MainModule), "ReadINI")
                Assert.Equal(FormWindowState.Maximized, g.WindowState)
            End Sub)
    End Sub
End Class
