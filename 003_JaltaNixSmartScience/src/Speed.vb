''' <summary>
''' Converts speeds between five units, and tags a raw ULong with a unit by numeric band, in the
''' same shape as Pressure and Temperature. Convert returns the value unchanged when the units
''' match. Otherwise it multiplies or divides by one constant picked by a nested Select Case on
''' UnitIn and then UnitOut, then rounds the result and sets Size and Display. DetectScale checks
''' eight contiguous bands whose bounds match the shared range fields, except that its last band has
''' no upper limit; it writes the bounds inline instead of reading the fields. Only the first five
''' bands map to Scale members.
''' </summary>
Public Class Speed
    Public Enum Scale
        Miles_per_Hour
        Meter_per_Second
        Foot_per_Second
        Kilometer_per_Hour
        Knot
    End Enum

    ''' <summary>
    ''' The eight ranges run end to end from 0 to 9999999999, each RangeFrom one past the previous
    ''' RangeTo; DetectScale repeats these bounds, so editing one means editing both.
    ''' </summary>
    Public Shared inch As New Info.Range With {.RangeFrom = 0, .RangeTo = _
         143}
    Public Shared foot As New Info.Range With {.RangeFrom = 144, .RangeTo = 1295}
    Public Shared yard As New Info.Range With {.RangeFrom = 1296, .RangeTo = 1549}
    Public Shared meter As New Info.Range With {.RangeFrom = 1550, .RangeTo = 6272638}
    Public Shared acre As New Info.Range With {.RangeFrom = 6272639, .RangeTo = 15500028}
    Public Shared hectare As New Info.Range With {.RangeFrom = 15500029, .RangeTo = 1550002975}
    Public Shared kilometer As New Info.Range With {.RangeFrom = 1550002976, .RangeTo = 4014489277}
    Public Shared mile As New Info.Range With {.RangeFrom = 4014489278, .RangeTo = 9999999999}
    ''' <summary>
    ''' Value is Double, so inputs may be fractional or negative. When UnitIn equals UnitOut
    ''' the value is only rounded.
    ''' </summary>
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As JaltaNix.SmartTests.ResultOutput
        Dim result As New JaltaNix.SmartTests.ResultOutput() With {.Display = "", .[Size] = UnitOut, .Value = 0}
        If UnitIn = UnitOut Then
            result.Value = Value
        Else
            ' Each direction carries its own constant, sometimes to different digits, such as
            ' 1.60934 from Miles_per_Hour to Kilometer_per_Hour and 1.609 back, so a change to one
            ' factor should be mirrored in its reverse case.
            Select Case UnitIn
                Case Scale.Meter_per_Second
                    Select Case UnitOut
                        Case Scale.Miles_per_Hour
                            result.Value = Value * 2.23694
                        Case Scale.Foot_per_Second
                            result.Value = Value * 3.28084
                        Case Scale.Kilometer_per_Hour
                            ' Example: 10 Meter_per_Second times 3.6 gives 36 Kilometer_per_Hour,
                            ' and the Kilometer_per_Hour branch divides 36 by 3.6 to return 10.
                            result.Value = Value * 3.6
                        Case Scale.Knot
                            result.Value = Value * 1.94384
                    End Select
                Case Scale.Miles_per_Hour
                    Select Case UnitOut
                        Case Scale.Meter_per_Second
                            result.Value = Value / 2.23694
                        Case Scale.Foot_per_Second
                            result.Value = Value * 1.46667
                        Case Scale.Kilometer_per_Hour
                            result.Value = Value * 1.60934
                        Case Scale.Knot
                            result.Value = Value / 1.151
                    End Select
                Case Scale.Foot_per_Second
                    Select Case UnitOut
                        Case Scale.Meter_per_Second
                            result.Value = Value / 3.281
                        Case Scale.Miles_per_Hour
                            result.Value = Value / 1.46667
                        Case Scale.Kilometer_per_Hour
                            result.Value = Value * 1.09728
                        Case Scale.Knot
                            result.Value = Value / 1.688
                    End Select
                Case Scale.Kilometer_per_Hour
                    Select Case UnitOut
                        Case Scale.Meter_per_Second
                            result.Value = Value / 3.6
                        Case Scale.Miles_per_Hour
                            result.Value = Value / 1.609
                        Case Scale.Foot_per_Second
                            result.Value = Value / 1.09728
                        Case Scale.Knot
                            result.Value = Value / 1.852
                    End Select
                Case Scale.Knot
                    Select Case UnitOut
                        Case Scale.Meter_per_Second
                            result.Value = Value / 1.94384
                        Case Scale.Miles_per_Hour
                            result.Value = Value * 1.151
                        Case Scale.Foot_per_Second
                            result.Value = Value * 1.688
                        Case Scale.Kilometer_per_Hour
                            result.Value = Value * 1.852
                    End Select
            End Select
        End If

        result.Size = UnitOut
        ' Math.Round sends halves to the even digit and throws for a negative Decimals; with the
        ' default 2, 100 Kilometer_per_Hour to Meter_per_Second becomes 27.78 from 27.777....
        result.Value = System.Math.Round(result.Value, Decimals)
        ' Display is the rounded value formatted with the current culture, a space and the label,
        ' e.g. "27.78 Meter per second".
        result.Display = $"{result.Value} {ScaleToString(result.[Size])}"
        Return result
    End Function
    Public Shared Function DetectScale(Value As ULong) As JaltaNix.SmartTests.ResultOutput

        Dim result As New JaltaNix.SmartTests.ResultOutput()
        result.Value = System.Math.Round(Value, 2)
        ' Cases are tried in order and the first true one wins; the bands meet end to end and the
        ' last is open, so every ULong gets a Size. Here Size rises with the band from
        ' Miles_per_Hour, the first enum member, so 1300 gives "1300 Foot per second".
        Select Case True
            Case (Value <= 143)
                result.Size = Scale.Miles_per_Hour
            Case (Value >= 144 And Value <= 1295)
                result.Size = Scale.Meter_per_Second
            Case (Value >= 1296 And Value <= 1549)
                result.Size = Scale.Foot_per_Second
            Case (Value >= 1550 And Value <= 6272638)
                result.Size = Scale.Kilometer_per_Hour
            Case (Value >= 6272639 And Value <= 15500028)
                result.Size = Scale.Knot
            Case (Value >= 15500029 And Value <= 1550002975)
                ' 5, 6 and 7 name no Scale member, so ScaleToString returns its empty default and
                ' Display holds the number and a trailing space.
                result.Size = 5
            Case (Value >= 1550002976 And Value <= 4014489277)
                result.Size = 6
            Case (Value >= 4014489278)
                result.Size = 7
        End Select
        result.Display = $"{System.Math.Round(result.Value, 2)} {ScaleToString(result.[Size])}"
        Return result
    End Function
    Public Shared Function ScaleToString(Value As Scale) As String
        Dim result As String = ""
        ' Labels are spaced, with later words in lower case, e.g. "Kilometer per hour".
        Select Case Value
            Case Scale.Kilometer_per_Hour
                result = "Kilometer per hour"
            Case Scale.Miles_per_Hour
                result = "Miles per hour"
            Case Scale.Meter_per_Second
                result = "Meter per second"
            Case Scale.Foot_per_Second
                result = "Foot per second"
            Case Scale.Knot
                result = "Knot"
        End Select
        Return result
    End Function
End Class
