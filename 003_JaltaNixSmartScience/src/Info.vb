''' <summary>
''' What the unit converters share: the range of a scale, the list of measures in the order of
''' UnitConverterForm's Input_Type items, and the constant pi.
''' </summary>
Public Module Info
    Public Structure Range
        Dim RangeFrom As ULong
        Dim RangeTo As ULong
    End Structure

    Public Enum Catalogue
        Area
        Data_Transfert_Rate
        Digital_Storage
        Energy
        Frequency
        Fuel_Economy
        Length
        Mass
        Plane_Angle
        Pressure
        Speed
        Temperature
        Time
        Volume
    End Enum

    Public Function Pie() As Double
        Return Math.Math.Constante_Pie
    End Function
End Module
