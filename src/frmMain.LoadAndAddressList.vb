' Handles the main window's startup and shutdown and loads the address list. On load it builds the
' theme menu, restores the saved theme, caches the gauge items, and then loads settings and
' history and resets the error-log grid; none of this runs in auto mode (gbAuto). To load
' addresses, btnOpenAddFile_Click takes a path from the file dialog or from txtAddressFile and
' reads the CSV into DataGrid. FindKeyColumns then guesses the e-mail column into giEmail, and
' SetKeyColumns, which must run after it, lets the user confirm that column and records any ATTACH
' column in iAttach. These steps share state through globals such as gbAuto, giEmail, iAttach and
' gsLastDir.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO
Imports System.Security.AccessControl
Imports DevComponents.Instrumentation
Imports DevComponents.DotNetBar.Metro.ColorTables
Imports DevComponents.Editors
Imports System.Windows

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm

#Region "Properties"
    ''' <summary>
    ''' In auto mode only the log is closed; otherwise the window state is saved under the currently
    ''' selected settings entry.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If gbAuto Then
            CloseLog("")
        Else
            SaveWinState(cboSettings.SelectedIndex)
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim arr = MetroColorGeneratorParameters.GetAllPredefinedThemes(), savedTheme As String = gsTheme

        Try

            ' In auto mode nothing below runs, so menu, gauges and settings stay unset; any
            ' exception here is swallowed, and the steps after the failing one are skipped.
            If Not gbAuto Then
                For Each para In arr
                    Dim button = New ButtonItem(para.ThemeName, para.ThemeName)
                    ' The theme object travels in CommandParameter so ChangeMetroThemeExecuted can
                    ' recover it from whichever button was clicked.
                    button.CommandParameter = para
                    AddHandler button.Click, AddressOf ChangeMetroThemeExecuted
                    btnTheme.SubItems.Add(button)

                    ' Only a theme whose name exactly equals the saved gsTheme is applied; with no
                    ' match the current style stays.
                    If para.ThemeName = savedTheme Then
                        StyleManager.MetroColorGeneratorParameters = para

                    End If
                Next

                ' The first item of each gauge is cached in a field so other code can set its
                ' value directly; oCounter starts at zero.
                oCounter = gCounter.GaugeItems(0)
                oCounter.Value = 0
                oTotalMsg = gTotalMsgs.GaugeItems(0)
                oErrors = gErrors.GaugeItems(0)
                oWait = WaitFor.GaugeItems(0)

                Me.TabControl1.SelectedTab = tabAddresses
                Me.txtPassword.PasswordChar = "*"c
                bPassHide = True

                lblTrial.Visible = bIsDemo

                ' Both grids get the tab height less the toolbar, the status bar and a 16-pixel
                ' margin, e.g. 500 - (30 + 16 + 24) = 430.
                UtilDataGrid.Height = TabControl1.Height - (Bar1.Height + 16 + SB.Height)
                DataGrid.Height = TabControl1.Height - (Bar1.Height + 16 + SB.Height)

                LoadSettings(gsLastSet)
                LoadHistory()
                SetErrorLog()
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub ChangeMetroThemeExecuted(sender As Object, e As EventArgs)
        ' These casts sit outside the Try, so sender must be a command source whose parameter is a
        ' MetroColorGeneratorParameters, as the buttons made in frmMain_Load are.
        Dim themeCommandSource = CType(sender, ICommandSource)
        Dim theme = CType(themeCommandSource.CommandParameter, MetroColorGeneratorParameters)

        Try
            StyleManager.MetroColorGeneratorParameters = theme
            ' gsTheme is the value frmMain_Load compares with each ThemeName when restoring the
            ' theme.
            gsTheme = sender.ToString()

        Catch
            'An uknown error. Apparently there are theme names that this control does not allow.
            'For example, two names, "Tool Bar" and "ToolBar" throw the error.
            'To simplify matters, just silently ignore this error.
        End Try
    End Sub
    Sub SetErrorLog()
        Dim errorDescColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()

        ' The data source is detached first because a bound DataGridView refuses Rows.Clear; the
        ' grid then holds a single unbound text column.
        LogGrid.DataSource = Nothing
        LogGrid.Rows.Clear()
        LogGrid.Columns.Clear()

        With errorDescColumn
            .HeaderText = "Error Description"
        End With

        LogGrid.Columns.Add(errorDescColumn)
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        lblFileName.Text = ""


        ' HTML messages need a subject, which becomes the title of the new empty page; plain text
        ' starts from an empty string.
        If radHTML.Checked Then
            If txtSubject.Text <> "" Then
                Dim h As New frmEditor

                Try
                    With h
                        .bIsNew = True
                        .sHTML = "<html><title>" & txtSubject.Text & "</title><head></head><body></body></html>"
                        .Width = Me.Width
                        .Height = Me.Height
                        .WindowState = FormWindowState.Normal
                        .ShowDialog()
                    End With

                    ' The close button is enabled only if the message area holds content once the
                    ' editor dialog returns.
                    If RTB.DocumentText <> "" Then
                        btnCloseMsg.Enabled = True
                    End If
                Catch ex As Exception

                End Try
            Else
                Info("Please enter the subject first.", False)
            End If
        Else
            Dim o As New frmTextEditor

            Try
                With o
                    .sText = ""
                    .bIsNew = True
                    .Width = Me.Width
                    .Height = Me.Height
                    .WindowState = FormWindowState.Normal
                    .ShowDialog()
                End With

                If txtMessage.Text <> "" Then
                    btnCloseMsg.Enabled = True
                End If
            Catch ex As Exception

            End Try
        End If

    End Sub

    Sub btnOpenAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenAddFile.Click

        Try
            If Not gbAuto Then
                If gsLastDir = "" Then
                    oFD.InitialDirectory = gsMyDocuments
                Else
                    oFD.InitialDirectory = gsLastDir
                End If

                oFD.Filter = sFilter
                ' Clearing FileName before the dialog means a cancelled dialog leaves it empty, so
                ' the check below skips loading.
                oFD.FileName = ""

                oFD.ShowDialog()
            Else
                ' In auto mode no dialog is shown and the path comes from txtAddressFile.
                oFD.FileName = txtAddressFile.Text
            End If

            If oFD.FileName <> "" Then
                ' The folder of the chosen file, e.g. "C:\Lists\a.csv" gives "C:\Lists".
                If Not bReadDef Then gsLastDir = IO.Path.GetDirectoryName(oFD.FileName)

                ' A file locked by another program is reported and not read.
                If Not IsFileOpen(oFD.FileName) Then

                    If Not gbAuto Then Me.Cursor = Cursors.WaitCursor
                    btnCloseAddGrid.Enabled = True
                    btnColumns.Enabled = True



                    ReadCSV(oFD.FileName, DataGrid, True)
                    txtAddressFile.Text = oFD.FileName

                    btnAddOk.Enabled = True

                    ' With AllowUserToAddRows the trailing new-row placeholder is counted in
                    ' RowCount, so 11 rows show as 10 records.
                    If DataGrid.AllowUserToAddRows Then
                        txtRecords.Text = DataGrid.RowCount - 1
                    Else
                        txtRecords.Text = DataGrid.RowCount
                    End If

                    cmdPreview.Enabled = True
                    btnAddOk.Enabled = True

                    chkAddresses.Value = 100

                    If Not gbAuto Then

                        Me.Cursor = Cursors.Default

                        ' This must run before SetKeyColumns, which pre-selects the column found
                        ' here in giEmail.
                        FindKeyColumns(DataGrid)

                        btnColumns.Enabled = True
                        SetKeyColumns()

                        oTotalMsg.Value = iTotalAdd

                    Else
                        ' A definition's list keeps its giEmail; only the ATTACH column is found.
                        SetKeyColumns()
                    End If

                Else
                    ErrorMsg("File is open in another program!")
                End If


            End If

            ' The cursor is reset on both the skipped-load and the success paths.
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Any failure clears the ready state: progress goes to 0, bAddresses to False and
            ' Start is disabled; in auto mode the error is logged and gbAutoError is set.
            Me.Cursor = Cursors.Default
            chkAddresses.Value = 0
            bAddresses = False
            btnStart.Enabled = False
            If gbAuto Then
                WriteToLog("Error loading address list:  " & ex.Message)

                gbAutoError = True

            End If
            If bReadDef Then
                ErrMsg("Error opening address file!")
            End If
        End Try


    End Sub
    Private Sub SetKeyColumns()
        Dim intCols As Integer
        Dim oKeyCols As New frmKeyCols
        Dim oCheck As CheckBoxItem


        Try


            ' Reset so that a list without an ATTACH column leaves iAttach at -1.
            iAttach = -1

            Me.Cursor = Cursors.WaitCursor

            For intCols = 0 To DataGrid.ColumnCount - 1
                oCheck = New CheckBoxItem

                With oCheck
                    .CheckBoxStyle = eCheckBoxStyle.RadioButton
                    .Text = DataGrid.Columns(intCols).HeaderText
                End With

                ' Each column gets one radio item, and the one at giEmail is pre-checked; with
                ' giEmail at -1 none is.
                If intCols = giEmail Then oCheck.Checked = True

                oKeyCols.ipEmail.Items.Add(oCheck)

                ' The match ignores case, and if several headers read ATTACH the last one wins.
                ' E.g. Name, EMail, Attach with giEmail 1 checks the second item and sets iAttach
                ' to 2.
                If DataGrid.Columns(intCols).HeaderText.ToUpper = "ATTACH" Then iAttach = intCols
            Next

            Me.Cursor = Cursors.Default

            ' No column chooser in auto mode (Open Definition, the unattended run).
            If Not gbAuto Then oKeyCols.ShowDialog()
            ' The dialog is disposed in both modes, shown or not.
            oKeyCols.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub FindKeyColumns(ByRef DataGrid As DevComponents.DotNetBar.Controls.DataGridViewX)
        Dim col, row As Integer

        ' Starting at -1 means a list with no "@" anywhere ends at -1 and triggers the message
        ' below.
        giEmail = -1

        Try

            For row = 0 To DataGrid.RowCount - 1

                For col = 0 To DataGrid.Columns.Count - 1

                    ' Concatenating with "" turns a Nothing cell into an empty string, so empty
                    ' cells do not throw.
                    If ("" & DataGrid.Rows(row).Cells(col).Value).IndexOf("@") <> -1 Then
                        giEmail = col
                        Exit For
                    Else
                        If giEmail > -1 Then
                            Exit For
                        End If
                    End If
                Next
            Next

            If giEmail < 0 Then ErrorMsg("Could not find e-mail address column!" & vbNewLine & "Please rename column with email address to EMail or Mail.")


        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
