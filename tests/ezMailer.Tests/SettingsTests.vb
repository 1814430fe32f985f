''' <summary>The Settings tab: checks, profiles in the database, the test message and Next.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub Next_NeedsUserAndPasswordForPasswordAuthentication_ThenMovesToSend()
        Run(Sub()
                Dim f = MainWindow()
                f.radPassword.Checked = True
                Assert.False(f.radNone.Checked)
                ' Password authentication with a blank user and password is refused, and the tab
                ' does not change.
                Click(f, "btnSettingsOk_Click")
                Assert.Contains("Username and Password required.", Said)
                f.txtUsername.Text = "user"
                f.txtPassword.Text = "secret"
                Click(f, "btnSettingsOk_Click")
                Assert.Same(f.tabSend, f.TabControl1.SelectedTab)
            End Sub)
    End Sub

    <Fact>
    Public Sub PasswordButton_ShowsAndHidesThePassword()
        Run(Sub()
                Dim f = MainWindow()
                ' The button toggles PasswordChar between '*' and none, which shows the typed
                ' text.
                Assert.Equal("*"c, f.txtPassword.PasswordChar)
                Click(f, "txtPassword_ButtonCustomClick")
                Assert.Equal(ControlChars.NullChar, f.txtPassword.PasswordChar)
                Click(f, "txtPassword_ButtonCustomClick")
                Assert.Equal("*"c, f.txtPassword.PasswordChar)
            End Sub)
    End Sub

    <Fact>
    Public Sub Profiles_SaveNewAsksName_PickFillsTab_EditAndDelete()
        Run(Sub()
                ' A fresh database, so the profile list starts empty. This is why exactly one item
                ' is expected after the first saves.
                NewDatabase()
                Dim f = MainWindow()
                f.txtSMTP.Text = "mail.ezmailer.test"
                f.txtPort.Text = "587"
                f.txtFrom.Text = "me@ezmailer.test"
                f.radPassword.Checked = True
                f.txtUsername.Text = "me"
                f.txtPassword.Text = "pa55"
                f.chkRead.Checked = True
                f.txtSetName.Text = ""
                ' With no name typed, Save asks for one in frmInputBox, and this handler types
                ' "Office".
                OnDialog = Function(d)
                               If TypeOf d IsNot frmInputBox Then Return False
                               DirectCast(d, frmInputBox).txtSetName.Text = "Office"
                               d.Close()
                               Return True
                           End Function
                Click(f, "btnSaveSettings_Click")
                Assert.Equal("Office", f.cboSettings.Text)
                Using cmd As New System.Data.SQLite.SQLiteCommand("SELECT Password FROM Settings", MainModule.cnl)
                    ' The password is stored as Encrypt of the typed text, not as the text itself.
                    Assert.Equal(Encrypt("pa55"), cmd.ExecuteScalar())
                End Using

                f.txtSMTP.Text = "" : f.txtPassword.Text = "" : f.chkRead.Checked = False
                ' Going through -1 makes setting 0 a real change of selection, so the profile is
                ' loaded back into the tab.
                f.cboSettings.SelectedIndex = -1
                f.cboSettings.SelectedIndex = 0
                Assert.Equal("mail.ezmailer.test", f.txtSMTP.Text)
                Assert.Equal("pa55", f.txtPassword.Text)
                Assert.True(f.chkRead.Checked)

                f.txtSMTP.Text = "smtp2.ezmailer.test"
                ' Saving while a profile is selected updates that profile in place: its host
                ' changes and the list still has one item.
                Click(f, "btnSaveSettings_Click")
                f.cboSettings.SelectedIndex = -1
                f.cboSettings.SelectedIndex = 0
                Assert.Equal("smtp2.ezmailer.test", f.txtSMTP.Text)
                Assert.Equal(1, f.cboSettings.Items.Count)

                For Each name In {"Home", "Work"}
                    f.radNewSettings.Checked = True
                    f.txtSetName.Text = name
                    Click(f, "btnSaveSettings_Click")
                Next
                ' Index 2 is Work, the last of the three profiles.
                f.cboSettings.SelectedIndex = 2
                f.txtSMTP.Text = "work.ezmailer.test"
                Click(f, "btnSaveSettings_Click")
                Assert.Equal("Work", f.cboSettings.Text)
                Assert.Equal("work.ezmailer.test", f.txtSMTP.Text)
                ' A port that is not a number makes both the update and the new save fail. Each
                ' shows the error message, and the new choice stays selected.
                f.txtPort.Text = "25x"
                Said.Clear()
                Click(f, "btnSaveSettings_Click")
                f.radNewSettings.Checked = True
                f.txtSetName.Text = "Lab"
                Click(f, "btnSaveSettings_Click") ' a new profile that fails stays new
                Assert.Equal({"Error occured saving settings to database!", "Error occured saving settings to database!"}, Said)
                Assert.True(f.radNewSettings.Checked)
                ' The failed saves neither changed nor duplicated the Work row.
                Using cmd As New System.Data.SQLite.SQLiteCommand("SELECT COUNT(*) FROM Settings WHERE Description='Work'", MainModule.cnl)
                    Assert.Equal(1L, cmd.ExecuteScalar())
                End Using

                ' Each delete removes the selected profile, so the count falls from 3 to 2, then
                ' 1, then 0.
                For Each remaining In {2, 1, 0}
                    Click(f, "btnDeleteSet_Click")
                    Assert.Equal(remaining, f.cboSettings.Items.Count)
                Next
                Assert.Contains("Deleted...", Said)
            End Sub)
    End Sub

    <Fact>
    Public Sub TestMessage_GoesToTheFromAddress_AndABadHostIsReported()
        Run(Sub()
                Dim f = MainWindow()
                UseIn(f)
                f.txtFrom.Text = "tester@ezmailer.test"
                ' The test mail goes to the From address, and a host that cannot be resolved gives
                ' the error message.
                Click(f, "cmdSendTest_Click")
                Assert.Contains("Message sent to tester@ezmailer.test", Said)
                Assert.Single(MailsTo("tester@ezmailer.test"))
                f.txtSMTP.Text = "no-such-host.invalid"
                Click(f, "cmdSendTest_Click")
                Assert.Contains("Error sending test message - please check program log for details!", Said)
            End Sub)
    End Sub
End Class
