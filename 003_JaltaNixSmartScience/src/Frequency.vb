' Convert divides a frequency by the number of UnitIn that make one UnitOut, rounds it to Decimals
' and builds Display through ScaleToString. DetectScale labels a whole-number hertz count with the
' unit its size falls into, without rescaling it. Both return a new ResultOutput and touch no
' shared state, so calls can come in any order. The shared Range bands match the thresholds
' DetectScale tests, except that Gigahertz ends at 9999999999 in Range but is open-ended in
' DetectScale.
Imports JaltaNix.SmartTests

''' <summary>
''' Converts frequencies between the units in Scale and picks a display unit for a raw
''' value.
''' </summary>
Public Class Frequency

    Public Enum Scale
        Hertz
        Kilohertz
        Megahertz
        Gigahertz
    End Enum

    Public Structure Range
        Public RangeFrom As ULong
        Public RangeTo As ULong
    End Structure

    Public Shared Hertz As New Range With {.RangeFrom = 0, .RangeTo = 999}
    Public Shared Kilohertz As New Range With {.RangeFrom = 1000, .RangeTo = 999999}
    Public Shared Megahertz As New Range With {.RangeFrom = 1000000, .RangeTo = 999999999}
    Public Shared Gigahertz As New Range With {.RangeFrom = 1000000000, .RangeTo = 9999999999}

    ''' <summary>
    ''' All factors are powers of ten, and a reverse pair uses the reciprocal, so dividing by 0.001
    ''' multiplies by 1000: 2.4 Gigahertz to Megahertz gives 2400. With the default two decimals, 1
    ''' Hertz to Gigahertz gives 1E-9, which rounds to 0. Decimals outside 0 to 15 makes Math.Round
    ''' throw ArgumentOutOfRangeException.
    ''' </summary>
    Public Shared Function Convert(ByVal Value As Double, ByVal UnitIn As Scale, ByVal UnitOut As Scale, Optional ByVal Decimals As Integer = 2) As ResultOutput
        Dim ConversionResult As New ResultOutput With {.Display = "", .Size = UnitOut, .Value = 0}

        ' Equal units skip the table and only go through rounding and labelling.
        If UnitIn = UnitOut Then
            ConversionResult.Value = Value
        Else

            Select Case UnitIn
                Case Scale.Hertz
                    Select Case UnitOut
                        Case Scale.Kilohertz : ConversionResult.Value = Value / 1000
                        Case Scale.Megahertz : ConversionResult.Value = Value / 1000000
                        Case Scale.Gigahertz : ConversionResult.Value = Value / 1000000000
                    End Select

                Case Scale.Kilohertz
                    Select Case UnitOut
                        Case Scale.Hertz : ConversionResult.Value = Value / 0.001
                        Case Scale.Megahertz : ConversionResult.Value = Value / 1000
                        Case Scale.Gigahertz : ConversionResult.Value = Value / 1000000
                    End Select

                Case Scale.Megahertz
                    Select Case UnitOut
                        Case Scale.Hertz : ConversionResult.Value = Value / 0.000001
                        Case Scale.Kilohertz : ConversionResult.Value = Value / 0.001
                        Case Scale.Gigahertz : ConversionResult.Value = Value / 1000
                    End Select

                Case Scale.Gigahertz
                    Select Case UnitOut
                        Case Scale.Hertz : ConversionResult.Value = Value / 0.000000001
                        Case Scale.Kilohertz : ConversionResult.Value = Value / 0.000001
                        Case Scale.Megahertz : ConversionResult.Value = Value / 0.001
                    End Select

            End Select
        End If
        ConversionResult.Size = UnitOut
        ConversionResult.Value = System.Math.Round(ConversionResult.Value, Decimals)
        ' Display uses the rounded Value, formatted with the current culture.
        ConversionResult.Display = String.Format("{0} {1}", ConversionResult.Value, Frequency.ScaleToString(ConversionResult.Size))
        Return ConversionResult
    End Function

    ''' <summary>
    ''' Value is taken as hertz and kept as given, so 2500 yields Display 2500 Kilohertz. Every
    ''' ULong falls into exactly one of the four cases.
    ''' </summary>
    Public Shared Function DetectScale(ByVal Value As ULong) As ResultOutput
        Dim ConversionResult As New ResultOutput() With {.Value = System.Math.Round(Value, 2)}

        Select Case Value
            Case Is <= 999 : ConversionResult.Size = Scale.Hertz
            Case 1000 To 999999 : ConversionResult.Size = Scale.Kilohertz
            Case 1000000 To 999999999 : ConversionResult.Size = Scale.Megahertz
            Case Is >= 1000000000 : ConversionResult.Size = Scale.Gigahertz
        End Select
        ConversionResult.Display = String.Format("{0} {1}", System.Math.Round(ConversionResult.Value, 2), Frequency.ScaleToString(ConversionResult.Size))
        Return ConversionResult
    End Function

    ''' <summary>
    ''' A Scale value outside the enum returns the empty string.
    ''' </summary>
    Public Shared Function ScaleToString(ByVal Value As Scale) As String
        Dim ScaleStr As String = ""
        Select Case Value
            Case Scale.Hertz : ScaleStr = "Hertz"
            Case Scale.Kilohertz : ScaleStr = "Kilohertz"
            Case Scale.Megahertz : ScaleStr = "Megahertz"
            Case Scale.Gigahertz : ScaleStr = "Gigahertz"
        End Select

        Return ScaleStr
    End Function

End Class
