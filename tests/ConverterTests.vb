Imports JaltaNix.SmartScience
Imports JaltaNix.SmartScience.Math

''' <summary>
''' Each case names a measure, a value, the unit it is in and the unit wanted, then the expected
''' number and text. Not every pair is a single factor: 100 Celsius gives 100 × 9/5 + 32 = 212
''' Fahrenheit, and 20 Kilometer per Litre gives 100 / 20 = 5 Litre per 100 kilometers, a
''' reciprocal.
''' </summary>
Public Class ConverterTests
    ' Each row goes through UnitConverter.Convert to the measure's own Convert; the same unit on both sides keeps
    ' the value. Rows 25 to 27 pass a unit index above the measure's top and expect it clamped to that top unit; the
    ' rows after them each take a pair whose factor was once inverted, wrong or missing.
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
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Mile, Length.Scale.Foot, 5278.87, "5278.87 Foot")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Foot, Length.Scale.Inch, 12.0, "12 Inch")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Metre, Length.Scale.Inch, 39.37, "39.37 Inch")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Inch, Length.Scale.Centimetre, 2.54, "2.54 Centimetre")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Yard, Length.Scale.Foot, 3.0, "3 Foot")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Nautical_Mile, Length.Scale.Mile, 1.15, "1.15 Mile")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Centimetre, Length.Scale.Millimetre, 10.0, "10 Millimetre")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Millimetre, Length.Scale.Micrometre, 1000.0, "1000 Micrometre")>
    <InlineData(Catalogue.Length, 1UL, Length.Scale.Micrometre, Length.Scale.Nanometre, 1000.0, "1000 Nanometre")>
    <InlineData(Catalogue.Area, 1UL, Area.Scale.meter, Area.Scale.yard, 1.2, "1.2 square yard")>
    <InlineData(Catalogue.Mass, 5UL, Mass.Scale.Kilogram, Mass.Scale.Kilogram, 5.0, "5 Kilogram")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.Gram, Mass.Scale.Milligram, 1000.0, "1000 Milligram")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.Ounce, Mass.Scale.Gram, 28.35, "28.35 Gram")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.Pound, Mass.Scale.Ounce, 16.0, "16 Ounce")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.Kilogram, Mass.Scale.Ounce, 35.27, "35.27 Ounce")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.Stone, Mass.Scale.Kilogram, 6.35, "6.35 Kilogram")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.Tonne, Mass.Scale.Kilogram, 1000.0, "1000 Kilogram")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.US_Ton, Mass.Scale.Kilogram, 907.2, "907.2 Kilogram")>
    <InlineData(Catalogue.Mass, 1UL, Mass.Scale.Imperial_Ton, Mass.Scale.Tonne, 1.02, "1.02 Ton")>
    <InlineData(Catalogue.Time, 1500UL, Time.Scale.Millisecond, Time.Scale.Second, 1.5, "1.5 Second")>
    <InlineData(Catalogue.Plane_Angle, 100UL, Plane_Angle.Scale.Milliradian, Plane_Angle.Scale.Gradian, 6.37, "6.37 Gradian")>
    <InlineData(Catalogue.Energy, 5UL, Energy.Scale.Joule, Energy.Scale.Joule, 5.0, "5 Joule")>
    <InlineData(Catalogue.Energy, 10000000000000000000UL, Energy.Scale.Electronvolt, Energy.Scale.GramCalorie, 0.38, "0.38 Gram Calorie")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.Imperial_Pint, Volume.Scale.Liter, 0.57, "0.57 Liter")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.Imperial_Quart, Volume.Scale.Milliliter, 1137.0, "1137 Millilter")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.US_Teaspoon, Volume.Scale.Milliliter, 4.93, "4.93 Millilter")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.Liter, Volume.Scale.Milliliter, 1000.0, "1000 Millilter")>
    <InlineData(Catalogue.Volume, 10UL, Volume.Scale.Liter, Volume.Scale.US_Liquid_Quart, 10.57, "10.57 US Liquid Quart")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.Liter, Volume.Scale.Fluid_Ounce, 33.81, "33.81 Fluid Ounce")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.Fluid_Ounce, Volume.Scale.Milliliter, 29.57, "29.57 Millilter")>
    <InlineData(Catalogue.Volume, 100UL, Volume.Scale.Fluid_Ounce, Volume.Scale.Liter, 2.96, "2.96 Liter")>
    <InlineData(Catalogue.Volume, 1000UL, Volume.Scale.Milliliter, Volume.Scale.Liter, 1.0, "1 Liter")>
    <InlineData(Catalogue.Volume, 1000UL, Volume.Scale.Milliliter, Volume.Scale.US_Legal_Cup, 4.17, "4.17 US Legal Cup")>
    <InlineData(Catalogue.Volume, 28317UL, Volume.Scale.Milliliter, Volume.Scale.Cubic_Foot, 1.0, "1 Cubic Foot")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.Cubic_Meter, Volume.Scale.US_Teaspoon, 202884.0, "202884 US Teaspoon")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.Cubic_Meter, Volume.Scale.US_Liquid_Gallon, 264.0, "264 US Liquid Gallon")>
    <InlineData(Catalogue.Volume, 958UL, Volume.Scale.Fluid_Ounce, Volume.Scale.Cubic_Foot, 1.0, "1 Cubic Foot")>
    <InlineData(Catalogue.Volume, 1UL, Volume.Scale.Imperial_Cup, Volume.Scale.US_Legal_Cup, 1.18, "1.18 US Legal Cup")>
    Public Sub ConvertGivesKnownAnswer(From As Catalogue, Value As ULong, UnitIn As Object, UnitOut As Object, Expected As Double, Display As String)
        ' UnitIn and UnitOut are Object, so one method can take each measure's own Scale enum or a
        ' bare integer such as 9 or 99. Value is a ULong. The Energy case passes
        ' 10000000000000000000, which is above Long.MaxValue (9223372036854775807). Its expected
        ' 0.38 comes from 10^19 eV × 1.602×10^-19 J ≈ 1.602 J, divided by 4.184 J per gram calorie
        ' ≈ 0.383, so the value has to reach the result without being held in a signed Long.
        Dim r = UnitConverter.Convert(Value, From, UnitIn, UnitOut)
        ' This is exact equality on a Double, and every expected value has at most two decimals,
        ' so the result must already be rounded that way. For example, 100 square foot ×
        ' 0.09290304 = 9.290304 square meter is expected as 9.29, and 47 US miles per gallon ×
        ' 0.425144 ≈ 19.982 is expected as 19.98.
        Assert.Equal(Expected, r.Value)
        ' Display is the rounded number, a space, then the target unit's label. The label is not
        ' always the enum name: Kilometer_per_Hour shows as "Kilometer per hour" and Area's meter
        ' as "square meter". Whole results drop their decimals, as in "3600000 Joule".
        Assert.Equal(Display, r.Display)
    End Sub

    <Fact>
    Public Sub DetectScaleLabelsWithoutConverting()
        ' Each measure's DetectScale maps a bare number to one of its own units by its own rule.
        ' The same 2000 comes back as square meter, Ounce and Gradian, and each time the printed
        ' number is the input unchanged.
        Assert.Equal("2000 square meter", Area.DetectScale(2000).Display)
        Assert.Equal("2000 Ounce", Mass.DetectScale(2000).Display)
        Assert.Equal("2000 Gradian", Plane_Angle.DetectScale(2000).Display)
        Assert.Equal("100 Standard Atmosphere", Pressure.DetectScale(100).Display)
        ' Sizes past the last Scale member: Temperature prints them as digits, Pressure as nothing.
        Assert.Equal("2000 3", Temperature.DetectScale(2000).Display)
        ' The label part is empty here, so the text ends with the space that separates number and
        ' unit.
        Assert.Equal("2000000000 ", Pressure.DetectScale(2000000000).Display)
        ' Digital_Storage reads its Range fields; a shared end point goes to the lower unit.
        Assert.Equal(Digital_Storage.Scale.Petabit, CType(Digital_Storage.DetectScale(1126000000000000UL).Size, Digital_Storage.Scale))
    End Sub
End Class
