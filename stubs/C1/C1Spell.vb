' Stand-in for ComponentOne C1Spell (C1.Win.C1Spell.C1Spell): checks the words of a string against a
' word list (MainDictFile, one word a line, any case) and asks about each unknown word in a plain dialog.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace C1.Win.C1Spell

    Public Enum DialogActionEnum
        Ignore
        Change
        ChangeAll
        Cancel
    End Enum

    Public Class BadWordEventArgs
        Inherits EventArgs
    End Class

    Public Class DialogActionEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal action As DialogActionEnum)
            Me.Action = action
        End Sub
        Public ReadOnly Property Action As DialogActionEnum
    End Class

    Public Class CompleteEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal cancelled As Boolean)
            Me.Cancelled = cancelled
        End Sub
        Public ReadOnly Property Cancelled As Boolean
    End Class

    Public Class C1Spell
        Inherits Component

        Private Shared ReadOnly WordPattern As New Regex("\p{L}+('\p{L}+)*")
        Private loadedFile As String
        Private words As HashSet(Of String)

        Public Event BadWord(ByVal sender As Object, ByVal e As BadWordEventArgs)
        Public Event DialogAction(ByVal sender As Object, ByVal e As DialogActionEventArgs)
        Public Event Changed(ByVal sender As Object, ByVal e As EventArgs)
        Public Event Complete(ByVal sender As Object, ByVal e As CompleteEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property MainDictFile As String = ""
        Public ReadOnly Property SelStart As Integer
        Public ReadOnly Property SelLength As Integer
        Public ReadOnly Property CheckWord As String = ""
        Public ReadOnly Property DialogChangedWord As String = ""

        ' Each unknown word raises BadWord, then the dialog's answer raises DialogAction, and a change
        ' raises Changed. Positions are counted in the text as corrected so far.
        Public Sub CheckString(ByVal text As String)
            Dim file = If(System.IO.Path.DirectorySeparatorChar = "/"c, MainDictFile.Replace("\", "/"), MainDictFile)
            If file <> loadedFile Then
                words = New HashSet(Of String)(System.IO.File.ReadAllLines(file).Select(Function(w) w.Trim()), StringComparer.OrdinalIgnoreCase)
                loadedFile = file
            End If
            Dim cancelled = False
            Dim m = WordPattern.Match(text)
            Do While m.Success
                Dim pos = m.Index + m.Length
                If Not words.Contains(m.Value) Then
                    _SelStart = m.Index
                    _SelLength = m.Length
                    _CheckWord = m.Value
                    RaiseEvent BadWord(Me, New BadWordEventArgs())
                    Dim action = Ask(m.Value)
                    RaiseEvent DialogAction(Me, New DialogActionEventArgs(action))
                    If action = DialogActionEnum.Cancel Then
                        cancelled = True
                        Exit Do
                    ElseIf action = DialogActionEnum.Change Then
                        RaiseEvent Changed(Me, EventArgs.Empty)
                        text = text.Remove(m.Index, m.Length).Insert(m.Index, DialogChangedWord)
                        pos = m.Index + DialogChangedWord.Length
                    ElseIf action = DialogActionEnum.ChangeAll Then
                        RaiseEvent Changed(Me, EventArgs.Empty)
                        Dim before = text.Substring(0, m.Index)
                        pos = before.Replace(m.Value, DialogChangedWord).Length + DialogChangedWord.Length
                        text = text.Replace(m.Value, DialogChangedWord)
                    End If
                End If
                m = WordPattern.Match(text, pos)
            Loop
            RaiseEvent Complete(Me, New CompleteEventArgs(cancelled))
        End Sub

        Public Sub Clear()
            _SelStart = 0
            _SelLength = 0
            _CheckWord = ""
            _DialogChangedWord = ""
        End Sub

        ' The plain dialog: Ignore, Change (to the word in the box), Change All, Cancel.
        Private Function Ask(ByVal word As String) As DialogActionEnum
            Dim action = DialogActionEnum.Cancel
            Using f As New Form With {.Name = "SpellDialog", .Text = "Spelling", .ClientSize = New Size(330, 110), .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen, .ShowInTaskbar = False}
                Dim changeTo As New TextBox With {.Name = "txtChangeTo", .Text = word, .Width = 300}
                Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
                flow.Controls.Add(New Label With {.Text = "Not in dictionary: " & word, .AutoSize = True})
                flow.SetFlowBreak(flow.Controls(0), True)
                flow.Controls.Add(changeTo)
                For Each choice In {DialogActionEnum.Ignore, DialogActionEnum.Change, DialogActionEnum.ChangeAll, DialogActionEnum.Cancel}
                    Dim b As New Button With {.Name = "btn" & choice.ToString(), .Text = If(choice = DialogActionEnum.ChangeAll, "Change All", choice.ToString()), .Tag = choice}
                    AddHandler b.Click, Sub(sender, e)
                                            action = CType(sender, Button).Tag
                                            f.Close()
                                        End Sub
                    flow.Controls.Add(b)
                Next
                f.Controls.Add(flow)
                f.ShowDialog()
                _DialogChangedWord = changeTo.Text
            End Using
            Return action
        End Function
    End Class

End Namespace

Namespace C1.Win.C1Thesaurus

    ' Stand-in for ComponentOne C1Thesaurus: only the thesaurus file name is kept.
    Public Class C1Thesaurus
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property MainThesFile As String = ""
    End Class

End Namespace
