''' <summary>
''' Converts pressure values between five units, and tags a raw ULong with a unit according to which
''' numeric band it falls in. Convert passes the value through when the units match. Otherwise it
''' applies one constant, chosen by a nested Select Case on UnitIn and then UnitOut, then rounds the
''' result and builds Display through ScaleToString. DetectScale sorts its input into eight
''' contiguous bands: the first five map to Scale members and the rest to the raw numbers 5, 6 and
''' 7. Those first five bounds equal the bounds of the shared range fields but are written inline,
''' so a change to one set must be copied to the other.
''' </summary>
Public Class Pressure
    Public Enum Scale
        Bar
        Pascal
        Pound_per_SquareInch
        Standard_Atmosphere
        Torr
    End Enum

    ''' <summary>
    ''' Each RangeFrom is one more than the RangeTo before it, so the five bands cover 0 through
    ''' 15500028 with no gap.
    ''' </summary>
    Public Shared Standard_Atmosphere As New Info.Range With {.RangeFrom = 0, .RangeTo = _
       143}
    Public Shared Bar As New Info.Range With {.RangeFrom = 144, .RangeTo = 1295}
    Public Shared Pascal As New Info.Range With {.RangeFrom = 1296, .RangeTo = 1549}
    Public Shared Pound_per_SquareInch As New Info.Range With {.RangeFrom = 1550, .RangeTo = 6272638}
    Public Shared Torr As New Info.Range With {.RangeFrom = 6272639, .RangeTo = 15500028}
    ''' <summary>
    ''' Value is Double, so inputs may be fractional or negative, as may the result. When UnitIn
    ''' equals UnitOut the value is only rounded.
    ''' </summary>
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As JaltaNix.SmartTests.ResultOutput
        Dim result As New JaltaNix.SmartTests.ResultOutput() With {.Display = "", .[Size] = UnitOut, .Value = 0}
        If UnitIn = UnitOut Then
            result.Value = Value
        Else
            ' Each direction has its own written constant, so a change to one factor belongs in
            ' its reverse case too; for example 1 Standard_Atmosphere gives 760 Torr, and 760 Torr
            ' gives 101324.72 Pascal.
            Select Case UnitIn
                Case Scale.Bar
                    Select Case UnitOut
                        Case Scale.Pascal
                            result.Value = Value * 100000
                        Case Scale.Pound_per_SquareInch
                            result.Value = Value * 14.5038
                        Case Scale.Standard_Atmosphere
                            result.Value = Value / 1.013
                        Case Scale.Torr
                            result.Value = Value * 750
                    End Select
                Case Scale.Pascal
                    Select Case UnitOut
                        Case Scale.Bar
                            result.Value = Value / 100000
                        Case Scale.Pound_per_SquareInch
                            result.Value = Value / 6895
                        Case Scale.Standard_Atmosphere
                            result.Value = Value / 101325
                        Case Scale.Torr
                            result.Value = Value / 133
                    End Select
                Case Scale.Pound_per_SquareInch
                    Select Case UnitOut
                        Case Scale.Bar
                            result.Value = Value / 14.504
                        Case Scale.Pascal
                            result.Value = Value * 6895
                        Case Scale.Standard_Atmosphere
                            result.Value = Value / 14.696
                        Case Scale.Torr
                            result.Value = Value * 51.715
                    End Select
                Case Scale.Standard_Atmosphere
                    Select Case UnitOut
                        Case Scale.Bar
                            result.Value = Value * 1.013
                        Case Scale.Pascal
                            result.Value = Value * 101325
                        Case Scale.Pound_per_SquareInch
                            result.Value = Value * 14.696
                        Case Scale.Torr
                            result.Value = Value * 760
                    End Select
                Case Scale.Torr
                    Select Case UnitOut
                        Case Scale.Bar
                            result.Value = Value / 750
                        Case Scale.Pascal
                            result.Value = Value * 133.322
                        Case Scale.Pound_per_SquareInch
                            result.Value = Value / 51.715
                        Case Scale.Standard_Atmosphere
                            result.Value = Value / 760
                    End Select
            End Select
        End If

        result.Size = UnitOut
        ' Math.Round sends halves to the even digit and throws ArgumentOutOfRangeException for a
        ' negative Decimals; Display is built after this step, so it shows the rounded number.
        result.Value = System.Math.Round(result.Value, Decimals)
        result.Display = $"{result.Value} {ScaleToString(result.[Size])}"
        Return result
    End Function
    Public Shared Function DetectScale(Value As ULong) As JaltaNix.SmartTests.ResultOutput

        Dim result As New JaltaNix.SmartTests.ResultOutput()
        result.Value = System.Math.Round(Value, 2)
        ' The first true case wins; the bands meet end to end and the last has no upper limit, so
        ' every ULong gets a Size, e.g. 1300 gives Pascal and Display "1300 Pascal".
        Select Case True
            Case (Value <= 143)
                ' The lowest band maps to Standard_Atmosphere, the fourth enum member, so here the
                ' numeric Size does not rise with the band.
                result.Size = Scale.Standard_Atmosphere
            Case (Value >= 144 And Value <= 1295)
                result.Size = Scale.Bar
            Case (Value >= 1296 And Value <= 1549)
                result.Size = Scale.Pascal
            Case (Value >= 1550 And Value <= 6272638)
                result.Size = Scale.Pound_per_SquareInch
            Case (Value >= 6272639 And Value <= 15500028)
                result.Size = Scale.Torr
            Case (Value >= 15500029 And Value <= 1550002975)
                ' 5, 6 and 7 match no Scale member, so ScaleToString returns its empty default and
                ' Display is the number followed by a space.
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
        ' Spaced labels replace the underscored member names, e.g. "Pound per Square Inch".
        Select Case Value
            Case Scale.Standard_Atmosphere
                result = "Standard Atmosphere"
            Case Scale.Bar
                result = "Bar"
            Case Scale.Pascal
                result = "Pascal"
            Case Scale.Pound_per_SquareInch
                result = "Pound per Square Inch"
            Case Scale.Torr
                result = "Torr"
        End Select
        Return result
    End Function
End Class
