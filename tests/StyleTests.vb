Imports System.IO
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports JaltaNix.SmartTools

' Style keeps its files under Style.Dir, a "C:\..." path that Mono takes as relative, and loading the class
' creates that folder: each test runs in a new working folder, which the first use of Style must find set.
Public Class StyleTests
    Implements IDisposable

    ''' <summary>
    ''' Tests how Style applies its values to DotNetBar controls by part, how it saves and lists
    ''' style files, how it writes the built-in themes, and how it picks the current theme. The
    ''' folder is made in a field initializer, so the working folder is set before any Style member
    ''' runs in the test. Dispose puts back the previous working folder and removes the temporary
    ''' one.
    ''' </summary>
    Private ReadOnly Folder As New WorkingFolder(Style.Dir)

    Public Sub Dispose() Implements IDisposable.Dispose
        Folder.Dispose()
    End Sub

    <Fact>
    Public Sub SetStyleGivesTheControlsTheStyleValues()
        Dim S As Style = Style.DarkGreen
        Using Label As New LabelX, Button As New ButtonX, Panel As New PanelEx, Box As New TextBoxX
            S.SetStyle(Label, Style.Part.H1)
            Assert.Equal(S.H1_FontColor, Label.ForeColor)
            Assert.Equal(S.H1_Font, Label.Font)
            S.SetStyle(Button, Style.Part.Body)
            ' Style.ButtonStyle and eButtonColor are different enum types, so they are compared by
            ' their numbers, which must line up.
            Assert.Equal(CInt(S.Button_ColorTable), CInt(Button.ColorTable))
            S.SetStyle(Panel, Style.Part.Body)
            Assert.Equal(S.Panel_Color1, Panel.Style.BackColor1.Color)
            Assert.Equal(S.Panel_Color2, Panel.Style.BackColor2.Color)
            Assert.Equal(S.Panel_GradientAngle, Panel.Style.GradientAngle)
            Assert.Equal(eCornerType.Diagonal, Panel.Style.CornerType)
            S.SetStyle(Box, Style.Part.Title)
            Assert.Equal(S.TextBox_Font, Box.Font)
            Assert.Equal(S.TextBox_FontColor, Box.ForeColor)
            Assert.Equal(S.TextBox_BackColor, Box.BackColor)
            ' This is compared by number for the same reason as the button's colour table.
            Assert.Equal(CInt(S.TextBox_CornerType), CInt(Box.Border.CornerType))
        End Using
    End Sub

    <Fact>
    Public Sub ButtonsAndPanelsTellOnlyBarBodyAndTitleApart()
        Dim S As New Style With {.Bar_Color1 = Color.Red, .Panel_Color1 = Color.Green, .Title_BackColor1 = Color.Blue,
            .Bar_Button_ColorTable = Style.ButtonStyle.Orange, .Button_ColorTable = Style.ButtonStyle.Magenta}
        Using Button As New ButtonX, Panel As New PanelEx
            ' Error is included to show that a part other than Bar and Title gets the Body values.
            For Each P In {Style.Part.Bar, Style.Part.Body, Style.Part.Title, Style.Part.Error}
                S.SetStyle(Button, P)
                S.SetStyle(Panel, P)
                ' Buttons take Bar_Button_ColorTable for both Bar and Title, and Button_ColorTable
                ' otherwise.
                Assert.Equal(If(P = Style.Part.Bar OrElse P = Style.Part.Title, eButtonColor.Orange, eButtonColor.Magenta), Button.ColorTable)
                ' Panels differ: Bar gives Bar_Color1 (red), Title gives Title_BackColor1 (blue),
                ' and Body and Error give Panel_Color1 (green).
                Assert.Equal(If(P = Style.Part.Bar, Color.Red, If(P = Style.Part.Title, Color.Blue, Color.Green)), Panel.Style.BackColor1.Color)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SaveThenListGivesTheValuesBack()
        Dim S As New Style With {.Name = "Mine", .Panel_Color1 = Color.Teal, .H1_Font = New Font(FontFamily.GenericSerif, 20),
            .Button_ColorTable = Style.ButtonStyle.Orange, .Theme_ID = Style.Initalthemes.Navy}
        S.Save()
        ' Single holds only because the fresh working folder contains no other style file.
        Dim Listed As Style = Style.List().Single()
        Assert.Equal("Mine", Listed.Name)
        Assert.Equal(Color.Teal, Listed.Panel_Color1)
        ' Font equality compares family, size, style and unit, not references.
        Assert.Equal(S.H1_Font, Listed.H1_Font)
        Assert.Equal(Style.ButtonStyle.Orange, Listed.Button_ColorTable)
        ' Deserialize copies every value but Theme_ID into the instance; the object it returns has it too.
        Dim Read As New Style
        Assert.Equal(Style.Initalthemes.Navy, Read.Deserialize(New FileInfo(S.SerializeFile)).Theme_ID)
        Assert.Equal("Mine", Read.Name)
    End Sub

    <Fact>
    Public Sub CreateThemesWritesTheBuiltInsIntoAnEmptyFolder()
        Style.CreateThemes()
        ' The backslashes are turned into slashes so the search reaches the folder WorkingFolder
        ' made. Exactly 25 built-in files are expected.
        Assert.Equal(25, Directory.GetFiles(Style.Dir.Replace("\", "/"), "*" & Style.Extension).Length)
        Assert.Contains("Office 2007 Blue", Style.List().Select(Function(S) S.Name))
    End Sub

    <Fact>
    Public Sub CreateThemesWritesNothingOnceTwoStylesAreThere()
        ' Call is needed because a VB statement cannot begin with New.
        Call New Style With {.Name = "One"}.Save()
        Call New Style With {.Name = "Two"}.Save()
        Style.CreateThemes()
        ' The names are sorted so the check does not depend on the order in which List returns the
        ' files.
        Assert.Equal({"One", "Two"}, Style.List().Select(Function(S) S.Name).OrderBy(Function(N) N))
    End Sub

    <Fact>
    Public Sub SelectedThemeMakesThatBuiltInCurrent()
        ' Each enum member's name must match a Shared field of Style. GetValue(Nothing) reads that
        ' field, and Same demands the very instance.
        For Each Theme As Style.Initalthemes In [Enum].GetValues(GetType(Style.Initalthemes))
            If Theme = Style.Initalthemes.Nothing Then Continue For
            Style.SelectedTheme = Theme
            Assert.Same(GetType(Style).GetField(Theme.ToString()).GetValue(Nothing), Style.Current)
        Next
        ' Nothing keeps the theme that was current.
        Style.SelectedTheme = Style.Initalthemes.Nothing
        ' Since Nothing changes nothing, Current is still the last theme the loop set: the
        ' highest-valued member other than Nothing, which must be Windows7Blue.
        Assert.Same(Style.Windows7Blue, Style.Current)
    End Sub
End Class
