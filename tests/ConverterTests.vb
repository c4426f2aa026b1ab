Imports JaltaNix.SmartScience

Public Class ConverterTests
    <Fact>
    Public Sub TemperatureCelsiusToFahrenheit()
        Dim r = Temperature.Convert(100, Temperature.Scale.Celsius, Temperature.Scale.Fahrenheit)
        Assert.Equal(212.0, r.Value)
        Assert.Equal("212 Fahrenheit", r.Display)
    End Sub
End Class
