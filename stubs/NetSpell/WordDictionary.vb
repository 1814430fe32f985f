' Stand-in for NetSpell's word dictionary component: DictionaryFile names a Hunspell .dic beside the
' program (its .aff has the same name), loaded with WeCantSpell.Hunspell.
Imports WeCantSpell.Hunspell

Namespace NetSpell.SpellChecker.Dictionary
    Public Class WordDictionary
        Inherits Component
        Public Property DictionaryFile As String
        Private list As WordList

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Friend ReadOnly Property Words As WordList
            Get
                If list Is Nothing Then
                    Dim dic As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, DictionaryFile)
                    list = WordList.CreateFromFiles(dic, Path.ChangeExtension(dic, ".aff"))
                End If
                Return list
            End Get
        End Property
    End Class
End Namespace
