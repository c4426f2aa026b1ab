' Converts a Double amount between twelve time units, and labels a bare whole number with a unit,
' returning each result as a ResultOutput holding a rounded Value, a unit in Size and a "value
' unit" Display string. Convert picks a fixed literal factor for the source and target pair
' through two nested If chains, then rounds and formats. DetectScale does no arithmetic; it only
' chooses a unit label from hard-coded numeric bands. Both routes end in ScaleToString, which
' turns the unit into its Scale member name, and since every member is Shared and keeps nothing
' between calls, no call order is needed.
Imports JaltaNix.SmartTests

''' <summary>
''' Represents various units of Time measurements.
''' </summary>
Public Class Time
    ''' <summary>
    ''' Units of Time measurement: Nanosecond, Microsecond, Millisecond, Second, Minute, Hour, Day, Week, Month, Year, Decade, Century.
    ''' </summary>
    Enum Scale
        ''' <summary>
        ''' Members take the implicit values 0 through 11 in this order. DetectScale writes bare
        ''' numbers 0 to 7 into Size, and ScaleToString turns those back into these names, so
        ''' reordering or inserting members changes the labels DetectScale produces.
        ''' </summary>
        Nanosecond
        Microsecond
        Millisecond
        Second
        Minute
        Hour
        Day
        Week
        Month
        Year
        Decade
        Century
    End Enum

    ''' <summary>
    ''' Fields declared with Dim in a Structure are Public, so callers read RangeFrom and RangeTo
    ''' directly. The shared instances below chain so that each RangeFrom is the previous RangeTo
    ''' plus one (143 then 144), which makes both bounds inclusive with no gaps.
    ''' </summary>
    Structure Range
        Dim RangeFrom As ULong
        Dim RangeTo As ULong
    End Structure

    ''' <summary>
    ''' These bounds repeat the thresholds tested in DetectScale, but DetectScale compares against
    ''' its own literals rather than these fields, so a change to one set has to be copied to the
    ''' other by hand.
    ''' </summary>
    Public Shared inch As New Range With {.RangeFrom = 0, .RangeTo = 143}
    Public Shared foot As New Range With {.RangeFrom = 144, .RangeTo = 1295}
    Public Shared yard As New Range With {.RangeFrom = 1296, .RangeTo = 1549}
    Public Shared meter As New Range With {.RangeFrom = 1550, .RangeTo = 6272638}
    Public Shared acre As New Range With {.RangeFrom = 6272639, .RangeTo = 15500028}
    Public Shared hectare As New Range With {.RangeFrom = 15500029, .RangeTo = 1550002975}
    Public Shared kilometer As New Range With {.RangeFrom = 1550002976, .RangeTo = 4014489277}
    ''' <summary>
    ''' DetectScale's last band has no upper limit, while this range stops at 9999999999.
    ''' </summary>
    Public Shared mile As New Range With {.RangeFrom = 4014489278, .RangeTo = 9999999999}

    ''' <summary>
    ''' Convert between Time measurement types.
    ''' </summary>
    ''' <param name="Value">Time Value to be converted.</param>
    ''' <param name="UnitIn"> Enumeration of the formal Time Scale to convert from.</param>
    ''' <param name="UnitOut"> Enumeration of the formal Time Scale to convert to.</param>
    ''' <param name="Decimals"> Round the decimal output, default is 2 places past the decimal point. </param>
    ''' <returns> ResultOutput object. </returns>
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As ResultOutput
        ' The defaults matter: if UnitIn or UnitOut is a number outside the twelve named members
        ' and the two differ, no branch below matches and Value stays 0.0. For example, Convert(5,
        ' CType(12, Scale), Scale.Hour) returns Display "0 Hour".
        Dim roTmp As New ResultOutput
        With roTmp
            .Display = ""
            .Size = UnitOut
            .Value = 0.0
        End With

        ' Equal units skip the factor tables, but the result is still rounded below, so
        ' Convert(1.239, Second, Second) yields 1.24.
        If UnitIn = UnitOut Then
            roTmp.Value = Value
        Else

            ' Each source-unit block handles all eleven other target units with its own literal
            ' factor. Within those literals a week is 7 days, a month is 730 hours (43800 minutes,
            ' about 30.417 days), a decade is 10 years and a century is 100 years.
            If UnitIn = Scale.Nanosecond Then
                If UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value / 1000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value / 1000000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value / 1000000000.0

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value / 60000000000.0

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value / 3600000000000.0

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value / 86400000000000.0

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value / 604800000000000.0

                ElseIf UnitOut = Scale.Month Then
                    ' 2628000000000000 ns is 2628000 seconds, which is the 730-hour month used by
                    ' the Hour and Minute rows.
                    roTmp.Value = Value / 2628000000000000.0

                ElseIf UnitOut = Scale.Year Then
                    ' Value is already a Double before dividing. Above 2^53 the low digits are
                    ' no longer exact, which is far below anything the 2 default decimals show.
                    roTmp.Value = Value / 31540000000000000.0

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 315400000000000000.0

                ElseIf UnitOut = Scale.Century Then
                    ' Decade and Century divisors are the Year divisor in this row times 10 and
                    ' 100, so the three stay consistent only while edited together.
                    roTmp.Value = Value / 3154000000000000000.0

                End If

            ElseIf UnitIn = Scale.Microsecond Then
                ' Every Microsecond target is reached by one multiply or divide by a power-of-ten
                ' multiple of the matching Second factor divided by 1000000.
                If UnitOut = Scale.Nanosecond Then
                    ' Value * 1000 is Double arithmetic, not ULong. Even under Visual Basic's default
                    ' overflow checking, a Value above 18446744073709551 throws no OverflowException.
                    ' Every factor written without ".0" in the branches below behaves the same
                    ' way.
                    roTmp.Value = Value * 1000

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value / 1000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value / 1000000.0

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value / 60000000.0

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value / 3600000000.0

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value / 86400000000.0

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value / 604800000000.0

                ElseIf UnitOut = Scale.Month Then
                    roTmp.Value = Value / 2628000000000.0

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value / 31540000000000.0

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 315400000000000.0

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 3154000000000000.0

                End If

            ElseIf UnitIn = Scale.Millisecond Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 1000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 1000

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value / 1000.0

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value / 60000.0

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value / 3600000.0

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value / 86400000.0

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value / 604800000.0

                ElseIf UnitOut = Scale.Month Then
                    roTmp.Value = Value / 2628000000.0

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value / 31540000000.0

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 315400000000.0

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 3154000000000.0

                End If

            ElseIf UnitIn = Scale.Second Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 1000000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 1000

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 1000000.0

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value / 60.0

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value / 3600.0

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value / 86400.0

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value / 604800.0

                ElseIf UnitOut = Scale.Month Then
                    roTmp.Value = Value / 2628000.0

                ElseIf UnitOut = Scale.Year Then
                    ' Each pair carries its own literal, so a direct conversion need not match one
                    ' routed through another unit. The second-based rows use 31540000 seconds per
                    ' year, while the Day, Hour and Minute rows use 365 days, so 1 Year gives
                    ' 31540000 seconds but 365 Day gives 31536000.
                    roTmp.Value = Value / 31540000.0

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 315400000.0

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 3154000000.0

                End If

            ElseIf UnitIn = Scale.Minute Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 60000000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 60000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 60000

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value * 60

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value / 60.0

                ElseIf UnitOut = Scale.Day Then
                    ' In Visual Basic, / is floating-point division even with an integer literal
                    ' on the right, so Convert(720, Minute, Day) gives 0.5 rather than a truncated
                    ' 0.
                    roTmp.Value = Value / 1440

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value / 10080

                ElseIf UnitOut = Scale.Month Then
                    roTmp.Value = Value / 43800

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value / 525600

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 5256000

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 52560000

                End If

            ElseIf UnitIn = Scale.Hour Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 3600000000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 3600000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 3600000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value * 3600

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value * 60

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value / 24.0

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value / 168.0

                ElseIf UnitOut = Scale.Month Then
                    ' 730 hours per month times 12 gives 8760, the hours-per-year divisor two
                    ' branches below, so Month and Year agree within this row.
                    roTmp.Value = Value / 730.0

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value / 8760.0

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 87600.0

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 876000.0

                End If

            ElseIf UnitIn = Scale.Day Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 86400000000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 86400000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 86400000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value * 86400

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value * 1440

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value * 24

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value / 7.0

                ElseIf UnitOut = Scale.Month Then
                    ' 30.417 is 730 hours divided by 24, rounded to three places. For example, 45
                    ' days / 30.417 = 1.4794, which rounds to 1.48.
                    roTmp.Value = Value / 30.417

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value / 365.0

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 3650.0

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 36500.0

                End If

            ElseIf UnitIn = Scale.Week Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 604800000000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 604800000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 604800000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value * 604800

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value * 10080

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value * 168

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value * 7

                ElseIf UnitOut = Scale.Month Then
                    ' 4.345 and 52.143 are rounded weeks per month and per year. For example, 10
                    ' weeks / 4.345 = 2.3015, which rounds to 2.3 and shows as "2.3 Month".
                    roTmp.Value = Value / 4.345

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value / 52.143

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 521.0

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 5214.0

                End If

            ElseIf UnitIn = Scale.Month Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 2628000000000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 2628000000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 2628000000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value * 2628000.0

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value * 43800

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value * 730

                ElseIf UnitOut = Scale.Day Then
                    ' The reverse of the Day-to-Month divisor: 2 months * 30.417 = 60.834, which
                    ' rounds to 60.83 days.
                    roTmp.Value = Value * 30.417

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value * 4.345

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value / 12.0

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 120.0

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 1200.0

                End If

            ElseIf UnitIn = Scale.Year Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 31540000000000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 31540000000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 31540000000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value * 31540000.0

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value * 525600

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value * 8760

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value * 365

                ElseIf UnitOut = Scale.Week Then
                    ' Multiplies by the same 52.143 that the Week-to-Year branch divides by, so a
                    ' year-week round trip returns the starting value before rounding.
                    roTmp.Value = Value * 52.143

                ElseIf UnitOut = Scale.Month Then
                    roTmp.Value = Value * 12

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value / 10.0

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 100.0

                End If

            ElseIf UnitIn = Scale.Decade Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 315400000000000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 315400000000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 315400000000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value * 315400000.0

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value * 5256000.0

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value * 87600

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value * 3650

                ElseIf UnitOut = Scale.Week Then
                    ' Decade and Century to Week use 521.43 and 5214.3, while the Week-to-Decade
                    ' and Week-to-Century branches divide by 521.0 and 5214.0.
                    roTmp.Value = Value * 521.43

                ElseIf UnitOut = Scale.Month Then
                    roTmp.Value = Value * 120

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value * 10

                ElseIf UnitOut = Scale.Century Then
                    roTmp.Value = Value / 10.0

                End If

            ElseIf UnitIn = Scale.Century Then
                If UnitOut = Scale.Nanosecond Then
                    roTmp.Value = Value * 3154000000000000000.0

                ElseIf UnitOut = Scale.Microsecond Then
                    roTmp.Value = Value * 3154000000000000.0

                ElseIf UnitOut = Scale.Millisecond Then
                    roTmp.Value = Value * 3154000000000.0

                ElseIf UnitOut = Scale.Second Then
                    roTmp.Value = Value * 3154000000.0

                ElseIf UnitOut = Scale.Minute Then
                    roTmp.Value = Value * 52560000.0

                ElseIf UnitOut = Scale.Hour Then
                    roTmp.Value = Value * 876000

                ElseIf UnitOut = Scale.Day Then
                    roTmp.Value = Value * 36500

                ElseIf UnitOut = Scale.Week Then
                    roTmp.Value = Value * 5214.3

                ElseIf UnitOut = Scale.Month Then
                    roTmp.Value = Value * 1200

                ElseIf UnitOut = Scale.Year Then
                    roTmp.Value = Value * 100

                ElseIf UnitOut = Scale.Decade Then
                    roTmp.Value = Value * 10

                End If

            End If
        End If

        ' Size is set again from UnitOut just before Display reads it, whichever branch ran.
        roTmp.Size = UnitOut
        ' Math.Round(Double, Integer) rounds half to even and throws ArgumentOutOfRangeException
        ' when Decimals is outside 0 to 15. Small results can vanish: Convert(1, Second, Year) is
        ' about 3.17E-08, which becomes 0, giving "0 Year".
        roTmp.Value = System.Math.Round(roTmp.Value, Decimals)
        ' String.Format without a provider uses the current culture, so a comma-decimal culture
        ' shows "1,5 Hour". Large Doubles use exponent notation, so Convert(1, Century,
        ' Nanosecond) shows "3.154E+18 Nanosecond".
        roTmp.Display = String.Format("{0} {1}",
                                      roTmp.Value,
                                      Time.ScaleToString(roTmp.Size))

        Return roTmp
    End Function

    ''' <summary>
    ''' When a Time type is unknown, this function will detect the Time scale and form a ResultOutput.
    ''' </summary>
    ''' <param name="Value">Time Value to be converted to formal display.</param>
    ''' <returns>ResultOutput object. </returns>
    Public Shared Function DetectScale(Value As ULong) As ResultOutput
        ' Value is only labelled, never scaled: DetectScale(1000) falls in the 1296-and-below
        ' bands at Size 2 and displays "1000 Millisecond", not a converted amount.
        Dim ro As New ResultOutput
        ' A ULong has no fractional digits, so this rounding leaves the number as it was.
        ro.Value = System.Math.Round(Value, 2)

        ' Select Case True tests the cases from the top and stops at the first that is True.
        ' Because the bands are contiguous, exactly one applies to any ULong.
        Select Case True
            ' A ULong cannot be negative, so this band covers 0 through 143. Size 0 becomes
            ' Nanosecond when passed to ScaleToString.
            Case Value <= 143 : ro.Size = 0
            Case Value >= 144 And Value <= 1295 : ro.Size = 1
            Case Value >= 1296 And Value <= 1549 : ro.Size = 2
            Case Value >= 1550 And Value <= 6272638 : ro.Size = 3
            Case Value >= 6272639 And Value <= 15500028 : ro.Size = 4
            Case Value >= 15500029 And Value <= 1550002975 : ro.Size = 5
            Case Value >= 1550002976 And Value <= 4014489277 : ro.Size = 6
            ' Open-ended, so every value from 4014489278 up to ULong.MaxValue gets Size 7, which
            ' ScaleToString names Week. Bands therefore reach Size 0 to 7 only, and Month through
            ' Century never come from DetectScale.
            Case Value >= 4014489278 : ro.Size = 7
        End Select

        ' ro.Size is converted to Time.Scale for ScaleToString, so the numeric band index picks
        ' the Scale member with that value, e.g. 200 gives "200 Microsecond".
        ro.Display = String.Format("{0} {1}", System.Math.Round(ro.Value, 2), Time.ScaleToString(ro.Size))

        Return ro
    End Function

    ''' <summary>
    ''' Convert Time Scale to String.
    ''' </summary>
    ''' <param name="Value">Time.Scale object. </param>
    ''' <returns>String object. </returns>
    Public Shared Function ScaleToString(Value As Time.Scale) As String
        ' Enum.ToString returns the member name for a defined value, and the plain digits for an
        ' undefined one, so CType(12, Scale) yields "12".
        Return Value.ToString
    End Function
End Class
