Imports System.Reflection
Imports DevComponents.DotNetBar
Imports JaltaNix.SmartTools

Public Class WordPageTests
    Private Shared Function Item(Page As WordPage, Name As String) As BaseItem
        Return CType(GetType(WordPage).GetProperty(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Page), BaseItem)
    End Function

    ' Timer1 enables the ribbon items from the selection on its next tick.
    Private Shared Sub WaitForTick()
        Dim Until = Now.AddMilliseconds(500)
        While Now < Until
            Application.DoEvents()
        End While
    End Sub

    <Fact>
    Public Sub TypingCountsTheWords()
        Using Page As New WordPage
            Page.Content.Text = "Il part avec sa soeur."
            Assert.Equal("2", Item(Page, "L_Status").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ASelectionEnablesTheRibbonAndBoldToggles()
        Using Host As New Form, Page As New WordPage With {.Dock = DockStyle.Fill}
            Host.Controls.Add(Page)
            Host.Show()
            Page.Content.Text = "Some words"
            Dim Ribbon = {"buttonCut", "buttonCopy", "buttonFontBold", "buttonFontItalic", "buttonFontUnderline", "buttonFontStrike", "buttonTextColor", "comboFont", "comboFontSize"}.Select(Function(N) Item(Page, N)).ToList()
            Page.Content.Select(0, 4)
            WaitForTick()
            Assert.All(Ribbon, Sub(I) Assert.True(I.Enabled))
            Dim Bold = Item(Page, "buttonFontBold")
            Bold.Shown.PerformClick()
            Assert.True(Page.Content.SelectionFont.Bold)
            Bold.Shown.PerformClick()
            Assert.False(Page.Content.SelectionFont.Bold)
            Page.Content.Select(0, 0)
            WaitForTick()
            Assert.All(Ribbon, Sub(I) Assert.False(I.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub SendToWordShowsThePageInWord()
        Using Page As New WordPage
            Page.Content.Text = "Sent to Word"
            Item(Page, "Btn_SendToWord").RaiseClick()
            Dim Document = Application.OpenForms.OfType(Of Word.Document).Single()
            Assert.True(Document.Visible)
            Assert.Equal("Sent to Word", Document.Content.Text.Trim())
            Document.Close()
        End Using
    End Sub
End Class
