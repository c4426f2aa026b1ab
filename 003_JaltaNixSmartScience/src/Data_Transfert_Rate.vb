' Converts data transfer rates between thirteen units and labels each result with a "per second"
' unit name. Convert looks up a fixed factor for each pair of input and output unit, multiplies or
' divides by it, then rounds the result and builds the display string through ScaleToString.
' DetectScale picks a unit for a raw whole number by comparing it against hard-coded numeric
' bands, without rescaling the number. Both public functions return a ResultOutput filled with a
' value, a Scale and a display text, and both call ScaleToString for the text. All members are
' Shared and keep no state between calls apart from the shared Range fields.
Imports JaltaNix.SmartTests
''' <summary>
''' Holds only Shared members, so callers use it through the class name and never need an instance.
''' </summary>
Public Class Data_Transfert_Rate
    ''' <summary>
    ''' Inclusive pair of bounds; the shared fields below fill one in for each band, so that RangeTo
    ''' of one band is one less than RangeFrom of the next.
    ''' </summary>
    Public Structure Range
        Dim RangeFrom As ULong
        Dim RangeTo As ULong
    End Structure
    ''' <summary>
    ''' The order of the members matters to DetectScale, whose bands map to the first eight members,
    ''' Bit through Gigabit, in this order.
    ''' </summary>
    Public Enum Scale
        Bit
        Kilobit
        Kibibit
        Kilobyte
        Megabit
        Mebibit
        Megabyte
        Gigabit
        Gibibit
        Gigabyte
        Terabit
        Tebibit
        Terabyte
    End Enum
    ''' <summary>
    ''' The bounds of these eight fields are the same numbers DetectScale writes as literals for its
    ''' eight cases, from the Bit band up to the Gigabit band. DetectScale does not read these
    ''' fields, so a change to a band must be made in both places to keep them aligned.
    ''' </summary>
    Public Shared inch As New Range With {.RangeFrom = 0, .RangeTo = 143}
    Public Shared foot As New Range With {.RangeFrom = 144, .RangeTo = 1295}
    Public Shared yard As New Range With {.RangeFrom = 1296, .RangeTo = 1549}
    Public Shared meter As New Range With {.RangeFrom = 1550, .RangeTo = 6272638}
    Public Shared acre As New Range With {.RangeFrom = 6272639, .RangeTo = 15500028}
    Public Shared hectare As New Range With {.RangeFrom = 15500029, .RangeTo = 1550002975}
    Public Shared kilometer As New Range With {.RangeFrom = 1550002976, .RangeTo = 4014489277}
    ''' <summary>
    ''' Unlike this closed band, DetectScale's last case has no upper bound, so values above
    ''' 9999999999 still fall into its top band.
    ''' </summary>
    Public Shared mile As New Range With {.RangeFrom = 4014489278, .RangeTo = 9999999999}
    ''' <summary>
    ''' Returns the converted value, the target unit and a display string. Decimals sets the
    ''' number of decimal places kept after conversion. Value is a Double, so negative rates
    ''' can be passed in.
    ''' </summary>
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As ResultOutput
        ' Size is set here and again after the conversion, and Value stays 0 if an integer cast to
        ' Scale matches none of the inner cases.
        Dim Out As New ResultOutput With {.Display = "", .Size = UnitOut, .Value = 0}
        ' When both units are the same, no branch below runs. The Else at the end copies the
        ' input into Out.Value, which is then rounded and formatted.
        If UnitIn <> UnitOut Then
            ' The outer Select picks the input unit and the inner Select the output unit. The
            ' factor for each direction is written separately, so a change to one pair, such as
            ' Kilobit to Kibibit dividing by 1.024, should be mirrored in the reverse case, which
            ' multiplies by 1.024.
            Select Case UnitIn
                ' From bits, every target divides by its size in bits: decimal prefixes use powers
                ' of 1000, byte units add a factor of 8, and binary prefixes use rounded figures
                ' such as 1024, 1049000 and 1074000000. Example: 2048 Bit to Kibibit gives 2048 /
                ' 1024 = 2.
                Case Scale.Bit
                    Select Case UnitOut
                        Case Scale.Kilobit
                            Out.Value = Value / 1000
                        Case Scale.Kibibit
                            Out.Value = Value / 1024
                        Case Scale.Kilobyte
                            Out.Value = Value / 8000
                        Case Scale.Megabit
                            Out.Value = Value / 1000000
                        Case Scale.Mebibit
                            Out.Value = Value / 1049000
                        Case Scale.Megabyte
                            Out.Value = Value / 8000000
                        Case Scale.Gigabit
                            Out.Value = Value / 1000000000
                        Case Scale.Gibibit
                            Out.Value = Value / 1074000000
                        Case Scale.Gigabyte
                            Out.Value = Value / 8000000000
                        Case Scale.Terabit
                            Out.Value = Value / 1000000000000
                        Case Scale.Tebibit
                            Out.Value = Value / 1100000000000
                        Case Scale.Terabyte
                            Out.Value = Value / 8000000000000
                    End Select
                ' Kibibit here is Value / 1.024, so 1024 Kilobit becomes 1000 Kibibit; the byte
                ' targets divide by 8 times the decimal step.
                Case Scale.Kilobit
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 1000
                        Case Scale.Kibibit
                            Out.Value = Value / 1.024
                        Case Scale.Kilobyte
                            Out.Value = Value / 8
                        Case Scale.Megabit
                            Out.Value = Value / 1000
                        Case Scale.Mebibit
                            Out.Value = Value / 1049
                        Case Scale.Megabyte
                            Out.Value = Value / 8000
                        Case Scale.Gigabit
                            Out.Value = Value / 1000000
                        Case Scale.Gibibit
                            Out.Value = Value / 1074000
                        Case Scale.Gigabyte
                            Out.Value = Value / 8000000
                        Case Scale.Terabit
                            Out.Value = Value / 1000000000
                        Case Scale.Tebibit
                            Out.Value = Value / 1100000000
                        Case Scale.Terabyte
                            Out.Value = Value / 8000000000
                    End Select
                ' Binary-to-decimal factors in this block are rounded figures such as 7.812, 977
                ' and 976562. With these, 7812 Kibibit to Kilobyte gives 1000 and 977 Kibibit to
                ' Megabit gives 1.
                Case Scale.Kibibit
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 1024
                        Case Scale.Kilobit
                            Out.Value = Value * 1.024
                        Case Scale.Kilobyte
                            Out.Value = Value / 7.812
                        Case Scale.Megabit
                            Out.Value = Value / 977
                        Case Scale.Mebibit
                            Out.Value = Value / 1024
                        Case Scale.Megabyte
                            Out.Value = Value / 7813
                        Case Scale.Gigabit
                            Out.Value = Value / 976562
                        Case Scale.Gibibit
                            Out.Value = Value / 1049000
                        Case Scale.Gigabyte
                            Out.Value = Value / 7812000
                        Case Scale.Terabit
                            Out.Value = Value / 976600000
                        Case Scale.Tebibit
                            Out.Value = Value / 1074000000
                        Case Scale.Terabyte
                            Out.Value = Value / 7812000000
                    End Select
                ' Factors of 125 reflect 8 bits per byte against a step of 1000. Example: 500
                ' Kilobyte to Megabit gives 500 / 125 = 4.
                Case Scale.Kilobyte
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 8000
                        Case Scale.Kilobit
                            Out.Value = Value * 8
                        Case Scale.Kibibit
                            Out.Value = Value * 7.812
                        Case Scale.Megabit
                            Out.Value = Value / 125
                        Case Scale.Mebibit
                            Out.Value = Value / 131
                        Case Scale.Megabyte
                            Out.Value = Value / 1000
                        Case Scale.Gigabit
                            Out.Value = Value / 125000
                        Case Scale.Gibibit
                            Out.Value = Value / 134218
                        Case Scale.Gigabyte
                            Out.Value = Value / 1000000
                        Case Scale.Terabit
                            Out.Value = Value / 125000000
                        Case Scale.Tebibit
                            Out.Value = Value / 137400000
                        Case Scale.Terabyte
                            Out.Value = Value / 1000000000
                    End Select
                ' Larger multipliers are written with a decimal point, such as 1000000.0, which
                ' makes them Double literals. The result lands in Out.Value either way, since
                ' Value is already Double.
                Case Scale.Megabit
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 1000000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 1000
                        Case Scale.Kibibit
                            Out.Value = Value * 977
                        Case Scale.Kilobyte
                            Out.Value = Value * 125
                        Case Scale.Mebibit
                            Out.Value = Value / 1.049
                        Case Scale.Megabyte
                            Out.Value = Value / 8
                        Case Scale.Gigabit
                            Out.Value = Value / 1000
                        Case Scale.Gibibit
                            Out.Value = Value / 1074
                        Case Scale.Gigabyte
                            Out.Value = Value / 8000
                        Case Scale.Terabit
                            Out.Value = Value / 1000000
                        Case Scale.Tebibit
                            Out.Value = Value / 1100000
                        Case Scale.Terabyte
                            Out.Value = Value / 8000000
                    End Select
                ' Mebibit to Megabyte divides by 7.629, so 7.629 Mebibit gives exactly 1 before
                ' rounding.
                Case Scale.Mebibit
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 1049000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 1049
                        Case Scale.Kibibit
                            Out.Value = Value * 1024
                        Case Scale.Kilobyte
                            Out.Value = Value * 131
                        Case Scale.Megabit
                            Out.Value = Value * 1.049
                        Case Scale.Megabyte
                            Out.Value = Value / 7.629
                        Case Scale.Gigabit
                            Out.Value = Value / 954
                        Case Scale.Gibibit
                            Out.Value = Value / 1024
                        Case Scale.Gigabyte
                            Out.Value = Value / 7629
                        Case Scale.Terabit
                            Out.Value = Value / 953674
                        Case Scale.Tebibit
                            Out.Value = Value / 1049000
                        Case Scale.Terabyte
                            Out.Value = Value / 7629000
                    End Select
                ' Example: 268 Megabyte to Gibibit gives 268 / 134 = 2; the reverse case
                ' multiplies by the same 134.
                Case Scale.Megabyte
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 8000000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 8000
                        Case Scale.Kibibit
                            Out.Value = Value * 7813
                        Case Scale.Kilobyte
                            Out.Value = Value * 1000
                        Case Scale.Megabit
                            Out.Value = Value * 8
                        Case Scale.Mebibit
                            Out.Value = Value * 7.629
                        Case Scale.Gigabit
                            Out.Value = Value / 125
                        Case Scale.Gibibit
                            Out.Value = Value / 134
                        Case Scale.Gigabyte
                            Out.Value = Value / 1000
                        Case Scale.Terabit
                            Out.Value = Value / 125000
                        Case Scale.Tebibit
                            Out.Value = Value / 137439
                        Case Scale.Terabyte
                            Out.Value = Value / 1000000
                    End Select
                ' Gibibit here divides by 1.074, and the Gibibit block's Gigabit case multiplies
                ' by 1.074, so the two stay paired.
                Case Scale.Gigabit
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 1000000000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 1000000.0
                        Case Scale.Kibibit
                            Out.Value = Value * 976563
                        Case Scale.Kilobyte
                            Out.Value = Value * 125000
                        Case Scale.Megabit
                            Out.Value = Value * 1000
                        Case Scale.Mebibit
                            Out.Value = Value * 954
                        Case Scale.Megabyte
                            Out.Value = Value * 125
                        Case Scale.Gibibit
                            Out.Value = Value / 1.074
                        Case Scale.Gigabyte
                            Out.Value = Value / 8
                        Case Scale.Terabit
                            Out.Value = Value / 1000
                        Case Scale.Tebibit
                            Out.Value = Value / 1100
                        Case Scale.Terabyte
                            Out.Value = Value / 8000
                    End Select
                ' Gibibit to Gigabyte divides by 7.451 and to Terabyte by 7451, a step of 1000
                ' between the two.
                Case Scale.Gibibit
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 1074000000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 1074000.0
                        Case Scale.Kibibit
                            Out.Value = Value * 1049000.0
                        Case Scale.Kilobyte
                            Out.Value = Value * 134218
                        Case Scale.Megabit
                            Out.Value = Value * 1074
                        Case Scale.Mebibit
                            Out.Value = Value * 1024
                        Case Scale.Megabyte
                            Out.Value = Value * 134
                        Case Scale.Gigabit
                            Out.Value = Value * 1.074
                        Case Scale.Gigabyte
                            Out.Value = Value / 7.451
                        Case Scale.Terabit
                            Out.Value = Value / 931
                        Case Scale.Tebibit
                            Out.Value = Value / 1024
                        Case Scale.Terabyte
                            Out.Value = Value / 7451
                    End Select
                ' Example: 2 Gigabyte to Megabit gives 2 * 8000 = 16000.
                Case Scale.Gigabyte
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 8000000000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 8000000.0
                        Case Scale.Kibibit
                            Out.Value = Value * 7812000.0
                        Case Scale.Kilobyte
                            Out.Value = Value * 1000000.0
                        Case Scale.Megabit
                            Out.Value = Value * 8000
                        Case Scale.Mebibit
                            Out.Value = Value * 7629
                        Case Scale.Megabyte
                            Out.Value = Value * 1000
                        Case Scale.Gigabit
                            Out.Value = Value * 8
                        Case Scale.Gibibit
                            Out.Value = Value * 7.451
                        Case Scale.Terabit
                            Out.Value = Value / 125
                        Case Scale.Tebibit
                            Out.Value = Value / 137
                        Case Scale.Terabyte
                            Out.Value = Value / 1000
                    End Select
                ' Terabit to Tebibit divides by 1.1, and the Tebibit block's Terabit case
                ' multiplies by 1.1.
                Case Scale.Terabit
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 1000000000000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 1000000000.0
                        Case Scale.Kibibit
                            Out.Value = Value * 976600000.0
                        Case Scale.Kilobyte
                            Out.Value = Value * 125000000.0
                        Case Scale.Megabit
                            Out.Value = Value * 1000000.0
                        Case Scale.Mebibit
                            Out.Value = Value * 953674
                        Case Scale.Megabyte
                            Out.Value = Value * 125000
                        Case Scale.Gigabit
                            Out.Value = Value * 1000
                        Case Scale.Gibibit
                            Out.Value = Value * 931
                        Case Scale.Gigabyte
                            Out.Value = Value * 125
                        Case Scale.Tebibit
                            Out.Value = Value / 1.1
                        Case Scale.Terabyte
                            Out.Value = Value / 8
                    End Select
                ' Tebibit to Terabyte divides by 7.276, and the Terabyte block's Tebibit case
                ' multiplies by the same figure.
                Case Scale.Tebibit
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 1100000000000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 1100000000.0
                        Case Scale.Kibibit
                            Out.Value = Value * 1074000000.0
                        Case Scale.Kilobyte
                            Out.Value = Value * 137400000.0
                        Case Scale.Megabit
                            Out.Value = Value * 1100000.0
                        Case Scale.Mebibit
                            Out.Value = Value * 1049000.0
                        Case Scale.Megabyte
                            Out.Value = Value * 137439
                        Case Scale.Gigabit
                            Out.Value = Value * 1100
                        Case Scale.Gibibit
                            Out.Value = Value * 1024
                        Case Scale.Gigabyte
                            Out.Value = Value * 137
                        Case Scale.Terabit
                            Out.Value = Value * 1.1
                        Case Scale.Terabyte
                            Out.Value = Value / 7.276
                    End Select
                ' This is the largest unit, so every factor here is a multiplier, up to
                ' 8000000000000.0 for bits. Large inputs can lose precision in Double before the
                ' rounding step.
                Case Scale.Terabyte
                    Select Case UnitOut
                        Case Scale.Bit
                            Out.Value = Value * 8000000000000.0
                        Case Scale.Kilobit
                            Out.Value = Value * 8000000000.0
                        Case Scale.Kibibit
                            Out.Value = Value * 7812000000.0
                        Case Scale.Kilobyte
                            Out.Value = Value * 1000000000.0
                        Case Scale.Megabit
                            Out.Value = Value * 8000000.0
                        Case Scale.Mebibit
                            Out.Value = Value * 7629000.0
                        Case Scale.Megabyte
                            Out.Value = Value * 1000000.0
                        Case Scale.Gigabit
                            Out.Value = Value * 8000
                        Case Scale.Gibibit
                            Out.Value = Value * 7451
                        Case Scale.Gigabyte
                            Out.Value = Value * 1000
                        Case Scale.Terabit
                            Out.Value = Value * 8
                        Case Scale.Tebibit
                            Out.Value = Value * 7.276
                    End Select
            End Select
        Else
            Out.Value = Value
        End If
        ' The Size reported is always the requested output unit, even when the value was copied
        ' unchanged.
        Out.Size = UnitOut
        ' Math.Round(Double, Integer) rounds to even on a midpoint by default and throws
        ' ArgumentOutOfRangeException when Decimals is outside 0 to 15. With the default of 2, 1
        ' Kilobit to Mebibit gives 1 / 1049, about 0.000953, which rounds to 0.
        Out.Value = System.Math.Round(Out.Value, Decimals)
        ' The display is the rounded number, a space and the unit name. The number is formatted
        ' with the current culture, so the decimal separator depends on the thread's culture.
        Out.Display = String.Format("{0} {1}", Out.Value, ScaleToString(Out.Size))
        Return Out
    End Function
    ''' <summary>
    ''' Classifies a raw whole number into a Scale by fixed numeric bands. The number itself is not
    ''' divided or rescaled, so Out.Value keeps the input and only the unit label changes.
    ''' </summary>
    Public Shared Function DetectScale(Value As ULong) As ResultOutput
        ' The input is a ULong, so rounding to two places leaves the whole number as it is.
        Dim Out As New ResultOutput With {.Value = System.Math.Round(Value, 2)}
        ' Select Case True runs the first case whose condition is True. The bands are contiguous
        ' and do not overlap, so any ULong matches exactly one case and Size is always set. Only
        ' Bit through Gigabit can be returned. Example: 1500 fails the first two bands, falls in
        ' 1296 to 1549 and yields Kibibit with Display "1500 Kibibit per second".
        Select Case True
            ' ULong cannot be negative, so this band covers 0 to 143.
            Case Value <= 143
                Out.Size = Scale.Bit
            Case Value >= 144 And Value <= 1295
                Out.Size = Scale.Kilobit
            Case Value >= 1296 And Value <= 1549
                Out.Size = Scale.Kibibit
            Case Value >= 1550 And Value <= 6272638
                Out.Size = Scale.Kilobyte
            Case Value >= 6272639 And Value <= 15500028
                Out.Size = Scale.Megabit
            Case Value >= 15500029 And Value <= 1550002975
                Out.Size = Scale.Mebibit
            ' The UL suffix keeps 4014489277 typed as ULong, since it does not fit in an Integer.
            Case Value >= 1550002976 And Value <= 4014489277UL
                Out.Size = Scale.Megabyte
            ' This top band is open-ended and catches everything up to ULong.MaxValue.
            Case Value >= 4014489278UL
                Out.Size = Scale.Gigabit
        End Select
        ' Rounds again, with no effect on a whole number, and uses an interpolated string in the
        ' current culture, the same "number unit" shape as Convert's display.
        Out.Display = $"{System.Math.Round(Out.Value, 2)} {ScaleToString(Out.Size)}"
        Return Out
    End Function
    ''' <summary>
    ''' Maps each Scale member to its display name with a "per second" suffix. Convert and
    ''' DetectScale both build their Display text from it.
    ''' </summary>
    Public Shared Function ScaleToString(Value As Scale) As String
        ' Starts empty so that a number cast to Scale outside the thirteen members returns ""
        ' instead of Nothing.
        Dim Out As String = ""
        Select Case Value
            Case Scale.Bit
                Out = "Bit per second"
            Case Scale.Kilobit
                Out = "Kilobit per second"
            Case Scale.Kibibit
                Out = "Kibibit per second"
            Case Scale.Kilobyte
                Out = "Kilobyte per second"
            Case Scale.Megabit
                Out = "Megabit per second"
            Case Scale.Mebibit
                Out = "Mebibit per second"
            Case Scale.Megabyte
                Out = "Megabyte per second"
            Case Scale.Gigabit
                Out = "Gigabit per second"
            Case Scale.Gibibit
                Out = "Gibibit per second"
            Case Scale.Gigabyte
                Out = "Gigabyte per second"
            Case Scale.Terabit
                Out = "Terabit per second"
            Case Scale.Tebibit
                Out = "Tebibit per second"
            Case Scale.Terabyte
                Out = "Terabyte per second"
        End Select
        ' The caller gets either one of the thirteen fixed names or the empty string set at the
        ' top, never Nothing.
        Return Out
    End Function
End Class
