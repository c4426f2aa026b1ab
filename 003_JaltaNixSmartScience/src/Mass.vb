''' <summary>
''' Class of mass
''' </summary>
Public Class Mass
    ''' <summary>
    ''' Enumeration of mass scales
    ''' </summary>
    Public Enum Scale As Integer
        ''' <summary>
        ''' Members take the implicit values 0 through 9 in declaration order, from Microgram = 0 to
        ''' Imperial_Ton = 9. DetectScale assigns bare integer indices to Size and reads them back
        ''' through ScaleToString, so reordering or inserting members here changes which label it
        ''' shows.
        ''' </summary>
        Microgram
        Milligram
        Gram
        Ounce
        Pound
        Kilogram
        Stone
        Tonne
        US_Ton
        Imperial_Ton
    End Enum

    ''' <summary>
    ''' Structure with range number
    ''' </summary>
    Public Structure Range
        ''' <summary>
        ''' Indicate the minimum value
        ''' </summary>
        Public RangeFrom As UInt64

        ''' <summary>
        ''' Indicate the maximum value
        ''' </summary>
        Public RangeTo As UInt64
    End Structure

#Region "Range of Values"

    ''' <summary>
    ''' Mass of Inch
    ''' </summary>
    Public Shared inch As New Range() With {.RangeFrom = 0, .RangeTo = 143}

    ''' <summary>
    ''' Mass of Foot
    ''' </summary>
    Public Shared foot As New Range() With {.RangeFrom = 144, .RangeTo = 1295}


    ''' <summary>
    ''' Mass of Yard
    ''' </summary>
    Public Shared yard As New Range() With {.RangeFrom = 1296, .RangeTo = 1549}


    ''' <summary>
    ''' Mass of meter
    ''' </summary>
    Public Shared meter As New Range() With {.RangeFrom = 1550, .RangeTo = 6272638}


    ''' <summary>
    ''' Mass of acre
    ''' </summary>
    Public Shared acre As New Range() With {.RangeFrom = 6272639, .RangeTo = 15500028}


    ''' <summary>
    ''' Mass of hectare
    ''' </summary>
    Public Shared hectare As New Range() With {.RangeFrom = 15500029, .RangeTo = 1550002975}


    ''' <summary>
    ''' Mass of kilometer
    ''' </summary>
    Public Shared kilometer As New Range() With {.RangeFrom = 1550002976, .RangeTo = 4014489277}


    ''' <summary>
    ''' Mass of mile
    ''' </summary>
    Public Shared mile As New Range() With {.RangeFrom = 4014489278, .RangeTo = 9999999999}


#End Region

    ''' <summary>
    ''' Convert the conversion mass
    ''' </summary>
    ''' <returns>[JaltaNix.SmartTests.ResultOutput]</returns>
    ''' <remarks>
    ''' Convert the mass.
    ''' </remarks>
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As JaltaNix.SmartTests.ResultOutput

        ' Size starts as UnitOut and Value as 0. If UnitIn is an integer outside the defined Scale
        ' members, no branch assigns Value, so the method returns 0 labelled with the output unit.
        Dim result As New JaltaNix.SmartTests.ResultOutput() With {
            .Display = "", .Size = UnitOut, .Value = 0
            }

        ' Matching units skip the arithmetic, but the value still goes through the rounding below,
        ' so 3.14159 gram to gram with the default 2 decimals returns 3.14.
        If UnitIn = UnitOut Then
            result.Value = Value
        Else

            ' Each UnitIn branch has a case for all nine other units, so every pair of defined
            ' members is covered. Every case divides Value by the size of one output unit measured
            ' in the input unit. Divisors above 1 shrink the number and divisors below 1 enlarge
            ' it.
            Select Case UnitIn
                Case Scale.Microgram
                    Select Case UnitOut
                        Case Scale.Milligram
                            ' Dividing a Double with "/" yields a Double in Visual Basic, so 2500
                            ' micrograms to milligrams gives 2.5 rather than a truncated 2.
                            result.Value = Value / 1000
                        Case Scale.Gram
                            result.Value = Value / 1000000
                        Case Scale.Ounce
                            ' The table uses 28.35 g per ounce, 453.6 g per pound, 6350 g per
                            ' stone, 907200 g per US ton and 1016000 g per imperial ton
                            ' throughout. Changing one factor means editing it in every branch
                            ' that uses it.
                            result.Value = Value / 28350000
                        Case Scale.Pound
                            result.Value = Value / 453600000
                        Case Scale.Kilogram
                            result.Value = Value / 1000000000
                        Case Scale.Stone
                            result.Value = Value / 6350000000
                        Case Scale.Tonne
                            result.Value = Value / 1000000000000
                        Case Scale.US_Ton
                            result.Value = Value / 907200000000
                        Case Scale.Imperial_Ton
                            result.Value = Value / 1016000000000
                    End Select

                Case Scale.Milligram
                    Select Case UnitOut
                        Case Scale.Microgram
                            ' Dividing by a fraction multiplies: 5 milligrams / 0.001 gives 5000
                            ' micrograms.
                            result.Value = Value / 0.001
                        Case Scale.Gram
                            result.Value = Value / 1000
                        Case Scale.Ounce
                            result.Value = Value / 28350
                        Case Scale.Pound
                            result.Value = Value / 453600
                        Case Scale.Kilogram
                            result.Value = Value / 1000000
                        Case Scale.Stone
                            result.Value = Value / 6350000
                        Case Scale.Tonne
                            result.Value = Value / 1000000000
                        Case Scale.US_Ton
                            result.Value = Value / 907200000
                        Case Scale.Imperial_Ton
                            result.Value = Value / 1016000000
                    End Select
                Case Scale.Gram
                    Select Case UnitOut
                        Case Scale.Microgram
                            result.Value = Value / 0.000001
                        Case Scale.Milligram
                            result.Value = Value / 0.001
                        Case Scale.Ounce
                            ' 56.7 grams / 28.35 gives 2 ounces.
                            result.Value = Value / 28.35
                        Case Scale.Pound
                            result.Value = Value / 453.6
                        Case Scale.Kilogram
                            result.Value = Value / 1000
                        Case Scale.Stone
                            result.Value = Value / 6350
                        Case Scale.Tonne
                            result.Value = Value / 1000000
                        Case Scale.US_Ton
                            result.Value = Value / 907200
                        Case Scale.Imperial_Ton
                            result.Value = Value / 1016000
                    End Select
                ' Ounce branches write each divisor as the target unit's grams over 28.35, that
                ' is, the target unit in ounces. So 10 ounces to grams is 10 / (1 / 28.35) =
                ' 283.5.
                Case Scale.Ounce
                    Select Case UnitOut
                        Case Scale.Microgram
                            result.Value = Value / (0.000001 / 28.35)
                        Case Scale.Milligram
                            result.Value = Value / (0.001 / 28.35)
                        Case Scale.Gram
                            result.Value = Value / (1 / 28.35)
                        Case Scale.Pound
                            ' 16 and the US ton's 32000 equal 453.6 / 28.35 and 907200 / 28.35
                            ' exactly, so these literal divisors agree with the ratio form used in
                            ' the other cases.
                            result.Value = Value / 16
                        Case Scale.Kilogram
                            result.Value = Value / (1000 / 28.35)
                        Case Scale.Stone
                            result.Value = Value / (6350 / 28.35)
                        Case Scale.Tonne
                            result.Value = Value / (1000000 / 28.35)
                        Case Scale.US_Ton
                            result.Value = Value / 32000
                        Case Scale.Imperial_Ton
                            result.Value = Value / (1016000 / 28.35)
                    End Select
                Case Scale.Pound
                    Select Case UnitOut
                        Case Scale.Microgram
                            result.Value = Value / (0.000001 / 453.6)
                        Case Scale.Milligram
                            result.Value = Value / (0.001 / 453.6)
                        Case Scale.Gram
                            result.Value = Value / (1 / 453.6)
                        Case Scale.Ounce
                            ' 0.0625 is one ounce in pounds (1/16), so 2 pounds / 0.0625 gives 32
                            ' ounces.
                            result.Value = Value / 0.0625
                        Case Scale.Kilogram
                            result.Value = Value / (1000 / 453.6)
                        Case Scale.Stone
                            result.Value = Value / (6350 / 453.6)
                        Case Scale.Tonne
                            result.Value = Value / (1000000 / 453.6)
                        Case Scale.US_Ton
                            result.Value = Value / 2000
                        Case Scale.Imperial_Ton
                            result.Value = Value / (1016000 / 453.6)
                    End Select
                Case Scale.Kilogram
                    Select Case UnitOut
                        Case Scale.Microgram
                            ' Kilogram branches use the target unit expressed in kilograms: 2
                            ' kilograms / 0.001 gives 2000 grams.
                            result.Value = Value / 0.000000001
                        Case Scale.Milligram
                            result.Value = Value / 0.000001
                        Case Scale.Gram
                            result.Value = Value / 0.001
                        Case Scale.Ounce
                            result.Value = Value / 0.02835
                        Case Scale.Pound
                            result.Value = Value / 0.4536
                        Case Scale.Stone
                            ' 63.5 kilograms / 6.35 gives 10 stone.
                            result.Value = Value / 6.35
                        Case Scale.Tonne
                            result.Value = Value / 1000
                        Case Scale.US_Ton
                            result.Value = Value / 907.2
                        Case Scale.Imperial_Ton
                            result.Value = Value / 1016
                    End Select
                Case Scale.Stone

                    ' Stone branches divide by the target unit's grams over 6350, giving the
                    ' target unit in stone.
                    Select Case UnitOut
                        Case Scale.Microgram
                            result.Value = Value / (0.000001 / 6350)
                        Case Scale.Milligram
                            result.Value = Value / (0.001 / 6350)
                        Case Scale.Gram
                            result.Value = Value / (1 / 6350)
                        Case Scale.Ounce
                            result.Value = Value / (28.35 / 6350)
                        Case Scale.Pound
                            result.Value = Value / (453.6 / 6350)
                        Case Scale.Kilogram
                            result.Value = Value / (1000 / 6350)
                        Case Scale.Tonne
                            result.Value = Value / (1000000 / 6350)
                        Case Scale.US_Ton
                            result.Value = Value / (907200 / 6350)
                        Case Scale.Imperial_Ton
                            ' 160 is 1016000 / 6350, the number of stone in one imperial ton, so
                            ' 320 stone gives 2.
                            result.Value = Value / 160
                    End Select

                ' Tonne branches use the target unit expressed in tonnes. 1 tonne / 0.9072 is
                ' about 1.1023, which rounds to 1.1.
                Case Scale.Tonne
                    Select Case UnitOut
                        Case Scale.Microgram
                            result.Value = Value / 0.000000000001
                        Case Scale.Milligram
                            result.Value = Value / 0.000000001
                        Case Scale.Gram
                            result.Value = Value / 0.000001
                        Case Scale.Ounce
                            result.Value = Value / 0.00002835
                        Case Scale.Pound
                            result.Value = Value / 0.0004536
                        Case Scale.Stone
                            result.Value = Value / 0.00635
                        Case Scale.Kilogram
                            result.Value = Value / 0.001
                        Case Scale.US_Ton
                            result.Value = Value / 0.9072
                        Case Scale.Imperial_Ton
                            result.Value = Value / 1.016
                    End Select
                ' US ton branches divide by the target unit's grams over 907200. 1 US ton to
                ' Imperial_Ton is 1 / (1016000 / 907200), about 0.8929, which rounds to 0.89.
                Case Scale.US_Ton
                    Select Case UnitOut
                        Case Scale.Microgram
                            result.Value = Value / (0.000001 / 907200)
                        Case Scale.Milligram
                            result.Value = Value / (0.001 / 907200)
                        Case Scale.Gram
                            result.Value = Value / (1 / 907200)
                        Case Scale.Ounce
                            result.Value = Value / (28.35 / 907200)
                        Case Scale.Pound
                            result.Value = Value / (453.6 / 907200)
                        Case Scale.Stone
                            result.Value = Value / (6350 / 907200)
                        Case Scale.Kilogram
                            result.Value = Value / (1000 / 907200)
                        Case Scale.Tonne
                            result.Value = Value / (1000000 / 907200)
                        Case Scale.Imperial_Ton
                            result.Value = Value / (1016000 / 907200)
                    End Select
                ' Imperial ton branches follow the same pattern with 1016000 grams. 1 imperial ton
                ' to US_Ton is 1 / (907200 / 1016000), about 1.1199, which rounds to 1.12.
                Case Scale.Imperial_Ton
                    Select Case UnitOut
                        Case Scale.Microgram
                            result.Value = Value / (0.000001 / 1016000)
                        Case Scale.Milligram
                            result.Value = Value / (0.001 / 1016000)
                        Case Scale.Gram
                            result.Value = Value / (1 / 1016000)
                        Case Scale.Ounce
                            result.Value = Value / (28.35 / 1016000)
                        Case Scale.Pound
                            result.Value = Value / (453.6 / 1016000)
                        Case Scale.Stone
                            result.Value = Value / (6350 / 1016000)
                        Case Scale.Kilogram
                            result.Value = Value / (1000 / 1016000)
                        Case Scale.Tonne
                            result.Value = Value / (1000000 / 1016000)
                        Case Scale.US_Ton
                            result.Value = Value / (907200 / 1016000)
                    End Select
            End Select
        End If

        'Return result
        result.Size = UnitOut
        ' Math.Round on a Double rounds midpoints to the nearest even digit by default. Decimals
        ' outside 0 to 15 makes it throw ArgumentOutOfRangeException. Very small results collapse
        ' to zero: 1 microgram to kilogram is 1E-09, which rounds to 0 at 2 decimals.
        result.Value = System.Math.Round(result.Value, Decimals)
        ' The rounded number is formatted with the current culture, so the decimal separator in
        ' Display can vary between machines.
        result.Display = $"{result.Value} {ScaleToString(result.Size)}"

        Return result
    End Function

    ''' <summary>
    ''' Detect and convert mass Scale
    ''' </summary>
    ''' <returns>[JaltaNix.SmartTests.ResultOutput]</returns>
    ''' <remarks>
    ''' This function is able to detect and convert the massScale
    ''' </remarks>
    Public Shared Function DetectScale(Value As UInt64) As JaltaNix.SmartTests.ResultOutput

        ' Value is a whole number, so rounding it to 2 places leaves it unchanged. The number is
        ' stored as given; DetectScale only picks a label and does not convert anything.
        Dim result As New JaltaNix.SmartTests.ResultOutput With {.Value = System.Math.Round(Value, 2)}
        ' Select Case True runs the first case whose condition is True. The bounds repeat the inch
        ' through mile Range fields as literals, so editing those fields does not change
        ' detection.
        Select Case True
            ' UInt64 cannot be negative, so this case covers 0 to 143.
            Case Value <= 143
                result.Size = 0
            Case Value >= 144 And Value <= 1295
                result.Size = 1
            ' Size holds the Scale member whose value equals the index, so 1300 lands here with
            ' index 2 and displays as "1300 Gram".
            Case Value >= 1296 And Value <= 1549
                result.Size = 2
            Case Value >= 1550 And Value <= 6272638
                result.Size = 3
            Case Value >= 6272639 And Value <= 15500028
                result.Size = 4
            Case Value >= 15500029 And Value <= 1550002975
                result.Size = 5
            Case Value >= 1550002976 And Value <= 4014489277
                result.Size = 6
            ' Everything from 4014489278 up to the UInt64 maximum gets index 7, the value of
            ' Scale.Tonne. Indices 8 and 9 are never produced.
            Case Value >= 4014489278
                result.Size = 7
        End Select

        ' Display combines the unchanged number with the label that ScaleToString gives for the
        ' index chosen above.
        result.Display = $"{System.Math.Round(result.Value, 2)} {ScaleToString(result.Size)}"

        Return result

    End Function

    ''' <summary>
    ''' Convert the Scale to string
    ''' </summary>
    ''' <returns>[String]</returns>
    Public Shared Function ScaleToString(Value As Scale) As String
        ' ret stays empty when Value matches no listed member, such as an integer cast outside 0
        ' to 9.
        Dim ret As String = ""
        ' The labels need not match the member names: Tonne displays as "Ton" and US_Ton as "Us
        ' Ton".
        Select Case Value
            Case Scale.Imperial_Ton
                ret = "Imperial Ton"
            Case Scale.Microgram
                ret = "Microgram"
            Case Scale.Milligram
                ret = "Milligram"
            Case Scale.Gram
                ret = "Gram"
            Case Scale.Ounce
                ret = "Ounce"
            Case Scale.Pound
                ret = "Pount"
            Case Scale.Kilogram
                ret = "Kilogram"
            Case Scale.Stone
                ret = "Stone"
            Case Scale.Tonne
                ret = "Ton"
            Case Scale.US_Ton
                ret = "Us Ton"
        End Select
        Return ret
    End Function

End Class
