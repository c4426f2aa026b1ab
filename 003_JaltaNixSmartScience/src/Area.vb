''' <summary>
''' Area conversions for Double inputs using fixed, rounded factors, plus a pick of unit by
''' magnitude.
''' </summary>
Public Class Area

    ''' <summary>
    ''' Ascending ULong bands, one per Scale value, that meet end to end, with each RangeFrom one
    ''' more than the previous RangeTo. Each lower bound sits at or near the number Convert divides
    ''' an inch value by for that unit; for example, foot starts at 144. DetectScale repeats these
    ''' bounds as literals and does not read these fields, so editing a band here does not change
    ''' detection.
    ''' </summary>
    Public Shared inch As New Range With {.RangeFrom = 0UL, .RangeTo = 143UL} '+-
    Public Shared foot As New Range With {.RangeFrom = 144UL, .RangeTo = 1295UL} '+-
    Public Shared yard As New Range With {.RangeFrom = 1296UL, .RangeTo = 1549UL} '+-
    Public Shared meter As New Range With {.RangeFrom = 1550UL, .RangeTo = 6272638UL} '+-
    Public Shared acre As New Range With {.RangeFrom = 6272639UL, .RangeTo = 15500028UL} '+-
    Public Shared hectare As New Range With {.RangeFrom = 15500029UL, .RangeTo = 1550002975UL} '+-
    Public Shared kilometer As New Range With {.RangeFrom = 1550002976UL, .RangeTo = 4014489277UL} '+
    ''' <summary>
    ''' This RangeTo is not enforced anywhere shown, because DetectScale treats every value from
    ''' 4014489278 upward as mile.
    ''' </summary>
    Public Shared mile As New Range With {.RangeFrom = 4014489278UL, .RangeTo = 9999999999UL} '+


    ''' <summary>
    ''' Converts using one hard-coded factor per ordered pair of units. The outer If picks the input
    ''' unit and the inner one picks the output unit. Each pair's factor is a divisor in one
    ''' direction and a multiplier in the other: inch to foot divides by 144, and foot to inch
    ''' multiplies by 144. The result is then rounded to Decimals places and labelled with the
    ''' output unit's name.
    ''' </summary>
    Public Shared Function Convert(Value As Double,
                               UnitIn As Scale, UnitOut As Scale,
                               Optional Decimals As Integer = 2) As SmartTests.ResultOutput

        ' Value starts at 0, so a Scale outside the eight enum members on either side matches no
        ' branch and comes back as 0 with that unit's label.
        Dim result As New SmartTests.ResultOutput With {.Display = "", .Size = UnitOut, .Value = 0}
        ' Equal units skip the factor table and are only rounded; for example, 3.14159 meter to
        ' meter with the default Decimals gives 3.14.
        If UnitIn = UnitOut Then
            result.Value = Value
        Else

            'inch -> (***) | INCH -> ***
            If UnitIn = Scale.inch Then
                If UnitOut = Scale.foot Then
                    ' Example: 288 square inch / 144 = 2 square foot.
                    result.Value = Value / 144
                ElseIf UnitOut = Scale.yard Then
                    result.Value = Value / 1296
                ElseIf UnitOut = Scale.meter Then
                    result.Value = Value / 1550
                ElseIf UnitOut = Scale.acre Then
                    result.Value = Value / 6273000
                ElseIf UnitOut = Scale.hectare Then
                    result.Value = Value / 15500000
                ElseIf UnitOut = Scale.kilometer Then
                    ' Tiny results can vanish in the final rounding: 1 inch to kilometer is about
                    ' 6.45e-10, which rounds to 0 at two decimals.
                    result.Value = Value / 1550000000
                ElseIf UnitOut = Scale.mile Then
                    result.Value = Value / 4014000000
                End If
                'foot -> (***) | FOOT -> ***
            ElseIf UnitIn = Scale.foot Then
                If UnitOut = Scale.inch Then
                    ' A Double times an Integer stays a Double, so large inputs don't wrap
                    ' around.
                    result.Value = Value * 144
                ElseIf UnitOut = Scale.yard Then
                    result.Value = Value / 9
                ElseIf UnitOut = Scale.meter Then
                    ' Non-integer factor: 21.528 / 10.764 = 2 meter.
                    result.Value = Value / 10.764
                ElseIf UnitOut = Scale.acre Then
                    result.Value = Value / 43560
                ElseIf UnitOut = Scale.hectare Then
                    result.Value = Value / 107639
                ElseIf UnitOut = Scale.kilometer Then
                    result.Value = Value / 10760000
                ElseIf UnitOut = Scale.mile Then
                    result.Value = Value / 27880000
                End If
                'yard -> (***) | YARD -> ***
            ElseIf UnitIn = Scale.yard Then
                If UnitOut = Scale.inch Then
                    result.Value = Value * 1296
                ElseIf UnitOut = Scale.foot Then
                    result.Value = Value * 9
                ElseIf UnitOut = Scale.meter Then
                    ' Example: 2.392 / 1.196 = 2 meter.
                    result.Value = Value / 1.196
                ElseIf UnitOut = Scale.acre Then
                    result.Value = Value / 4840
                ElseIf UnitOut = Scale.hectare Then
                    result.Value = Value / 11960
                ElseIf UnitOut = Scale.kilometer Then
                    result.Value = Value / 1196000
                ElseIf UnitOut = Scale.mile Then
                    result.Value = Value / 3098000
                End If
                'meter -> (***) | METER -> ***
            ElseIf UnitIn = Scale.meter Then
                If UnitOut = Scale.inch Then
                    result.Value = Value * 1550
                ElseIf UnitOut = Scale.foot Then
                    result.Value = Value * 10.764
                ElseIf UnitOut = Scale.yard Then
                    result.Value = Value * 1.196
                ElseIf UnitOut = Scale.acre Then
                    ' Example: 8094 / 4047 = 2 acre.
                    result.Value = Value / 4047
                ElseIf UnitOut = Scale.hectare Then
                    result.Value = Value / 10000
                ElseIf UnitOut = Scale.kilometer Then
                    result.Value = Value / 1000000
                ElseIf UnitOut = Scale.mile Then
                    result.Value = Value / 2590000
                End If
                'acre -> (***) | ACRE -> ***
            ElseIf UnitIn = Scale.acre Then
                If UnitOut = Scale.inch Then
                    result.Value = Value * 6273000.0
                ElseIf UnitOut = Scale.foot Then
                    result.Value = Value * 43560
                ElseIf UnitOut = Scale.meter Then
                    result.Value = Value * 4047
                ElseIf UnitOut = Scale.yard Then
                    result.Value = Value * 4840
                ElseIf UnitOut = Scale.hectare Then
                    ' Example: 4.942 / 2.471 = 2 hectare.
                    result.Value = Value / 2.471
                ElseIf UnitOut = Scale.kilometer Then
                    result.Value = Value / 247
                ElseIf UnitOut = Scale.mile Then
                    result.Value = Value / 640
                End If
                'hectare -> (***) | HECTARE -> ***
            ElseIf UnitIn = Scale.hectare Then
                If UnitOut = Scale.inch Then
                    result.Value = Value * 15500000.0
                ElseIf UnitOut = Scale.foot Then
                    result.Value = Value * 107639
                ElseIf UnitOut = Scale.yard Then
                    result.Value = Value * 11960
                ElseIf UnitOut = Scale.meter Then
                    result.Value = Value * 10000
                ElseIf UnitOut = Scale.acre Then
                    result.Value = Value * 2.471
                ElseIf UnitOut = Scale.kilometer Then
                    result.Value = Value / 100
                ElseIf UnitOut = Scale.mile Then
                    result.Value = Value / 259
                End If
                'kilometer -> (***) | KILOMETER -> ***
            ElseIf UnitIn = Scale.kilometer Then
                If UnitOut = Scale.inch Then
                    result.Value = Value * 1550000000.0
                ElseIf UnitOut = Scale.foot Then
                    result.Value = Value * 10760000.0
                ElseIf UnitOut = Scale.yard Then
                    result.Value = Value * 1196000.0
                ElseIf UnitOut = Scale.meter Then
                    result.Value = Value * 1000000.0
                ElseIf UnitOut = Scale.acre Then
                    result.Value = Value * 247
                ElseIf UnitOut = Scale.hectare Then
                    result.Value = Value * 100
                ElseIf UnitOut = Scale.mile Then
                    ' Example: 5.18 / 2.59 = 2 mile, and the mile branch below multiplies by the
                    ' same 2.59 to go back.
                    result.Value = Value / 2.59
                End If
                'mile -> (***) | MILE -> ***
            ElseIf UnitIn = Scale.mile Then
                If UnitOut = Scale.inch Then
                    result.Value = Value * 4014000000.0
                ElseIf UnitOut = Scale.foot Then
                    result.Value = Value * 27880000.0
                ElseIf UnitOut = Scale.yard Then
                    result.Value = Value * 3098000.0
                ElseIf UnitOut = Scale.meter Then
                    result.Value = Value * 2590000.0
                ElseIf UnitOut = Scale.acre Then
                    result.Value = Value * 640
                ElseIf UnitOut = Scale.hectare Then
                    result.Value = Value * 259
                ElseIf UnitOut = Scale.kilometer Then
                    result.Value = Value * 2.59
                End If
            End If

        End If
        result.Size = UnitOut
        ' Rounding happens once, after the conversion, and a negative Decimals makes Math.Round
        ' throw ArgumentOutOfRangeException. Round trips can drift: 1 foot to meter gives 0.0929,
        ' which rounds to 0.09, and converting back gives 0.09 × 10.764 = 0.96876, which rounds to
        ' 0.97.
        result.Value = System.Math.Round(result.Value, Decimals)
        ' Display uses the already rounded value, formatted by the current culture, followed by
        ' the unit label; for example, 2 in foot gives "2 square foot".
        result.Display = String.Format("{0} {1}", result.Value, ScaleToString(result.Size))
        Return result
    End Function

    ''' <summary>
    ''' Picks a unit label from the size of a whole number without converting it: the number stays
    ''' as given and only Size changes. For example, 200 lies in 144..1295, so Size is foot and
    ''' Display reads "200 square foot".
    ''' </summary>
    Public Shared Function DetectScale(Value As ULong) As SmartTests.ResultOutput
        Dim result As New SmartTests.ResultOutput
        ' CDec holds any ULong exactly, and rounding a whole number to two places leaves it
        ' unchanged.
        result.Value = System.Math.Round(CDec(Value), 2)

        ' Select Case True runs the first Case whose expression is True. The bands start at 0 and
        ' run without gaps, so every ULong lands in exactly one band and Size is always set.
        Select Case True
            Case Value <= 143
                result.Size = Scale.inch
            Case Value >= 144 And Value <= 1295
                result.Size = Scale.foot
            Case Value >= 1296 And Value <= 1549
                result.Size = Scale.yard
            Case Value >= 1550 And Value <= 6272638
                result.Size = Scale.meter
            Case Value >= 6272639 And Value <= 15500028
                result.Size = Scale.acre

            Case Value >= 15500029 And Value <= 1550002975
                result.Size = Scale.hectare
            Case Value >= 1550002976 And Value <= 4014489277L
                result.Size = Scale.kilometer
            ' There is no upper limit here, so values above mile.RangeTo still map to mile.
            Case Value >= 4014489278L
                result.Size = Scale.mile
        End Select
        result.Display = String.Format("{0} {1}", System.Math.Round(result.Value, 2), ScaleToString(result.Size))
        Return result
    End Function
    ''' <summary>
    ''' Turns a Scale into the label that Convert and DetectScale append to Display; a value outside
    ''' the eight members returns "".
    ''' </summary>
    Public Shared Function ScaleToString(Value As Scale) As String

        Dim result As String = ""

        Select Case Value
            Case Scale.inch
                result = "square inch"
            Case Scale.foot
                result = "square foot"
            Case Scale.yard
                result = "square yard"
            Case Scale.meter
                result = "square meter"
            Case Scale.acre
                result = "square acre"

            Case Scale.hectare
                result = "square hectare"
            Case Scale.kilometer
                result = "square kilometer"
            Case Scale.mile
                result = "square mile"
        End Select

        Return result
    End Function

    ''' <summary>
    ''' A pair of ULong bounds, both inclusive in the way DetectScale tests them; Dim fields in a
    ''' Structure are Public.
    ''' </summary>
    Public Structure Range
        Dim RangeFrom As ULong
        Dim RangeTo As ULong
    End Structure
    ''' <summary>
    ''' Members are numbered 0 to 7 in declaration order. UnitConverter passes Integer unit indices
    ''' into Area.Convert and caps them at 7, so this order decides which unit each index means.
    ''' </summary>
    Public Enum Scale
        inch
        foot
        yard
        meter
        acre
        hectare
        kilometer
        mile
    End Enum


End Class
