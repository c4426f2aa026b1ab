Imports DevComponents.DotNetBar
Imports JaltaNix.SmartTools

''' <summary>
''' Checks WordPage's word count in the status item, the ribbon items turning on and off with the
''' selection, the bold toggle, and sending the text to Word. Items are looked up by their names.
''' </summary>
Public Class WordPageTests
    <Fact>
    Public Sub TypingCountsTheWords()
        Using Page As New WordPage
            Page.Content.Text = "Il part avec sa soeur."
            Assert.Equal("2", Part(Of BaseItem)(Page, "L_Status").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ASelectionEnablesTheRibbonAndBoldToggles()
        Using Host As New Form, Page As New WordPage With {.Dock = DockStyle.Fill}
            Host.Controls.Add(Page)
            Host.Show()
            Page.Content.Text = "Some words"
            Dim Ribbon = {"buttonCut", "buttonCopy", "buttonFontBold", "buttonFontItalic", "buttonFontUnderline", "buttonFontStrike", "buttonTextColor", "comboFont", "comboFontSize"}.Select(Function(N) Part(Of BaseItem)(Page, N)).ToList()
            ' Selects "Some", the first four characters.
            Page.Content.Select(0, 4)
            Wait(500) ' Timer1 sets the ribbon items from the selection on its next tick
            Assert.All(Ribbon, Sub(I) Assert.True(I.Enabled))
            Dim Bold = Part(Of BaseItem)(Page, "buttonFontBold")
            ' The first click makes the selection bold and the second clears it.
            Bold.Shown.PerformClick()
            Assert.True(Page.Content.SelectionFont.Bold)
            Bold.Shown.PerformClick()
            Assert.False(Page.Content.SelectionFont.Bold)
            ' An empty selection should turn all nine ribbon items off again.
            Page.Content.Select(0, 0)
            Wait(500) ' Timer1 sets the ribbon items from the selection on its next tick
            Assert.All(Ribbon, Sub(I) Assert.False(I.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub SendToWordShowsThePageInWord()
        Using Page As New WordPage
            Page.Content.Text = "Sent to Word"
            Part(Of BaseItem)(Page, "Btn_SendToWord").RaiseClick()
            ' Single requires exactly one open Word.Document form after the click.
            Dim Document = Application.OpenForms.OfType(Of Word.Document).Single()
            Assert.True(Document.Visible)
            ' The text is trimmed so that only the sent words are compared.
            Assert.Equal("Sent to Word", Document.Content.Text.Trim())
            Document.Close()
        End Using
    End Sub
End Class
