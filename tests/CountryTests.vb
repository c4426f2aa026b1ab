Imports JaltaNix.SmartStatistics

Public Class CountryTests
    <Fact>
    Public Sub GetAllCountriesReadsEveryLineOfTheFile()
        ' Countries.csv is read from beside the assembly that holds Country. Skip(1) drops the
        ' header line, and the first comma-separated field of each line is the name, so
        ' GetAllCountries must keep the file's order and count.
        Dim Lines = IO.File.ReadAllLines(IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(Country).Assembly.CodeBase).LocalPath), "Countries.csv"))
        Dim All = Country.GetAllCountries()
        Assert.Equal(Lines.Skip(1).Select(Function(l) l.Split(","c)(0)), All.Select(Function(c) c.Name))
        Dim France = All.Single(Function(c) c.Name = "France")
        Assert.Equal(Country.RegionType.Europe, France.Region)
        Assert.Equal(Country.CurrencyCode.EUR, France.Curency)
        Assert.Equal(0.017, France.Agriculture)
    End Sub

    <Fact>
    Public Sub GetAverageByRegionTakesTheMeanOfThatRegion()
        Dim Europe = Country.GetAllCountries().Where(Function(c) c.Region = Country.RegionType.Europe)
        Dim Avg = Country.GetAverageByRegion(Country.RegionType.Europe)
        ' The third argument compares to 6 decimal places rather than exactly.
        Assert.Equal(Europe.Average(Function(c) c.GDP), Avg.GDP, 6)
        Assert.Equal(Europe.Average(Function(c) c.Literacy), Avg.Literacy, 6)
        Assert.Equal(Europe.Average(Function(c) c.Population_2050), Avg.Population_2050, 6)
    End Sub

    <Fact>
    Public Sub PrintDetailsHoldsTheTitleAndTheValues()
        Dim Text = Country.PrintDetails("Europe", New Country.Averager With {.GDP = 1234.567, .Literacy = 98.5})
        Assert.StartsWith("Europe" & vbCrLf, Text)
        ' 1234.567 is expected as 1234.57, so PrintDetails rounds to two decimals. The expected
        ' text is built with ToString, so it follows the current culture just as the output must.
        Assert.Contains("GDP : " & 1234.57.ToString, Text)
        Assert.Contains("Literacy : " & 98.5.ToString, Text)
    End Sub

    <Fact>
    Public Sub CurrencyListsTheCountriesThatUseIt()
        Assert.Equal({"France", "Germany"}, Currency.EUR.Countries.Select(Function(c) c.Name))
    End Sub
End Class
