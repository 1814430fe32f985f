Namespace LiveSwitch.TextControl

    Public Enum FontSize
        XXSmall
        XSmall
        Small
        Medium
        Large
        XLarge
        XXLarge
    End Enum

    ''' <summary>
    ''' The HTML message editor. The body's inner HTML is edited as text (a source view); the page
    ''' around it, up to and including the body tag and from the closing body tag on, is kept aside.
    ''' </summary>
    Public Class Editor
        Inherits UserControl

        Public SaveNew As New ToolStripButton("Save", My.Resources.btnSave_Image)
        Public [Exit] As New ToolStripButton("Exit", My.Resources._Exit)
        Public _filename As String = ""
        Public bSaved As Boolean
        Public Property BodyBackgroundColor As Color = Color.White
        Public Property FontSize As FontSize = FontSize.Small

        Private WithEvents txtBody As New TextBox
        Private ReadOnly oBar As New ToolStrip
        Private sHead As String
        Private sTail As String

        Public Sub New()
            txtBody.Multiline = True
            txtBody.ScrollBars = ScrollBars.Vertical
            txtBody.AcceptsTab = True
            txtBody.Dock = DockStyle.Fill
            oBar.Items.AddRange(New ToolStripItem() {SaveNew, [Exit]})
            Me.ContextMenuStrip = New ContextMenuStrip
            txtBody.ContextMenuStrip = Me.ContextMenuStrip
            txtBody.ContextMenu = Nothing
            Me.Controls.Add(txtBody)
            Me.Controls.Add(oBar)
            Me.ActiveControl = txtBody
            DocumentText = Nothing
        End Sub

        ''' <summary>
        ''' The whole page. Nothing or "" leaves an empty page, a page without a body tag is all body.
        ''' The HTML, HEAD, TITLE and BODY tags are written in capitals, the form that the main window
        ''' reads the subject from (&lt;TITLE&gt;) and puts the trial footer before (&lt;/BODY&gt;).
        ''' </summary>
        Public Property DocumentText As String
            Get
                Return sHead & txtBody.Text & sTail
            End Get
            Set(ByVal value As String)
                If value = "" Then value = "<html><head></head><body></body></html>"
                value = Regex.Replace(value, "</?(html|head|title|body)\b", Function(t As Match) t.Value.ToUpper, RegexOptions.IgnoreCase)
                Dim m As Match = Regex.Match(value, "^(.*?<body\b[^>]*>)(.*)(</body>.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If m.Success Then
                    sHead = m.Groups(1).Value
                    sTail = m.Groups(3).Value
                    txtBody.Text = m.Groups(2).Value
                Else
                    sHead = ""
                    sTail = ""
                    txtBody.Text = value
                End If
                txtBody.Select(0, 0)
            End Set
        End Property

        Public Property Html As String
            Get
                Return DocumentText
            End Get
            Set(ByVal value As String)
                DocumentText = value
            End Set
        End Property

        Public Property BodyHtml As String
            Get
                Return txtBody.Text
            End Get
            Set(ByVal value As String)
                txtBody.Text = value
            End Set
        End Property

        ''' <summary>
        ''' The body without its tags, a line break for each break, paragraph, cell or row tag; setting it
        ''' replaces the body with that text.
        ''' </summary>
        Public Property BodyText As String
            Get
                Dim sText As String = Regex.Replace(txtBody.Text, "<(br|/?(p|div|tr|td|th|li|h\d|table))\b[^>]*>", vbCrLf, RegexOptions.IgnoreCase)
                Return Net.WebUtility.HtmlDecode(Regex.Replace(sText, "<[^>]*>", ""))
            End Get
            Set(ByVal value As String)
                txtBody.Text = Net.WebUtility.HtmlEncode(value)
            End Set
        End Property

        Public ReadOnly Property DocumentTitle As String
            Get
                Return Regex.Match(sHead, "<title>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Groups(1).Value
            End Get
        End Property

        Public Property EditorBackColor As Color
            Get
                Return txtBody.BackColor
            End Get
            Set(ByVal value As Color)
                txtBody.BackColor = value
            End Set
        End Property

        Public Property EditorForeColor As Color
            Get
                Return txtBody.ForeColor
            End Get
            Set(ByVal value As Color)
                txtBody.ForeColor = value
            End Set
        End Property

        ''' <summary>
        ''' Writes the page to _filename, asking for a name first when there is none. bSaved is True
        ''' once the page was written.
        ''' </summary>
        Public Sub SaveIt()
            If _filename = "" Then
                Using oSD As New SaveFileDialog
                    oSD.Filter = "html files (*.htm)|*.htm|All files (*.*)|*.*"
                    oSD.DefaultExt = "htm"
                    If oSD.ShowDialog <> DialogResult.OK Then Exit Sub
                    _filename = oSD.FileName
                End Using
            End If
            Try
                IO.File.WriteAllText(_filename, DocumentText)
                bSaved = True
            Catch ex As Exception
                frmMain.ErrorMsg("Error saving " & _filename & vbCrLf & ex.Message)
            End Try
        End Sub

        Public Sub Preview()
            txtBody.ReadOnly = True
            SaveNew.Enabled = False
        End Sub

        Public Sub PasteImageURL(ByVal sHTML As String)
            InsertText(sHTML)
        End Sub

        Public Sub EmbedBr()
            InsertText("<br>")
        End Sub

        Public Sub AddMergeFld(ByVal sField As String)
            Me.ContextMenuStrip.Items.Add(sField, Nothing, Sub() InsertText(sField))
        End Sub

        Public Sub ClearMenu()
            Me.ContextMenuStrip.Items.Clear()
        End Sub

        Private Sub InsertText(ByVal sText As String)
            If Not txtBody.ReadOnly Then txtBody.SelectedText = sText
        End Sub

        Private Sub txtBody_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBody.TextChanged
            bSaved = False
        End Sub
    End Class

End Namespace
