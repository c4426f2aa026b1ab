''' <summary>
''' The suite's start: runs the main window.
''' </summary>
Public Module Program
    <STAThread>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New MainWindow)
    End Sub
End Module

''' <summary>
''' The main window: one button per screen of the suite.
''' </summary>
Public Class MainWindow
    Inherits DevComponents.DotNetBar.Office2007Form

    Private ReadOnly Screens As New FlowLayoutPanel With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "JaltaNix Smart"
        Controls.Add(Screens)
        AddScreen("Countries", Function() New SmartStatistics.CoutryViewer)
        AddScreen("Unit converter", Function() Hosted(New SmartScience.UnitConverterForm, "Unit converter"))
        AddScreen("Word page", Function() Hosted(New SmartTools.WordPage, "Word page"))
        AddScreen("Chronometer", Function() Hosted(New SmartTools.Chronometer, "Chronometer"))
    End Sub

    Private Sub AddScreen(Title As String, Open As Func(Of Form))
        Dim Button As New DevComponents.DotNetBar.ButtonX With {.Text = Title, .Size = New Size(160, 40)}
        AddHandler Button.Click, Sub() Open().Show()
        Screens.Controls.Add(Button)
    End Sub

    ''' <summary>
    ''' Shows a screen docked Fill in an Office2007Form of its designed size, as Info.Display does with its grid.
    ''' </summary>
    Private Shared Function Hosted(Screen As Control, Title As String) As Form
        Dim F As New DevComponents.DotNetBar.Office2007Form With {.Text = Title, .ClientSize = Screen.Size}
        Screen.Dock = DockStyle.Fill
        F.Controls.Add(Screen)
        Return F
    End Function
End Class
