' Stand-in for NetSpell's spell checker component: SpellCheck goes through the words of Text and,
' for each word the dictionary does not know, asks in a dialog whether to replace it with a
' suggestion, ignore it, delete it or stop, and tells the caller through ReplacedWord / DeletedWord.
Imports NetSpell.SpellChecker.Dictionary

Namespace NetSpell.SpellChecker
    Public Class SpellingEventArgs
        Inherits EventArgs
        Public ReadOnly Property Word As String
        Public Sub New(word As String)
            Me.Word = word
        End Sub
    End Class

    Public Class ReplaceWordEventArgs
        Inherits SpellingEventArgs
        Public ReadOnly Property ReplacementWord As String
        Public Sub New(word As String, replacementWord As String)
            MyBase.New(word)
            Me.ReplacementWord = replacementWord
        End Sub
    End Class

    Public Class Spelling
        Inherits Component
        Public Property Dictionary As WordDictionary
        Public Property Text As String
        Public Event DeletedWord(sender As Object, e As SpellingEventArgs)
        Public Event ReplacedWord(sender As Object, e As ReplaceWordEventArgs)
        Private Shared ReadOnly WordPattern As New Regex("\p{L}+('\p{L}+)*")

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ' Text follows each change, and the search goes on after the word.
        Public Sub SpellCheck()
            Dim ignored As New HashSet(Of String)
            Dim m As Match = WordPattern.Match(Text)
            Do While m.Success
                Dim word As String = m.Value, nextAt As Integer = m.Index + m.Length
                If Not ignored.Contains(word) AndAlso Not Dictionary.Words.Check(word) Then
                    Using dlg As New Forms.SpellDialog(word, Dictionary.Words.Suggest(word))
                        Select Case dlg.ShowDialog()
                            Case DialogResult.Yes
                                Text = Text.Remove(m.Index, m.Length).Insert(m.Index, dlg.Replacement)
                                nextAt = m.Index + dlg.Replacement.Length
                                RaiseEvent ReplacedWord(Me, New ReplaceWordEventArgs(word, dlg.Replacement))
                            Case DialogResult.No
                                Text = Text.Remove(m.Index, m.Length)
                                nextAt = m.Index
                                RaiseEvent DeletedWord(Me, New SpellingEventArgs(word))
                            ' Ignore skips the word for the rest of this run, as NetSpell's Ignore
                            ' All does; this stub's dialog has no single Ignore, Replace All or
                            ' Add to dictionary, which NetSpell's own dialog offers.
                            Case DialogResult.Ignore
                                ignored.Add(word)
                            Case Else
                                Return
                        End Select
                    End Using
                End If
                m = WordPattern.Match(Text, nextAt)
            Loop
            MessageBox.Show("Spell check complete.", "Spelling")
        End Sub
    End Class
End Namespace

Namespace NetSpell.SpellChecker.Forms
    ' One unknown word: Replace (Yes) with the chosen or typed word, Ignore, Delete (No) or Cancel.
    Friend Class SpellDialog
        Inherits Form
        Private ReadOnly txtWord As New TextBox With {.Location = New Point(8, 28), .Width = 180}
        Private ReadOnly lstSuggestions As New ListBox With {.Location = New Point(8, 56), .Size = New Size(180, 108)}

        Public Sub New(word As String, suggestions As IEnumerable(Of String))
            Text = "Spelling"
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            MinimizeBox = False
            MaximizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(290, 172)
            Controls.Add(New Label With {.Text = "Not in dictionary: " & word, .Location = New Point(8, 8), .AutoSize = True})
            lstSuggestions.Items.AddRange(suggestions.ToArray())
            txtWord.Text = If(lstSuggestions.Items.Count > 0, lstSuggestions.Items(0), word)
            AddHandler lstSuggestions.SelectedIndexChanged, Sub() txtWord.Text = lstSuggestions.SelectedItem
            Controls.AddRange({txtWord, lstSuggestions})
            Dim names = {"Replace", "Ignore", "Delete", "Cancel"}
            Dim results = {DialogResult.Yes, DialogResult.Ignore, DialogResult.No, DialogResult.Cancel}
            For i As Integer = 0 To 3
                Dim b As New Button With {.Text = names(i), .DialogResult = results(i), .Location = New Point(200, 26 + 30 * i)}
                Controls.Add(b)
                If i = 0 Then AcceptButton = b Else CancelButton = b
            Next
        End Sub

        Public ReadOnly Property Replacement As String
            Get
                Return txtWord.Text
            End Get
        End Property
    End Class
End Namespace
