''' <summary>
''' Converts temperatures between Celsius, Fahrenheit and Kelvin using offset-and-scale formulas,
''' and tags a raw ULong with a unit by numeric band. Convert returns the value unchanged for
''' matching units; otherwise it applies the formula picked by UnitIn and then UnitOut, rounds the
''' result and builds Display from the enum name. DetectScale uses the same eight bands as the other
''' unit classes. Only the first three bands map to Scale members, matching the three shared range
''' fields.
''' </summary>
Public Class Temperature
    Public Enum Scale
        Celsius
        Fahrenheit
        Kelvin
    End Enum

    Public Shared Celsius As New Info.Range With {.RangeFrom = 0, .RangeTo = _
 143}
    Public Shared Farenheit As New Info.Range With {.RangeFrom = 144, .RangeTo = 1295}
    Public Shared Kelvin As New Info.Range With {.RangeFrom = 1296, .RangeTo = 1549}
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As JaltaNix.SmartTests.ResultOutput
        Dim result As New JaltaNix.SmartTests.ResultOutput() With {.Display = "", .[Size] = UnitOut, .Value = 0}
        If UnitIn = UnitOut Then
            result.Value = Value
        Else
            Select Case UnitIn
                Case Scale.Celsius
                    Select Case UnitOut
                        Case Scale.Fahrenheit
                            ' 100 Celsius gives 100 * 1.8 + 32 = 212 Fahrenheit.
                            result.Value = Value * 1.8 + 32
                        Case Scale.Kelvin
                            result.Value = Value + 273.15
                    End Select
                Case Scale.Fahrenheit
                    Select Case UnitOut
                        Case Scale.Celsius
                            ' The constant is 5/9 as a Double; 212 Fahrenheit gives 180 * 5/9 =
                            ' 100 Celsius after rounding, and the Kelvin case adds 273.15 to reach
                            ' 373.15.
                            result.Value = (Value - 32) * (0.5555555555555556)
                        Case Scale.Kelvin
                            result.Value = (Value - 32) * (0.5555555555555556) + 273.15
                    End Select
                Case Scale.Kelvin
                    Select Case UnitOut
                        Case Scale.Celsius
                            ' Subtracting a Double yields a Double, so 0 K gives -273.15 °C.
                            result.Value = Value - (273.15)
                        Case Scale.Fahrenheit
                            result.Value = (Value - (273.15)) * 1.8 + 32
                    End Select
            End Select
        End If

        result.Size = UnitOut
        result.Value = System.Math.Round(result.Value, Decimals)
        result.Display = $"{result.Value} {ScaleToString(result.[Size])}"
        Return result
    End Function
    Public Shared Function DetectScale(Value As ULong) As JaltaNix.SmartTests.ResultOutput

        Dim result As New JaltaNix.SmartTests.ResultOutput()
        result.Value = System.Math.Round(Value, 2)
        Select Case True
            Case (Value <= 143)
                result.Size = Scale.Celsius
            Case (Value >= 144 And Value <= 1295)
                result.Size = Scale.Fahrenheit
            Case (Value >= 1296 And Value <= 1549)
                result.Size = Scale.Kelvin
            Case (Value >= 1550 And Value <= 6272638)
                ' Sizes 3 to 7 have no Scale member; ScaleToString then returns the number's
                ' digits, so 2000 gives Display "2000 3".
                result.Size = 3
            Case (Value >= 6272639 And Value <= 15500028)
                result.Size = 4
            Case (Value >= 15500029 And Value <= 1550002975)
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
        ' Enum ToString returns the member name, e.g. "Kelvin", and the number as text for a value
        ' with no member.
        Return Value.ToString
    End Function
End Class
