' Builds a regional statistics dashboard when the control loads. It fills three combo boxes from
' enum values and binds the navigation bar to the full country list. It takes one regional average
' per region and uses them for a text summary window and for six column charts, with one fixed
' colour per region. Later, picking a region in Input_Region recomputes that region's averages,
' writes them into the Reg_ labels, and adds or redraws a population line on Chart1 next to the
' fixed global line added at load.
Imports DevComponents.DotNetBar
Partial Public Class Country_Viewer
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The combo boxes are bound to arrays from Enum.GetValues, which are ordered by the enums'
    ''' underlying values. The selection handler for Input_Region relies on that order when it casts
    ''' a list position back to RegionType.
    ''' </summary>
    Private Sub Country_Viewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Load Currencies from Data Source to the COMBO Box
        Input_Currency.DataSource = [Enum].GetValues(GetType(Country.CurrencyCode))
        'Load Regions from Data Source to the COMBO Box
        Input_Region.DataSource = [Enum].GetValues(GetType(Country.RegionType))
        'Load Sustainability levels from Data Source to the COMBO Box
        Input_Sustanibility.DataSource = [Enum].GetValues(GetType(Country.SustanibilityLevel))

        'Load the Data & Display the Name
        Me.NavBar1.DataSource = Country.GetAllCountries

        ''''''''''''''''''''''''''''''''''''''''''''
        'Display the Growth
        ''''''''''''''''''''''''''''''''''''''''''''
        Dim GlobalSeries As New DataVisualization.Charting.Series("Global Average")
        GlobalSeries.ChartType = DataVisualization.Charting.SeriesChartType.Line
        ' The X values are years. Input_Region_SelectedIndexChanged plots the region population
        ' curve on these same eleven years, so both lines share one X axis on Chart1.
        With GlobalSeries
            ' Setting Name here replaces "Global Average", the name passed to the constructor, so
            ' the legend shows "Global".
            .Name = "Global"
            .Points.AddXY(1970, 15950)
            .Points.AddXY(1980, 19215)
            .Points.AddXY(1990, 22962)
            .Points.AddXY(2000, 26480)
            .Points.AddXY(2010, 29986)
            .Points.AddXY(2015, 27970)
            .Points.AddXY(2019, 31809)
            .Points.AddXY(2020, 33247)
            .Points.AddXY(2021, 33597)
            .Points.AddXY(2030, 36846)
            .Points.AddXY(2050, 41960)
        End With
        Chart1.Series.Add(GlobalSeries)

        ''''''''''''''''''''''''''''''''''''''''''''
        'Display the Averages for 7 regions
        ''''''''''''''''''''''''''''''''''''''''''''
        Dim AfricanAverage As Country.Averager = Country.GetAverageByRegion(Country.RegionType.Africa)
        Dim ArabStatesAverage As Country.Averager = Country.GetAverageByRegion(Country.RegionType.Arab_States)
        Dim AsianAverage As Country.Averager = Country.GetAverageByRegion(Country.RegionType.Asia_Pacific)
        Dim NorthAmericaAverage As Country.Averager = Country.GetAverageByRegion(Country.RegionType.North_America)
        Dim EuropeAverage As Country.Averager = Country.GetAverageByRegion(Country.RegionType.Europe)
        Dim MiddleEastAverage As Country.Averager = Country.GetAverageByRegion(Country.RegionType.Middle_east)
        Dim LatinAverage As Country.Averager = Country.GetAverageByRegion(Country.RegionType.South_Latin_America)

        ' Each region's Averager is fetched once above and reused here and by every chart below.
        ' The summary lists Middle east before Europe, while the charts put Europe fifth and
        ' Middle east sixth.
        Dim TextInfo As String = ""
        TextInfo &= Country.PrintDetails("Africa", AfricanAverage)
        TextInfo &= Country.PrintDetails("Arab States", ArabStatesAverage)
        TextInfo &= Country.PrintDetails("Asia Pacific", AsianAverage)
        TextInfo &= Country.PrintDetails("North America", NorthAmericaAverage)
        TextInfo &= Country.PrintDetails("Middle east", MiddleEastAverage)
        TextInfo &= Country.PrintDetails("Europe", EuropeAverage)
        TextInfo &= Country.PrintDetails("South Latin America", LatinAverage)
        ' A separate window opens each time this control loads. Its RichTextBox is docked to Fill,
        ' so the summary text resizes with the window.
        Dim TextWindow As New DevComponents.DotNetBar.Office2007Form
        Dim RichTextBox As New System.Windows.Forms.RichTextBox
        RichTextBox.Dock = DockStyle.Fill
        TextWindow.Controls.Add(RichTextBox)
        RichTextBox.Text = TextInfo
        ' Show is non-modal, so loading continues and the charts are still built while the summary
        ' window is open.
        TextWindow.Show()

        'Display the Literacy %
        Dim LiteracySeries As New DataVisualization.Charting.Series("Intellect")
        LiteracySeries.ChartType = DataVisualization.Charting.SeriesChartType.Column
        ' Regions sit at X positions 1 to 7 in a fixed order. The Color and Label assignments
        ' below address points by index, so they only stay correct while that AddXY order is kept.
        With LiteracySeries
            .Name = "Literacy"
            .Points.AddXY(1, AfricanAverage.Literacy)
            .Points.AddXY(2, ArabStatesAverage.Literacy)
            .Points.AddXY(3, AsianAverage.Literacy)
            .Points.AddXY(4, NorthAmericaAverage.Literacy)
            .Points.AddXY(5, EuropeAverage.Literacy)
            .Points.AddXY(6, MiddleEastAverage.Literacy)
            .Points.AddXY(7, LatinAverage.Literacy)

            ' The same seven colours go to the same point indexes in every chart, so a region
            ' keeps one colour across all the charts.
            .Points(0).Color = Color.Gray
            .Points(1).Color = Color.SteelBlue
            .Points(2).Color = Color.Orange
            .Points(3).Color = Color.Green
            .Points(4).Color = Color.Brown
            .Points(5).Color = Color.Blue
            .Points(6).Color = Color.Yellow
            .Points(0).Label = "Africa"
            .Points(1).Label = "Arab States"
            .Points(2).Label = "Asia Pacific"
            .Points(3).Label = "North America"
            .Points(4).Label = "Europe"
            .Points(5).Label = "Middle east"
            .Points(6).Label = "South Latin America"

        End With
        Chart2.Series.Add(LiteracySeries)

        Dim AgricultureSeries As New DataVisualization.Charting.Series("Agriculture")
        AgricultureSeries.ChartType = DataVisualization.Charting.SeriesChartType.Column
        With AgricultureSeries
            .Name = "Agriculture"
            ' Agriculture, Industry and Services are multiplied by 100 to give percentages, so
            ' 0.253 is plotted as 25.3. Literacy above is plotted without scaling.
            .Points.AddXY(1, AfricanAverage.Agriculture * 100)
            .Points.AddXY(2, ArabStatesAverage.Agriculture * 100)
            .Points.AddXY(3, AsianAverage.Agriculture * 100)
            .Points.AddXY(4, NorthAmericaAverage.Agriculture * 100)
            .Points.AddXY(5, EuropeAverage.Agriculture * 100)
            .Points.AddXY(6, MiddleEastAverage.Agriculture * 100)
            .Points.AddXY(7, LatinAverage.Agriculture * 100)

            .Points(0).Color = Color.Gray
            .Points(1).Color = Color.SteelBlue
            .Points(2).Color = Color.Orange
            .Points(3).Color = Color.Green
            .Points(4).Color = Color.Brown
            .Points(5).Color = Color.Blue
            .Points(6).Color = Color.Yellow
            .Points(0).Label = "Africa"
            .Points(1).Label = "Arab States"
            .Points(2).Label = "Asia Pacific"
            .Points(3).Label = "North America"
            .Points(4).Label = "Europe"
            .Points(5).Label = "Middle east"
            .Points(6).Label = "South Latin America"
        End With
        Chart4.Series.Add(AgricultureSeries)

        Dim GDPSeries As New DataVisualization.Charting.Series("GDP")
        GDPSeries.ChartType = DataVisualization.Charting.SeriesChartType.Column
        With GDPSeries
            .Name = "GDP"
            ' GDP is plotted as returned by the averager, with no scaling.
            .Points.AddXY(1, AfricanAverage.GDP)
            .Points.AddXY(2, ArabStatesAverage.GDP)
            .Points.AddXY(3, AsianAverage.GDP)
            .Points.AddXY(4, NorthAmericaAverage.GDP)
            .Points.AddXY(5, EuropeAverage.GDP)
            .Points.AddXY(6, MiddleEastAverage.GDP)
            .Points.AddXY(7, LatinAverage.GDP)

            .Points(0).Color = Color.Gray
            .Points(1).Color = Color.SteelBlue
            .Points(2).Color = Color.Orange
            .Points(3).Color = Color.Green
            .Points(4).Color = Color.Brown
            .Points(5).Color = Color.Blue
            .Points(6).Color = Color.Yellow
            .Points(0).Label = "Africa"
            .Points(1).Label = "Arab States"
            .Points(2).Label = "Asia Pacific"
            .Points(3).Label = "North America"
            .Points(4).Label = "Europe"
            .Points(5).Label = "Middle east"
            .Points(6).Label = "South Latin America"
        End With
        Chart_Economic.Series.Add(GDPSeries)

        Dim SurvivalSeries As New DataVisualization.Charting.Series("Survival")
        SurvivalSeries.ChartType = DataVisualization.Charting.SeriesChartType.Column
        With SurvivalSeries
            .Name = "Survival"
            ' The bar is the birth rate divided by the death rate. For example, a birth rate of 30
            ' and a death rate of 10 give a bar of 3. A value above 1 means births outnumber
            ' deaths in that average.
            .Points.AddXY(1, AfricanAverage.BirthRate / AfricanAverage.DeathRate)
            .Points.AddXY(2, ArabStatesAverage.BirthRate / ArabStatesAverage.DeathRate)
            .Points.AddXY(3, AsianAverage.BirthRate / AsianAverage.DeathRate)
            .Points.AddXY(4, NorthAmericaAverage.BirthRate / NorthAmericaAverage.DeathRate)
            .Points.AddXY(5, EuropeAverage.BirthRate / EuropeAverage.DeathRate)
            .Points.AddXY(6, MiddleEastAverage.BirthRate / MiddleEastAverage.DeathRate)
            .Points.AddXY(7, LatinAverage.BirthRate / LatinAverage.DeathRate)

            .Points(0).Color = Color.Gray
            .Points(1).Color = Color.SteelBlue
            .Points(2).Color = Color.Orange
            .Points(3).Color = Color.Green
            .Points(4).Color = Color.Brown
            .Points(5).Color = Color.Blue
            .Points(6).Color = Color.Yellow
            .Points(0).Label = "Africa"
            .Points(1).Label = "Arab States"
            .Points(2).Label = "Asia Pacific"
            .Points(3).Label = "North America"
            .Points(4).Label = "Europe"
            .Points(5).Label = "Middle east"
            .Points(6).Label = "South Latin America"
        End With
        Chart3.Series.Add(SurvivalSeries)

        Dim IndustrySeries As New DataVisualization.Charting.Series("Industry")
        IndustrySeries.ChartType = DataVisualization.Charting.SeriesChartType.Column
        With IndustrySeries
            .Name = "Industrial"
            ' Same percent scaling as Agriculture. The points here are added at X values 0 to 6,
            ' while the other column charts use 1 to 7.
            .Points.AddXY(0, AfricanAverage.Industry * 100)
            .Points.AddXY(1, ArabStatesAverage.Industry * 100)
            .Points.AddXY(2, AsianAverage.Industry * 100)
            .Points.AddXY(3, NorthAmericaAverage.Industry * 100)
            .Points.AddXY(4, EuropeAverage.Industry * 100)
            .Points.AddXY(5, MiddleEastAverage.Industry * 100)
            .Points.AddXY(6, LatinAverage.Industry * 100)

            .Points(0).Color = Color.Gray
            .Points(1).Color = Color.SteelBlue
            .Points(2).Color = Color.Orange
            .Points(3).Color = Color.Green
            .Points(4).Color = Color.Brown
            .Points(5).Color = Color.Blue
            .Points(6).Color = Color.Yellow
            .Points(0).Label = "Africa"
            .Points(1).Label = "Arab States"
            .Points(2).Label = "Asia Pacific"
            .Points(3).Label = "North America"
            .Points(4).Label = "Europe"
            .Points(5).Label = "Middle east"
            .Points(6).Label = "South Latin America"
        End With
        Chart5.Series.Add(IndustrySeries)

        Dim ServicesSeries As New DataVisualization.Charting.Series("Services")
        ServicesSeries.ChartType = DataVisualization.Charting.SeriesChartType.Column
        With ServicesSeries
            .Name = "Services"
            ' Same percent scaling and the same region order, colours and labels as the other
            ' column charts.
            .Points.AddXY(1, AfricanAverage.Services * 100)
            .Points.AddXY(2, ArabStatesAverage.Services * 100)
            .Points.AddXY(3, AsianAverage.Services * 100)
            .Points.AddXY(4, NorthAmericaAverage.Services * 100)
            .Points.AddXY(5, EuropeAverage.Services * 100)
            .Points.AddXY(6, MiddleEastAverage.Services * 100)
            .Points.AddXY(7, LatinAverage.Services * 100)

            .Points(0).Color = Color.Gray
            .Points(1).Color = Color.SteelBlue
            .Points(2).Color = Color.Orange
            .Points(3).Color = Color.Green
            .Points(4).Color = Color.Brown
            .Points(5).Color = Color.Blue
            .Points(6).Color = Color.Yellow
            .Points(0).Label = "Africa"
            .Points(1).Label = "Arab States"
            .Points(2).Label = "Asia Pacific"
            .Points(3).Label = "North America"
            .Points(4).Label = "Europe"
            .Points(5).Label = "Middle east"
            .Points(6).Label = "South Latin America"
        End With
        Chart6.Series.Add(ServicesSeries)

    End Sub

    Private Sub NavBar1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles NavBar1.SelectedIndexChanged
        ' OpenCountry is only reached when the selected item is a Country. Any other selected
        ' object is ignored.
        Dim SelectedItem As Object = NavBar1.SelectedItem

        If TypeOf SelectedItem Is Country Then
            OpenCountry(CType(SelectedItem, Country))
        End If
    End Sub
    Private Sub NavBar1_RefreshClick(sender As Object, e As EventArgs) Handles NavBar1.RefreshClick
        ' Rebinding the data source reloads the country list from Country.GetAllCountries, so the
        ' bar shows the current data.
        Me.NavBar1.DataSource = Country.GetAllCountries
    End Sub
    Private Sub NavBar1_InfoClick(sender As Object, e As EventArgs) Handles NavBar1.InfoClick
        ' Passes whatever item is currently selected in the navigation bar, without checking its
        ' type.
        JaltaNix.SmartTools.Info.Display(Me.NavBar1.SelectedItem)
    End Sub
    Private Sub Input_Region_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Input_Region.SelectedIndexChanged
        ' The cast treats the combo box position as the RegionType value. This matches only while
        ' the enum values run 0, 1, 2 and so on, in the order GetValues returned them at load.
        Dim Avg As Country.Averager = Country.GetAverageByRegion(CType(Input_Region.SelectedIndex, Country.RegionType))

        ' Each value is rounded to two decimals. Area and GDP are assigned to Text without an
        ' explicit ToString, and they get no unit.
        Me.Reg_Area.Text = Math.Round(Avg.Area, 2)
        Me.Reg_GDP.Text = Math.Round(Avg.GDP, 2)
        ' Literacy, Arable, Crops and Others are displayed as returned, with a % sign added.
        Me.Reg_Literacy.Text = Math.Round(Avg.Literacy, 2).ToString & " %"
        Me.Reg_Arable.Text = Math.Round(Avg.Arable, 2).ToString & " %"
        Me.Reg_Crops.Text = Math.Round(Avg.Crops, 2).ToString & " %"
        Me.Reg_Others.Text = Math.Round(Avg.Others, 2).ToString & " %"
        ' Sector shares are scaled by 100 before rounding, as in the load charts, so 0.12345 shows
        ' as "12.35 %".
        Me.Reg_Agriculture.Text = Math.Round(Avg.Agriculture * 100, 2).ToString & " %"
        Me.Reg_Industry.Text = Math.Round(Avg.Industry * 100, 2).ToString & " %"
        Me.Reg_Services.Text = Math.Round(Avg.Services * 100, 2).ToString & " %"


        ' No population line is drawn unless Chart1 already holds at least two series. With
        ' exactly three, series index 2 is taken to be the region line and is reused. With two, or
        ' with four or more, a new series is added. For example, with two series the first pick
        ' adds a third, and every later pick redraws that third series.
        If Chart1.Series.Count - 1 > 0 Then
            If Chart1.Series.Count - 1 = 2 Then
                ' Clearing the points first and then renaming the series lets one series show
                ' whichever region was picked last, instead of stacking a line per selection.
                With Chart1.Series(2)
                    .Points.Clear()
                    .Name = Input_Region.Text
                    ' The eleven years here match the global series built at load, so the region
                    ' population curve lines up with it.
                    .ChartType = DataVisualization.Charting.SeriesChartType.Line
                    .Points.AddXY(1970, Avg.Population_1970)
                    .Points.AddXY(1980, Avg.Population_1980)
                    .Points.AddXY(1990, Avg.Population_1990)
                    .Points.AddXY(2000, Avg.Population_2000)
                    .Points.AddXY(2010, Avg.Population_2010)
                    .Points.AddXY(2015, Avg.Population_2015)
                    .Points.AddXY(2019, Avg.Population_2019)
                    .Points.AddXY(2020, Avg.Population_2020)
                    .Points.AddXY(2021, Avg.Population_2021)
                    .Points.AddXY(2030, Avg.Population_2030)
                    .Points.AddXY(2050, Avg.Population_2050)
                End With
            Else
                ' This series is named after the visible combo text and plotted on the same years
                ' as the reuse branch above.
                Dim RegionSeries As New DataVisualization.Charting.Series
                With RegionSeries
                    .Name = Input_Region.Text
                    .ChartType = DataVisualization.Charting.SeriesChartType.Line

                    .Points.AddXY(1970, Avg.Population_1970)
                    .Points.AddXY(1980, Avg.Population_1980)
                    .Points.AddXY(1990, Avg.Population_1990)
                    .Points.AddXY(2000, Avg.Population_2000)
                    .Points.AddXY(2010, Avg.Population_2010)
                    .Points.AddXY(2015, Avg.Population_2015)
                    .Points.AddXY(2019, Avg.Population_2019)
                    .Points.AddXY(2020, Avg.Population_2020)
                    .Points.AddXY(2021, Avg.Population_2021)
                    .Points.AddXY(2030, Avg.Population_2030)
                    .Points.AddXY(2050, Avg.Population_2050)
                End With
                ' After this add, Chart1 holds three series if it held two, so the next selection
                ' takes the reuse branch.
                Chart1.Series.Add(RegionSeries)
            End If

        End If
    End Sub
End Class
