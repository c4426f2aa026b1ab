Imports JaltaNix.SmartScience
Imports JaltaNix.SmartScience.Math

Public Class ConverterTests
    ' Each row goes through UnitConverter.Convert to the measure's own Convert; the same unit on both sides keeps
    ' the value. The last three rows pass a unit index above the measure's top and expect it clamped to that top unit.
    <Theory>
    <InlineData(Catalogue.Area, 100UL, Area.Scale.foot, Area.Scale.meter, 9.29, "9.29 square meter")>
    <InlineData(Catalogue.Data_Transfert_Rate, 100UL, Data_Transfert_Rate.Scale.Megabit, Data_Transfert_Rate.Scale.Megabyte, 12.5, "12.5 Megabyte per second")>
    <InlineData(Catalogue.Digital_Storage, 1UL, Digital_Storage.Scale.Bytes, Digital_Storage.Scale.Bit, 8.0, "8 Bit")>
    <InlineData(Catalogue.Energy, 1UL, Energy.Scale.kilowatt_hour, Energy.Scale.Joule, 3600000.0, "3600000 Joule")>
    <InlineData(Catalogue.Frequency, 1UL, Frequency.Scale.Kilohertz, Frequency.Scale.Hertz, 1000.0, "1000 Hertz")>
    <InlineData(Catalogue.Fuel_Economy, 47UL, Fuel_Economy.Scale.US_Miles_per_Gallon, Fuel_Economy.Scale.Kilometer_per_Litre, 19.98, "19.98 Kilometer per Litre")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Kilometre, Length.Scale.Metre, 1000.0, "1000 Metre")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.Kilogram, Mass.Scale.Gram, 1000.0, "1000 Gram")>
    <InlineData(Catalogue.Plane_Angle, 1UL, Plane_Angle.Scale.Degree, Plane_Angle.Scale.Radian, 0.02, "0.02 Radian")>
    <InlineData(Catalogue.Pressure, 2UL, Pressure.Scale.Bar, Pressure.Scale.Pascal, 200000.0, "200000 Pascal")>
    <InlineData(Catalogue.Speed, 10UL, Speed.Scale.Meter_per_Second, Speed.Scale.Kilometer_per_Hour, 36.0, "36 Kilometer per hour")>
    <InlineData(Catalogue.Temperature, 100UL, Temperature.Scale.Celsius, Temperature.Scale.Fahrenheit, 212.0, "212 Fahrenheit")>
    <InlineData(Catalogue.Time, 120UL, Time.Scale.Minute, Time.Scale.Hour, 2.0, "2 Hour")>
    <InlineData(Catalogue.Volume, 10UL, Volume.Scale.US_Liquid_Gallon, Volume.Scale.Liter, 37.85, "37.85 Liter")>
    <InlineData(Catalogue.Area, 10UL, Area.Scale.yard, Area.Scale.foot, 90.0, "90 square foot")>
    <InlineData(Catalogue.Data_Transfert_Rate, 1000UL, Data_Transfert_Rate.Scale.Gibibit, Data_Transfert_Rate.Scale.Terabit, 1.07, "1.07 Terabit per second")>
    <InlineData(Catalogue.Energy, 1UL, Energy.Scale.kilowatt_hour, Energy.Scale.KiloJoule, 3600.0, "3600 KiloJoule")>
    <InlineData(Catalogue.Fuel_Economy, 20UL, Fuel_Economy.Scale.Kilometer_per_Litre, Fuel_Economy.Scale.Litre_per_100_kilometres, 5.0, "5 Litre per 100 kilometers")>
    <InlineData(Catalogue.Plane_Angle, 2UL, Plane_Angle.Scale.Radian, Plane_Angle.Scale.Milliradian, 2000.0, "2000 Milliradian")>
    <InlineData(Catalogue.Speed, 10UL, Speed.Scale.Knot, Speed.Scale.Kilometer_per_Hour, 18.52, "18.52 Kilometer per hour")>
    <InlineData(Catalogue.Time, 2UL, Time.Scale.Hour, Time.Scale.Minute, 120.0, "120 Minute")>
    <InlineData(Catalogue.Volume, 10UL, Volume.Scale.Liter, Volume.Scale.US_Liquid_Gallon, 2.64, "2.64 US Liquid Gallon")>
    <InlineData(Catalogue.Area, 5UL, Area.Scale.inch, Area.Scale.inch, 5.0, "5 square inch")>
    <InlineData(Catalogue.Volume, 5UL, Volume.Scale.Liter, Volume.Scale.Liter, 5.0, "5 Liter")>
    <InlineData(Catalogue.Temperature, 100UL, 0, 9, 373.15, "373.15 Kelvin")>
    <InlineData(Catalogue.Frequency, 1000000000UL, 0, 9, 1.0, "1 Gigahertz")>
    <InlineData(Catalogue.Data_Transfert_Rate, 8000000000000UL, 0, 99, 1.0, "1 Terabyte per second")>
    Public Sub ConvertGivesKnownAnswer(From As Catalogue, Value As ULong, UnitIn As Object, UnitOut As Object, Expected As Double, Display As String)
        Dim r = UnitConverter.Convert(Value, From, UnitIn, UnitOut)
        Assert.Equal(Expected, r.Value)
        Assert.Equal(Display, r.Display)
    End Sub

    <Fact>
    Public Sub DetectScaleLabelsWithoutConverting()
        Assert.Equal("2000 square meter", Area.DetectScale(2000).Display)
        Assert.Equal("2000 Ounce", Mass.DetectScale(2000).Display)
        Assert.Equal("2000 Gradian", Plane_Angle.DetectScale(2000).Display)
        ' Sizes past the last Scale member: Temperature prints them as digits, Pressure as nothing.
        Assert.Equal("2000 3", Temperature.DetectScale(2000).Display)
        Assert.Equal("2000000000 ", Pressure.DetectScale(2000000000).Display)
        ' Digital_Storage reads its Range fields; a shared end point goes to the lower unit.
        Assert.Equal(Digital_Storage.Scale.Petabit, CType(Digital_Storage.DetectScale(1126000000000000UL).Size, Digital_Storage.Scale))
    End Sub
End Class
