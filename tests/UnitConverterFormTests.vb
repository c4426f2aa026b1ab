Imports JaltaNix.SmartScience

''' <summary>
''' Drives the unit converter through its named designer controls. The tests set the category, the
''' two unit lists, the value and the decimals in various orders, then check the numeric output and
''' the value-plus-unit captions. Indexes are assigned from the Catalogue and Scale enums, so each
''' enum value must equal its item's position in the list.
''' </summary>
Public Class UnitConverterFormTests
    ' The designer's controls are Friend; the tests find them by name and set them as a user's picks would.
    Private Shared Function Ctl(Form As UnitConverterForm, Name As String) As Object
        ' Returned as Object so that SelectedIndex, Value and Items are reached by late binding
        ' without casts. Index 0 takes the first match.
        Return Form.Controls.Find(Name, True)(0)
    End Function

    <Fact>
    Public Sub ValueTypedAfterTheUnitsConvertsCelsiusToFahrenheit()
        Using Form As New UnitConverterForm
            Ctl(Form, "Input_Type").SelectedIndex = Catalogue.Temperature
            Ctl(Form, "Input_Scale").SelectedIndex = Temperature.Scale.Celsius
            Ctl(Form, "Output_Scale").SelectedIndex = Temperature.Scale.Fahrenheit
            Ctl(Form, "Input_Value").Value = 100
            ' 100 × 9 / 5 + 32 = 212.
            Assert.Equal("212", Ctl(Form, "Output_Value").Text)
            Assert.Equal("212 Fahrenheit", Ctl(Form, "Output_Display").Text)
            Assert.Equal("100 Celsius", Ctl(Form, "Input_Display").Text)
        End Using
    End Sub

    <Fact>
    Public Sub InputUnitPickedAfterTheOutputUnitKeepsTheOutputUnit()
        Using Form As New UnitConverterForm
            Ctl(Form, "Input_Type").SelectedIndex = Catalogue.Length
            Ctl(Form, "Input_Value").Value = 3
            Ctl(Form, "Output_Scale").SelectedIndex = Length.Scale.Centimetre
            Ctl(Form, "Input_Scale").SelectedIndex = Length.Scale.Metre
            Assert.Equal(Length.Scale.Centimetre, CType(Ctl(Form, "Output_Scale").SelectedIndex, Length.Scale))
            ' The input unit was picked last, yet the output stays Centimetre: 3 m × 100 = 300.
            Assert.Equal("300 Centimetre", Ctl(Form, "Output_Display").Text)
        End Using
    End Sub

    <Fact>
    Public Sub NegativeAndFractionalValuesConvert()
        Using Form As New UnitConverterForm
            Ctl(Form, "Input_Type").SelectedIndex = Catalogue.Temperature
            Ctl(Form, "Output_Scale").SelectedIndex = Temperature.Scale.Fahrenheit
            ' Input_Scale is never set here, and the results fit a Celsius input: -10 × 1.8 + 32 =
            ' 14, then 2.5 × 1.8 + 32 = 36.5.
            Ctl(Form, "Input_Value").Value = -10
            Assert.Equal("14 Fahrenheit", Ctl(Form, "Output_Display").Text)
            Ctl(Form, "Input_Value").Value = 2.5
            Assert.Equal("36.5 Fahrenheit", Ctl(Form, "Output_Display").Text)
        End Using
    End Sub

    <Fact>
    Public Sub VolumePickFillsBothListsAndConverts()
        Using Form As New UnitConverterForm
            Ctl(Form, "Input_Type").SelectedIndex = Catalogue.Volume
            ' Choosing Volume fills both lists with the same 18 units.
            Assert.Equal(18, Ctl(Form, "Input_Scale").Items.Count)
            Assert.Equal(18, Ctl(Form, "Output_Scale").Items.Count)
            Ctl(Form, "Input_Value").Value = 10
            Ctl(Form, "Output_Scale").SelectedIndex = Volume.Scale.Liter
            ' The value 10, in whichever unit the input list starts on, becomes 37.85 Liter.
            Assert.Equal("37.85 Liter", Ctl(Form, "Output_Display").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DecimalsReformatTheOutput()
        Using Form As New UnitConverterForm
            Ctl(Form, "Input_Type").SelectedIndex = Catalogue.Plane_Angle
            Ctl(Form, "Input_Value").Value = 180
            Ctl(Form, "Input_Scale").SelectedIndex = Plane_Angle.Scale.Degree
            Ctl(Form, "Output_Scale").SelectedIndex = Plane_Angle.Scale.Radian
            ' 180° is π radians, shown with ten decimals as 3.1415926536.
            Assert.Equal("3.1415926536 Radian", Ctl(Form, "Output_Display").Text)
            ' Changing only the decimals reformats the output without the value being entered
            ' again: two decimals give 3.14.
            Ctl(Form, "Input_Decimals").Value = 2
            Assert.Equal("3.14", Ctl(Form, "Output_Value").Text)
            Assert.Equal("3.14 Radian", Ctl(Form, "Output_Display").Text)
        End Using
    End Sub
End Class
