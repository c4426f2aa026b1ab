' Convert links two kinds of unit. The two miles-per-gallon units and Kilometer_per_Litre are
' distance per volume and scale into each other by a fixed factor, while Litre_per_100_kilometres
' is volume per distance and is reached by dividing a constant by the value. DetectScale labels a
' whole number with a unit by its size alone and keeps the number as given. Both fill a new
' ResultOutput, build Display through ScaleToString and change no shared state.
Imports JaltaNix.SmartTests

''' <summary>
''' Converts fuel-economy values between the units in Scale and picks a display unit
''' for a raw value.
''' </summary>
Public Class Fuel_Economy

    Public Enum Scale
        Imperial_Miles_per_Gallon
        US_Miles_per_Gallon
        Kilometer_per_Litre
        Litre_per_100_kilometres
    End Enum

    Public Structure Range
        Public RangeFrom As ULong
        Public RangeTo As ULong
    End Structure

    Public Shared Imperial_Miles_per_Gallon As New Range With {.RangeFrom = 0, .RangeTo = 1}
    Public Shared US_Miles_per_Gallon As New Range With {.RangeFrom = 1, .RangeTo = 3}
    Public Shared Kilometer_per_Litre As New Range With {.RangeFrom = 3, .RangeTo = 282}
    Public Shared Litre_per_100_kilometres As New Range With {.RangeFrom = 283, .RangeTo = 99999999}

    ''' <summary>
    ''' Value is Double, so fractional and negative inputs are accepted. Division yields Double, and
    ''' the fraction survives until Math.Round with Decimals. A negative Decimals throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Shared Function Convert(ByVal Value As Double, ByVal UnitIn As Scale, ByVal UnitOut As Scale, Optional ByVal Decimals As Integer = 2) As ResultOutput
        Dim ConversionResult As New ResultOutput With {.Display = "", .Size = UnitOut, .Value = 0}

        If UnitIn = UnitOut Then
            ' Equal units skip the table and are only rounded and labelled.
            ConversionResult.Value = Value
        Else

            Select Case UnitIn
                Case Scale.Imperial_Miles_per_Gallon
                    Select Case UnitOut
                        ' The reverse divisor 0.832639467110741 is 1/1.201, so 12.01 Imperial mpg
                        ' gives 10 US mpg, and 10 US mpg gives back 12.01.
                        Case Scale.US_Miles_per_Gallon : ConversionResult.Value = Value / 1.201
                        Case Scale.Kilometer_per_Litre : ConversionResult.Value = Value * 0.353982300884956
                        ' The same constant appears in the opposite direction, so this conversion
                        ' is its own inverse: 10 Imperial mpg gives 282.481 / 10 = 28.2481,
                        ' rounded to 28.25 L/100 km, and 28.2481 gives back 10. A Value of 0 gives
                        ' positive Infinity, since Double division does not throw, and Math.Round
                        ' returns it unchanged.
                        Case Scale.Litre_per_100_kilometres : ConversionResult.Value = 282.481 / Value
                    End Select

                Case Scale.US_Miles_per_Gallon
                    Select Case UnitOut
                        Case Scale.Imperial_Miles_per_Gallon : ConversionResult.Value = Value / 0.832639467110741
                        Case Scale.Kilometer_per_Litre : ConversionResult.Value = Value / 2.352
                        ' Example: 30 US mpg gives 235.215 / 30 = 7.8405, which rounds to 7.84.
                        Case Scale.Litre_per_100_kilometres : ConversionResult.Value = 235.215 / Value
                    End Select

                Case Scale.Kilometer_per_Litre
                    Select Case UnitOut
                        Case Scale.Imperial_Miles_per_Gallon : ConversionResult.Value = Value / 0.353982300884956
                        Case Scale.US_Miles_per_Gallon : ConversionResult.Value = Value * 2.352
                        ' Example: 20 km per litre gives 100 / 20 = 5 L/100 km, and 5 gives back
                        ' 20 through the same formula.
                        Case Scale.Litre_per_100_kilometres : ConversionResult.Value = 100 / Value
                    End Select

                Case Scale.Litre_per_100_kilometres
                    Select Case UnitOut
                        Case Scale.Imperial_Miles_per_Gallon : ConversionResult.Value = 282.481 / Value
                        Case Scale.US_Miles_per_Gallon : ConversionResult.Value = 235.215 / Value
                        Case Scale.Kilometer_per_Litre : ConversionResult.Value = (100 / Value)
                    End Select

            End Select
        End If
        ConversionResult.Size = UnitOut
        ConversionResult.Value = System.Math.Round(ConversionResult.Value, Decimals)
        ConversionResult.Display = String.Format("{0} {1}", ConversionResult.Value, Fuel_Economy.ScaleToString(ConversionResult.Size))
        Return ConversionResult
    End Function

    ''' <summary>
    ''' Value keeps the given number and only Size is chosen: 1 is labelled Imperial, 2 is US, 50 is
    ''' Kilometer per Litre and 1000 is Litre per 100 kilometers.
    ''' </summary>
    Public Shared Function DetectScale(ByVal Value As ULong) As ResultOutput
        Dim ConversionResult As New ResultOutput() With {.Value = System.Math.Round(Value, 2)}

        Select Case Value
            Case Is <= 1.2 : ConversionResult.Size = Scale.Imperial_Miles_per_Gallon
            Case 1.201 To 2.824 : ConversionResult.Size = Scale.US_Miles_per_Gallon
            Case 2.825 To 282.48 : ConversionResult.Size = Scale.Kilometer_per_Litre
            Case Is >= 283.48 : ConversionResult.Size = Scale.Litre_per_100_kilometres
        End Select
        ConversionResult.Display = String.Format("{0} {1}", System.Math.Round(ConversionResult.Value, 2), Fuel_Economy.ScaleToString(ConversionResult.Size))
        Return ConversionResult
    End Function

    ''' <summary>
    ''' Only the Imperial label names its gallon. US_Miles_per_Gallon shows plain Miles per Gallon.
    ''' </summary>
    Public Shared Function ScaleToString(ByVal Value As Scale) As String
        Dim ScaleStr As String = ""
        Select Case Value
            Case Scale.Imperial_Miles_per_Gallon : ScaleStr = "Miles per Gallon (Imperial)"
            Case Scale.US_Miles_per_Gallon : ScaleStr = "Miles per Gallon"
            Case Scale.Kilometer_per_Litre : ScaleStr = "Kilometer per Litre"
            Case Scale.Litre_per_100_kilometres : ScaleStr = "Litre per 100 kilometers"
        End Select

        Return ScaleStr
    End Function

End Class
