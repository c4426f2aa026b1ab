Imports System.Windows.Forms.DataVisualization.Charting
Imports JaltaNix.SmartStatistics

Public Class CountryViewerTests
    Implements IDisposable

    Private ReadOnly Before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
    Private ReadOnly Viewer As New Country_Viewer

    ' Shows the viewer in a form, which runs its Load (and opens the summary window).
    Public Sub New()
        Dim Host As New Form
        Host.Controls.Add(Viewer)
        Host.Show()
    End Sub

    ' The forms opened by a test: the host and the summary window.
    Public Sub Dispose() Implements IDisposable.Dispose
        Application.OpenForms.Cast(Of Form).Except(Before).ToList().ForEach(Sub(F) F.Close())
    End Sub

    <Fact>
    Public Sub LoadFillsTheListAndTheGlobalCurve()
        Assert.Equal(Country.GetAllCountries().Select(Function(C) C.Name), Part(Of JaltaNix.SmartTools.NavBar)(Viewer, "NavBar1").DataSource.Select(Function(C) C.ToString))
        Assert.Equal(11, Part(Of Chart)(Viewer, "Chart1").Series.Single(Function(S) S.Name = "Global").Points.Count)
        Assert.Contains(Application.OpenForms.Cast(Of Form).Except(Before), Function(F) F.Controls.OfType(Of RichTextBox).Any(Function(R) R.Text.StartsWith("Africa")))
    End Sub

    <Fact>
    Public Sub MovingToACountryShowsItsFiguresAndCurve()
        Part(Of JaltaNix.SmartTools.NavBar)(Viewer, "NavBar1").SelectedIndex = 1
        Dim Kenya = Country.GetAllCountries()(1)
        Assert.Equal(Kenya.Name, Part(Of TextBox)(Viewer, "Input_Name").Text)
        Dim Curve = Part(Of Chart)(Viewer, "Chart1").Series(0)
        Assert.Equal(Kenya.Name, Curve.Name)
        Assert.Equal(11, Curve.Points.Count)

        ' A country without a capital shows none, not the one of the country shown before.
        Dim Bar = Part(Of JaltaNix.SmartTools.NavBar)(Viewer, "NavBar1")
        Dim Countries = Country.GetAllCountries()
        Countries(2).Capital = Nothing
        Bar.DataSource = Countries
        Bar.SelectedIndex = 2
        Assert.Equal("", Part(Of TextBox)(Viewer, "Input_Capital").Text)
    End Sub

    <Fact>
    Public Sub PickingARegionFillsItsLabelsAndItsLine()
        Dim Regions = Part(Of ComboBox)(Viewer, "Input_Region")
        Dim Chart1 = Part(Of Chart)(Viewer, "Chart1")
        Regions.SelectedIndex = Country.RegionType.Europe
        Assert.Equal(System.Math.Round(Country.GetAverageByRegion(Country.RegionType.Europe).Area, 2).ToString, Part(Of Label)(Viewer, "Reg_Area").Text)
        Assert.Equal({"Series1", "Global", "Europe"}, Chart1.Series.Select(Function(S) S.Name))
        Assert.Equal(11, Chart1.Series(2).Points.Count)

        ' A second pick refills that line instead of adding one.
        Regions.SelectedIndex = Country.RegionType.Africa
        Assert.Equal({"Series1", "Global", "Africa"}, Chart1.Series.Select(Function(S) S.Name))
    End Sub
End Class
