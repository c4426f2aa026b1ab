Imports JaltaNix.Smart

''' <summary>
''' Checks that the main window's first container holds exactly the four buttons, in the order and
''' with the captions of the dictionary, and that clicking each opens a new form hosting a control
''' of the screen type mapped to that caption.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub EachButtonOpensItsScreen()
        Dim Screens As New Dictionary(Of String, Type) From {
            {"Countries", GetType(JaltaNix.SmartStatistics.Country_Viewer)},
            {"Unit converter", GetType(JaltaNix.SmartScience.UnitConverterForm)},
            {"Word page", GetType(JaltaNix.SmartTools.WordPage)},
            {"Chronometer", GetType(JaltaNix.SmartTools.Chronometer)}}
        Using Main As New MainWindow
            Main.Show()
            Dim Buttons = Main.Controls(0).Controls.OfType(Of DevComponents.DotNetBar.ButtonX).ToList()
            Assert.Equal(Screens.Keys, Buttons.Select(Function(B) B.Text))
            For Each B In Buttons
                ' Taken again before every click, so Except leaves only the forms that this click
                ' opened.
                Dim Before = Application.OpenForms.Cast(Of Form).ToList()
                B.PerformClick()
                Dim Opened = Application.OpenForms.Cast(Of Form).Except(Before).ToList()
                Assert.Contains(Opened, Function(F) F.Controls.Cast(Of Control).Any(Function(C) Screens(B.Text).IsInstanceOfType(C)))
                Opened.ForEach(Sub(F) F.Close())
            Next
        End Using
    End Sub
End Class
