' Country_Viewer is a user control that shows one Country record at once, with numbers in input
' fields and bars, rounded percentages in labels, and population by year as a line in Chart1.
Partial Public Class Country_Viewer
    Inherits System.Windows.Forms.UserControl

    Private Sub PanelEx1_Click(sender As Object, e As EventArgs) Handles PanelEx1.Click

    End Sub

    ''' <summary>
    ''' OpenCountry overwrites every displayed value from C, so calling it again fully replaces the
    ''' previous country on screen.
    ''' </summary>
    Private Sub OpenCountry(C As Country)
        Input_Area.Value = C.Area
        Input_BirthRate.Value = C.BirthRate
        ' A capital that is Nothing or two characters or fewer leaves the text box empty.
        Input_Capital.Text = ""
        If (Not IsNothing(C.Capital)) Then
            If (C.Capital.Length > 2) Then
                Input_Capital.Text = C.Capital
            End If
        End If
        Input_Currency.Text = C.Curency.ToString
        Input_DeathRate.Value = C.DeathRate
        Input_GDP.Value = C.GDP
        Input_Indicatif.Text = C.Tel
        Input_Name.Text = C.Name
        Input_Phones.Value = C.Phones
        ' Region and Sustanibility are used directly as list positions, so their numbering must
        ' match the order of the items in each combo box.
        Input_Region.SelectedIndex = C.Region
        Input_Season.Value = C.Season
        Input_Sustanibility.SelectedIndex = C.Sustanibility
        ' Agriculture, Industry and Services are stored as fractions and scaled by 100, so 0.25
        ' shows as 25, while Arable, Crops, Literacy and Others are used as they are.
        Pb_Agriculture.Value = C.Agriculture * 100
        Pb_Industry.Value = C.Industry * 100
        Pb_Services.Value = C.Services * 100
        Pb_Arable.Value = C.Arable
        Pb_Crops.Value = C.Crops
        PB_Literacy.Value = C.Literacy
        Pb_Others.Value = C.Others

        ' Each label rounds to two decimals after scaling, so an Agriculture of 0.123456 becomes
        ' 12.3456 and then shows as "12.35 %".
        Output_Agriculture.Text = String.Format("{0} %", System.Math.Round(C.Agriculture * 100, 2))
        Output_Arable.Text = String.Format("{0} %", System.Math.Round(C.Arable, 2))
        Output_Crops.Text = String.Format("{0} %", System.Math.Round(C.Crops, 2))
        Output_Industry.Text = String.Format("{0} %", System.Math.Round(C.Industry * 100, 2))
        Output_Literacy.Text = String.Format("{0} %", System.Math.Round(C.Literacy, 2))
        Output_Others.Text = String.Format("{0} %", System.Math.Round(C.Others, 2))
        Output_Services.Text = String.Format("{0} %", System.Math.Round(C.Services * 100, 2))


        ' Only the first series is reused, and clearing its points first stops one country's curve
        ' from being added onto another's.
        With Chart1.Series.Item(0)
            .Name = C.Name
            .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
            .Points.Clear()
            ' The X values are calendar years, giving eleven fixed points from 1970 to 2050.
            .Points.AddXY(1970, C.Population_1970)
            .Points.AddXY(1980, C.Population_1980)
            .Points.AddXY(1990, C.Population_1990)
            .Points.AddXY(2000, C.Population_2000)
            .Points.AddXY(2010, C.Population_2010)
            .Points.AddXY(2015, C.Population_2015)
            .Points.AddXY(2019, C.Population_2019)
            .Points.AddXY(2020, C.Population_2020)
            .Points.AddXY(2021, C.Population_2021)
            .Points.AddXY(2030, C.Population_2030)
            .Points.AddXY(2050, C.Population_2050)
        End With
    End Sub

End Class
