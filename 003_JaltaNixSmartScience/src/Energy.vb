' Convert turns an amount in one Scale unit into another by dividing it by a fixed factor chosen
' from a table keyed on both units. It then rounds the result and builds its Display text through
' ScaleToString. DetectScale takes a whole-number amount, picks a unit by comparing it with fixed
' thresholds, and labels it the same way. Both return a new ResultOutput holding Value, Size and
' Display, and neither changes any shared state, so calls can come in any order. Adding a Scale
' member needs a case in ScaleToString, a row and a column in Convert, and a threshold in
' DetectScale.
Imports JaltaNix.SmartTests

''' <summary>
''' Converts energy amounts between the units in Scale and picks a display unit for a
''' raw amount. Every member is Shared, so callers use the class without creating an instance.
''' </summary>
Public Class Energy

    ''' <summary>
    ''' Every member has a label in ScaleToString and both an outer and an inner case in Convert. A
    ''' value cast from an integer outside these members matches no case anywhere.
    ''' </summary>
    Public Enum Scale
        Electronvolt
        Joule
        Foot_pound
        GramCalorie
        KiloJoule
        BritishThermalUnit
        Watt_hour
        KiloCalorie
        kilowatt_hour
        USTherm
    End Enum

    ''' <summary>
    ''' Bounds are ULong, so a band can only hold whole numbers. The fields are public, so any
    ''' caller can change the shared instances below.
    ''' </summary>
    Public Structure Range
        Public RangeFrom As ULong
        Public RangeTo As ULong
    End Structure

    ''' <summary>
    ''' Each RangeTo equals the next field's RangeFrom: for example, Joule ends at 1 where
    ''' Foot_pound starts, so whoever reads these bands must choose which side owns a shared bound.
    ''' </summary>
    Public Shared Electronvolt As New Range With {.RangeFrom = 0, .RangeTo = 0}
    Public Shared Joule As New Range With {.RangeFrom = 0, .RangeTo = 1}
    Public Shared Foot_pound As New Range With {.RangeFrom = 1, .RangeTo = 4}
    Public Shared GramCalorie As New Range With {.RangeFrom = 4, .RangeTo = 1000}
    Public Shared KiloJoule As New Range With {.RangeFrom = 1000, .RangeTo = 1055}
    Public Shared BritishThermalUnit As New Range With {.RangeFrom = 1055, .RangeTo = 3600}
    Public Shared Watt_hour As New Range With {.RangeFrom = 3600, .RangeTo = 4184}
    Public Shared KiloCalorie As New Range With {.RangeFrom = 4184, .RangeTo = 3600000}
    Public Shared kilowatt_hour As New Range With {.RangeFrom = 3600000, .RangeTo = 105500000}
    Public Shared USTherm As New Range With {.RangeFrom = 105500000, .RangeTo = 999999999}

    ''' <summary>
    ''' Value is Double, so negative amounts can be passed, and a fractional amount need not first be
    ''' scaled to a whole one. The / operator on a Double yields Double, so 1500 J to KiloJoule gives
    ''' 1.5 rather than 1. Amounts above 2^53 can lose low digits in a Double. Decimals
    ''' goes to Math.Round, which throws ArgumentOutOfRangeException when it is negative.
    ''' </summary>
    Public Shared Function Convert(ByVal Value As Double, ByVal UnitIn As Scale, ByVal UnitOut As Scale, Optional ByVal Decimals As Integer = 2) As ResultOutput
        ' Size is set here and again after the conversion. Value stays 0 only if no inner case
        ' runs; every pair of distinct members has a case, so only an out-of-range Scale value can
        ' cause that.
        Dim ConversionResult As New ResultOutput With {.Display = "", .Size = UnitOut, .Value = 0}

        ' Equal units skip the table but still go through rounding, so 3.14159 Joule to Joule
        ' returns 3.14 with the default Decimals.
        If UnitIn = UnitOut Then
            ConversionResult.Value = Value
        Else

            ' The outer case picks the source unit and the inner case the target. Each divisor is
            ' how many UnitIn make one UnitOut, and the divisor for the reverse pair is its
            ' reciprocal, so a round trip gives back the input apart from Double and rounding
            ' error.
            Select Case UnitIn
                Case Scale.Electronvolt
                    Select Case UnitOut
                        ' Example: 6242000000000000000 eV / 6.242E+18 gives 1 Joule.
                        Case Scale.Joule : ConversionResult.Value = Value / 6.242E+18
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 8.462E+18
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 2.611E+19
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 6.242E+21
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 6.585E+21
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 2.24712E+22
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 2.611E+22
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 2.24712E+25
                        Case Scale.USTherm : ConversionResult.Value = Value / 6.585E+26
                    End Select

                Case Scale.Joule
                    Select Case UnitOut
                        ' 1 Joule / 1.60205062479974E-19 gives about 6.242E+18 Electronvolt, the
                        ' reciprocal of the Electronvolt-to-Joule divisor.
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 1.60205062479974E-19
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 1.356
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 4.184
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 1000
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 1055
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 3600
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 4184
                        ' Example: 7200000 J / 3600000 gives 2 kilowatt hour.
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 3600000.0
                        Case Scale.USTherm : ConversionResult.Value = Value / 105500000.0
                    End Select

                Case Scale.Foot_pound
                    Select Case UnitOut
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 1.18175372252423E-19
                        Case Scale.Joule : ConversionResult.Value = Value / 0.737463126843658
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 3.086
                        ' 738 foot-pounds make one KiloJoule here, so 1476 ft-lb gives 2.
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 738
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 778
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 2655
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 3086
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 2655000.0
                        Case Scale.USTherm : ConversionResult.Value = Value / 77800000.0
                    End Select

                Case Scale.GramCalorie
                    Select Case UnitOut
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 3.82995021064726E-20
                        Case Scale.Joule : ConversionResult.Value = Value / 0.239005736137667
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 0.324044069993519
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 239
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 252
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 860
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 1000
                        ' Example: 1720842 gram calories / 860421 gives 2 kilowatt hour.
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 860421
                        Case Scale.USTherm : ConversionResult.Value = Value / 25210000.0
                    End Select

                Case Scale.KiloJoule
                    Select Case UnitOut
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 1.60205062479974E-22
                        Case Scale.Joule : ConversionResult.Value = Value / 0.001
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 0.0013550135501355
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 0.00418410041841004
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 1.055
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 3.6
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 4.184
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 3600
                        Case Scale.USTherm : ConversionResult.Value = Value / 105480
                    End Select

                Case Scale.BritishThermalUnit
                    Select Case UnitOut
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 1.51860288534548E-22
                        Case Scale.Joule : ConversionResult.Value = Value / 0.000947867298578199
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 0.0012853470437018
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 0.00396825396825397
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 0.947867298578199
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 3.412
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 3.966
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 3412
                        ' Example: 199952 BTU / 99976 gives 2 US Therm.
                        Case Scale.USTherm : ConversionResult.Value = Value / 99976
                    End Select

                Case Scale.Watt_hour
                    Select Case UnitOut
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 4.45014062444373E-23
                        Case Scale.Joule : ConversionResult.Value = Value / 0.000277777777777778
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 0.000376647834274953
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 0.00116279069767442
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 0.277777777777778
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 0.293083235638921
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 1.162
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 1000
                        Case Scale.USTherm : ConversionResult.Value = Value / 29300
                    End Select

                Case Scale.KiloCalorie
                    Select Case UnitOut
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 3.82995021064726E-23
                        Case Scale.Joule : ConversionResult.Value = Value / 0.000239005736137667
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 0.000324044069993519
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 0.001
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 0.239005736137667
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 0.252143217347453
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 0.860585197934596
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 860
                        Case Scale.USTherm : ConversionResult.Value = Value / 25210
                    End Select

                Case Scale.kilowatt_hour
                    Select Case UnitOut
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 4.45014062444373E-26
                        ' Dividing by 2.77777777777778E-07 multiplies by 3600000, so 2 kWh gives
                        ' 7200000 Joule, the Joule-to-kWh divisor in reverse.
                        Case Scale.Joule : ConversionResult.Value = Value / 2.77777777777778E-07
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 0.000000376647834274953
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 0.00000116222174958538
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 0.000277777777777778
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 0.000293083235638921
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 0.001
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 0.00116279069767442
                        Case Scale.USTherm : ConversionResult.Value = Value / 29.3
                    End Select

                Case Scale.USTherm
                    Select Case UnitOut
                        ' One US Therm gives about 6.585E+26 Electronvolt, the largest factor in
                        ' this table. A Double that large has no fractional part, so the rounding
                        ' step leaves it as it is.
                        Case Scale.Electronvolt : ConversionResult.Value = Value / 1.51860288534548E-27
                        Case Scale.Joule : ConversionResult.Value = Value / 0.00000000947867298578199
                        Case Scale.Foot_pound : ConversionResult.Value = Value / 0.000000012853470437018
                        Case Scale.GramCalorie : ConversionResult.Value = Value / 0.0000000396667988893296
                        Case Scale.KiloJoule : ConversionResult.Value = Value / 0.00000948047023132347
                        Case Scale.BritishThermalUnit : ConversionResult.Value = Value / 0.0000100024005761383
                        Case Scale.Watt_hour : ConversionResult.Value = Value / 0.0000341296928327645
                        Case Scale.KiloCalorie : ConversionResult.Value = Value / 0.0000396667988893296
                        Case Scale.kilowatt_hour : ConversionResult.Value = Value / 0.0341296928327645
                    End Select
            End Select
        End If
        ConversionResult.Size = UnitOut
        ' Math.Round on a Double with a digit count rounds half to even, so 0.125 becomes 0.12. It
        ' throws ArgumentOutOfRangeException for Decimals above 15 as well as below 0. Very small
        ' results vanish at the default: 1 Electronvolt to Joule is about 1.6E-19 and rounds to 0.
        ConversionResult.Value = System.Math.Round(ConversionResult.Value, Decimals)
        ' The rounded Value is formatted with the current culture, so 1.5 kilojoules reads 1.5
        ' KiloJoule or 1,5 KiloJoule depending on the thread's culture.
        ConversionResult.Display = String.Format("{0} {1}", ConversionResult.Value, Energy.ScaleToString(ConversionResult.Size))
        Return ConversionResult
    End Function

    ''' <summary>
    ''' The chosen unit labels the number without rescaling it. Value keeps the given amount, so
    ''' 5000 yields Display 5000 KiloCalorie.
    ''' </summary>
    Public Shared Function DetectScale(ByVal Value As ULong) As ResultOutput
        ' Value is a whole number, so rounding to two places leaves it as given.
        Dim ConversionResult As New ResultOutput() With {.Value = System.Math.Round(Value, 2)}

        ' Value is a ULong compared with Double bounds. Since it is never negative or fractional,
        ' every possible Value lands in exactly one case: 4 is Foot-pound, 1054 is KiloJoule and
        ' 1055 is British Thermal Unit.
        Select Case Value
            ' The only ULong at or below this tiny bound is 0.
            Case Is <= 6.02050624799744E-20 : ConversionResult.Size = Scale.Electronvolt
            ' Only 1 falls here, since 0 is taken above and 2 exceeds 1.355.
            Case 1.60205062479974E-19 To 1.355 : ConversionResult.Size = Scale.Joule
            Case 1.356 To 4.183 : ConversionResult.Size = Scale.Foot_pound
            Case 4.184 To 999.999 : ConversionResult.Size = Scale.GramCalorie
            Case 1000 To 1054.999 : ConversionResult.Size = Scale.KiloJoule
            Case 1055 To 3599.999 : ConversionResult.Size = Scale.BritishThermalUnit
            Case 3600 To 4183.999 : ConversionResult.Size = Scale.Watt_hour
            Case 4184 To 3599999.999 : ConversionResult.Size = Scale.KiloCalorie
            Case 3600000 To 105499999.999 : ConversionResult.Size = Scale.kilowatt_hour
            ' Anything from 105500000 up takes this case, including ULong.MaxValue after its
            ' conversion to Double.
            Case Is >= 105500000 : ConversionResult.Size = Scale.USTherm
        End Select
        ConversionResult.Display = String.Format("{0} {1}", System.Math.Round(ConversionResult.Value, 2), Energy.ScaleToString(ConversionResult.Size))

        Return ConversionResult
    End Function

    ''' <summary>
    ''' A Scale value outside the enum matches no case and returns the empty string, so a Display
    ''' built from it is the number followed by a space.
    ''' </summary>
    Public Shared Function ScaleToString(ByVal Value As Scale) As String
        Dim ScaleStr As String = ""
        Select Case Value
            Case Scale.Electronvolt : ScaleStr = "Electronvolt"
            Case Scale.Joule : ScaleStr = "Joule"
            ' Labels are for display and differ from member names: Foot_pound shows as Foot-pound,
            ' and BritishThermalUnit is spelled out with spaces.
            Case Scale.Foot_pound : ScaleStr = "Foot-pound"
            Case Scale.GramCalorie : ScaleStr = "Gram Calorie"
            Case Scale.KiloJoule : ScaleStr = "KiloJoule"
            Case Scale.BritishThermalUnit : ScaleStr = "British Thermal Unit"
            Case Scale.Watt_hour : ScaleStr = "Watt hour"
            Case Scale.KiloCalorie : ScaleStr = "KiloCalorie"
            Case Scale.kilowatt_hour : ScaleStr = "kilowatt hour"
            Case Scale.USTherm : ScaleStr = "US Therm"
        End Select

        Return ScaleStr
    End Function

End Class
