''' <summary>
''' Converts plane angles between six units. Results are rounded and paired with a unit name the
''' same way Mass does it.
''' </summary>
Public Class Plane_Angle
    ''' <summary>
    ''' Enumeration of planes angle, size will be expressed in order of value
    ''' </summary>
    Public Enum Scale As Integer
        ''' <summary>
        ''' Member order fixes the integer values 0 to 5. Those integers are stored in Size and
        ''' mapped back to names by ScaleToString, so reordering members changes both stored sizes
        ''' and display text.
        ''' </summary>
        Second_of_Arc
        Minute_Of_Arc
        Degree
        Gradian
        Radian
        Milliradian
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
    ''' Angle of Milliradian
    ''' </summary>
    Public Shared Milliradian As New Range() With {.RangeFrom = 0, .RangeTo = 0}

    ''' <summary>
    ''' Angle of Second_of_Arc
    ''' </summary>
    Public Shared Second_of_Arc As New Range() With {.RangeFrom = 0, .RangeTo = 0}


    ''' <summary>
    ''' Angle of Degree
    ''' </summary>
    Public Shared Degree As New Range() With {.RangeFrom = 0, .RangeTo = 0}


    ''' <summary>
    ''' Angle of Gradian
    ''' </summary>
    Public Shared Gradian As New Range() With {.RangeFrom = 0, .RangeTo = 0}


    ''' <summary>
    ''' Angle of Radian
    ''' </summary>
    Public Shared Radian As New Range() With {.RangeFrom = 0, .RangeTo = 0}


    ''' <summary>
    ''' Angle of Minute_Of_Arc
    ''' </summary>
    Public Shared Minute_Of_Arc As New Range() With {.RangeFrom = 0, .RangeTo = 0}


#End Region

    ''' <summary>
    ''' Convert the conversion Plane Angle
    ''' </summary>
    ''' <returns>[JaltaNix.SmartTests.ResultOutput]</returns>
    ''' <remarks>
    ''' Convert the Plane Angle.
    ''' </remarks>
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As JaltaNix.SmartTests.ResultOutput

        ' Size starts as the target unit; Value starts at 0 and only a matching inner case below
        ' overwrites it.
        Dim result As New JaltaNix.SmartTests.ResultOutput With {
            .Display = "",
            .Size = UnitOut,
            .Value = 0}

        If UnitIn = UnitOut Then
            result.Value = Value
        Else

            Select Case UnitIn
                Case Scale.Second_of_Arc
                    Select Case UnitOut
                        Case Scale.Gradian
                            ' A gradian is 0.9 degrees, which is 0.9 × 3600 = 3240 seconds of arc.
                            ' So 6480 seconds of arc give 2 gradians.
                            result.Value = Value / 3.24E+03 'Second of Arc to Gradian
                        Case Scale.Milliradian
                            ' 6.48E+05 is 180 × 3600, the number of seconds of arc in 180 degrees.
                            ' The same count divides the radian case below.
                            result.Value = Value * (1.0E+03 * Info.Pie() / 6.48E+05) 'Second of Arc to Milliradian
                        Case Scale.Minute_Of_Arc
                            result.Value = Value / 6.0E+01  'Second of Arc to Minute of Arc
                        Case Scale.Radian
                            result.Value = Value * (Info.Pie() / 6.48E+05)  'Second of Arc to Radian
                        Case Scale.Degree
                            result.Value = Value / 3.6E+03 'Second of Arc to Degree

                    End Select

                Case Scale.Degree
                    Select Case UnitOut
                        Case Scale.Gradian
                            ' This literal is the Double closest to 10/9, since 200 gradians span
                            ' 180 degrees. For example, 9 degrees give 10.000000000000002, which
                            ' rounds to 10.
                            result.Value = Value * 1.1111111111111112 'Degree to Gradian
                        Case Scale.Milliradian
                            result.Value = Value * (1.0E+03 * Info.Pie() / 180) 'Degree to Milliradian
                        Case Scale.Minute_Of_Arc
                            result.Value = Value * 60  'Degree to Minute of Arc
                        Case Scale.Second_of_Arc
                            result.Value = Value * 3600  'Degree to Second of Arc
                        Case Scale.Radian
                            result.Value = Value * (Info.Pie() / 180) 'Degree to Radian

                    End Select

                Case Scale.Gradian
                    Select Case UnitOut
                        Case Scale.Degree
                            ' Nine tenths of a degree make one gradian, so 20 gradians give 18
                            ' degrees.
                            result.Value = Value * (9 / 1.0E+01) 'Gradian to Degree
                        Case Scale.Milliradian
                            result.Value = Value * (1.0E+03 * Info.Pie() / 2.0E+02) 'Gradian to Milliradian
                        Case Scale.Minute_Of_Arc
                            ' 54 is 0.9 × 60 minutes. The next case uses 3240 = 54 × 60 seconds.
                            result.Value = Value * 54 'Gradian to Minute of Arc
                        Case Scale.Second_of_Arc
                            result.Value = Value * 3240 'Gradian to Second of Arc
                        Case Scale.Radian
                            result.Value = Value * (Info.Pie() / 2.0E+02) 'Gradian to Radian

                    End Select
                Case Scale.Milliradian
                    Select Case UnitOut
                        Case Scale.Degree
                            result.Value = Value * (0.18 / Info.Pie()) 'Milliradian to Degree
                        Case Scale.Gradian
                            result.Value = Value * (2.0E-01 / Info.Pie())
                        Case Scale.Minute_Of_Arc
                            result.Value = Value * 10800 / (1.0E+03 * Info.Pie()) 'Milliradian to Minute of Arc
                        Case Scale.Second_of_Arc
                            result.Value = Value * 648000 / (1.0E+03 * Info.Pie()) 'Milliradian to Second of Arc
                        Case Scale.Radian
                            ' There are 1000 milliradians in a radian, so 2500 gives 2.5.
                            result.Value = Value / 1.0E+03 'Milliradian to Radian

                    End Select
                Case Scale.Minute_Of_Arc
                    Select Case UnitOut
                        Case Scale.Degree
                            result.Value = Value / 6.0E+01  'Minute_Of_Arc to Degree
                        Case Scale.Milliradian
                            ' 1.08E+04 is 180 × 60, the number of minutes of arc in 180 degrees.
                            result.Value = Value * (1.0E+03 * Info.Pie() / 1.08E+04)  'Minute_Of_Arc to Milliradian
                        Case Scale.Gradian
                            result.Value = Value / 5.4E+01  'Minute_Of_Arc to Gradian
                        Case Scale.Second_of_Arc
                            result.Value = Value * 60  'Minute_Of_Arc to Second
                        Case Scale.Radian
                            result.Value = Value * (Info.Pie() / 1.08E+04)  'Minute_Of_Arc to Radian
                    End Select
                Case Scale.Radian
                    Select Case UnitOut

                        Case Scale.Degree
                            result.Value = Value * 180 / Info.Pie()     'Radian to Degree
                        Case Scale.Gradian
                            result.Value = Value * 200 / Info.Pie()    'Radian to Gradian
                        Case Scale.Milliradian
                            result.Value = Value * 1.0E+03   'Radian to Milliradian
                        Case Scale.Second_of_Arc
                            result.Value = Value * 648000 / Info.Pie()   'Radian to Second_of_Arc
                        Case Scale.Minute_Of_Arc
                            result.Value = Value * (1.08E+04 / Info.Pie())  'Radian to Minute of Arc
                    End Select
            End Select
        End If

        'Return result
        result.Size = UnitOut
        ' Math.Round rounds midpoints to even by default, and a negative Decimals throws
        ' ArgumentOutOfRangeException. With the default of 2 decimals, 1 second of arc to degrees
        ' (about 0.000278) rounds to 0.
        result.Value = System.Math.Round(result.Value, Decimals)
        ' The number is formatted with the current culture, so the decimal separator in Display
        ' follows the thread's culture.
        result.Display = $"{result.Value} {ScaleToString(result.Size)}"

        Return result
    End Function

    ''' <summary>
    ''' Detect and convert plane angle
    ''' </summary>
    ''' <returns>[JaltaNix.SmartTests.ResultOutput]</returns>
    ''' <remarks>
    ''' This function is able to detect and convert the Plane Angle
    ''' </remarks>
    Public Shared Function DetectScale(Value As UInt64) As JaltaNix.SmartTests.ResultOutput

        Dim result As New JaltaNix.SmartTests.ResultOutput With {.Value = System.Math.Round(Value, 2)}
        ' These are the same literal band limits used by Mass.DetectScale. This method does not
        ' read the Range fields of this class.
        Select Case True
            Case Value <= 143
                result.Size = 0
            Case Value >= 144 And Value <= 1295
                result.Size = 1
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
            Case Value >= 4014489278
                result.Size = 7
        End Select

        ' Display always uses two decimals here, whatever the caller wants.
        result.Display = $"{System.Math.Round(result.Value, 2)} {ScaleToString(result.Size)}"

        Return result

    End Function

    ''' <summary>
    ''' Convert the Scale to string
    ''' </summary>
    ''' <returns>[String]</returns>
    Public Shared Function ScaleToString(Value As Scale) As String
        ' A value that matches no member returns the empty string, and Display then ends in a
        ' trailing space.
        Dim ret As String = ""
        Select Case Value
            Case Scale.Degree
                ret = "Degree"
            Case Scale.Gradian
                ret = "Gradian"
            Case Scale.Radian
                ret = "Radian"
            Case Scale.Milliradian
                ret = "Milliradian"
            Case Scale.Minute_Of_Arc
                ret = "Minute of Arc"
            Case Scale.Second_of_Arc
                ret = "Second of Arc"
        End Select
        Return ret
    End Function

End Class
