Imports JaltaNix.SmartTools

''' <summary>
''' Checks SizeInfo's conversion to a chosen or default scale, its rounding and display text, and
''' where each scale starts.
''' </summary>
Public Class SizeInfoTests
    <Fact>
    Public Sub ConvertSizeGivesScaleValueAndDisplay()
        Dim size = SizeInfo.Convert_Size(1500UL, SizeInfo.Scales.Kilobyte)
        Assert.Equal(SizeInfo.Scales.Kilobyte, size.Scale)
        ' 1500 / 1024 = 1.4648…, kept as 1.46.
        Assert.Equal(1.46, size.Value)
        ' The expected text is built by concatenating the Double, so it uses the current culture's
        ' decimal separator.
        Assert.Equal(1.46 & " Ko", size.Display)
    End Sub

    <Fact>
    Public Sub ConvertSizeGivesMegabytesByDefault()
        ' With no scale given the result is in megabytes: Giga_Scale bytes come out as 1024 Mo.
        Assert.Equal("1024 Mo", SizeInfo.Convert_Size(SizeInfo.Giga_Scale).Display)
    End Sub

    <Theory>
    <InlineData(SizeInfo.Kilo_Scale - 1UL, SizeInfo.Scales.Bytes)>
    <InlineData(SizeInfo.Kilo_Scale, SizeInfo.Scales.Kilobyte)>
    <InlineData(SizeInfo.Mega_Scale - 1UL, SizeInfo.Scales.Kilobyte)>
    <InlineData(SizeInfo.Mega_Scale, SizeInfo.Scales.Megabyte)>
    <InlineData(SizeInfo.Giga_Scale - 1UL, SizeInfo.Scales.Megabyte)>
    <InlineData(SizeInfo.Giga_Scale, SizeInfo.Scales.Gigabyte)>
    <InlineData(SizeInfo.Tera_Scale - 1UL, SizeInfo.Scales.Gigabyte)>
    <InlineData(SizeInfo.Tera_Scale, SizeInfo.Scales.Terabyte)>
    Public Sub NewPicksTheScaleAtItsBoundaries(Raw As ULong, Expected As SizeInfo.Scales)
        ' Each boundary value already takes the larger scale, and one byte less stays on the
        ' smaller one.
        Assert.Equal(Expected, New SizeInfo(Raw).Scale)
    End Sub
End Class
