' Stand-in for NetSpell: the dictionary and spelling components, holding what WordPage's designer sets.
Imports System.ComponentModel

Namespace NetSpell.SpellChecker
    ''' <summary>
    ''' Only holds the designer's dictionary; NetSpell's Spelling also checks text's spelling, which
    ''' this stub cannot.
    ''' </summary>
    Public Class Spelling
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Dictionary As Global.NetSpell.SpellChecker.Dictionary.WordDictionary
    End Class
End Namespace

Namespace NetSpell.SpellChecker.Dictionary
    Public Class WordDictionary
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property DictionaryFile As String
        Public Property DictionaryFolder As String
    End Class
End Namespace
