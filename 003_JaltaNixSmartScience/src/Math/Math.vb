' Provides a pi constant and a shared random-number helper, and routes unit conversions to
' per-category converters. UnitConverter.Convert takes a catalogue value and two Integer unit
' indices and caps each index at that category's own maximum. It then hands the value, indices and
' Decimals to the matching category's Convert and returns that ResultOutput as it is. The indices
' become each target class's unit type through implicit conversion, so their meaning depends on
' how that type orders its units. The random helper reuses one generator for every call.
Imports System
Imports System.Linq
Imports System.Text

Namespace Math
Public Class Math
    'Mathmatic
    Public Const Constante_Pie As Double = 3.141592653589793
    ''' <summary>
    ''' Created once with the class and reused, so successive calls continue one sequence instead of
    ''' each building a fresh generator.
    ''' </summary>
    Private Shared Rand As New System.Random
    ''' <summary>
    ''' Upperbound is exclusive, so Random(1, 7) returns 1 to 6. Equal bounds return Lowerbound, and
    ''' a Lowerbound greater than Upperbound throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Shared Function Random(ByVal Lowerbound As Integer, ByVal Upperbound As Integer) As Integer
        Return Rand.Next(Lowerbound, Upperbound)
    End Function
End Class
Public Class UnitConverter
    Public Shared Function Convert(Value As Double,
                                   From As Info.Catalogue,
                                   UnitIn As Integer, UnitOut As Integer,
                                   Optional Decimals As Integer = 2) As SmartTests.ResultOutput
        Dim Result As New SmartTests.ResultOutput

        ' AlowMax is the highest unit index the chosen category accepts. Indices above it are
        ' lowered to it, while negative indices pass through untouched.
        Dim AlowMax As Integer
        Select Case From
            Case Info.Catalogue.Area
                ' For Area, 7 is mile, the last of Area.Scale's eight members. Convert(1, Area, 9,
                ' 3) therefore becomes mile to meter and gives 1 × 2590000 = 2590000.
                AlowMax = 7
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                ' The Integer indices convert implicitly to Area.Scale here, and Area.Convert does
                ' the factor lookup, rounding and labelling.
                Result = SmartScience.Area.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Data_Transfert_Rate
                AlowMax = 12
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Data_Transfert_Rate.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Digital_Storage
                AlowMax = 21
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Digital_Storage.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Energy
                AlowMax = 9
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Energy.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Frequency
                AlowMax = 3
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Frequency.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Fuel_Economy
                AlowMax = 3
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Fuel_Economy.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Length
                AlowMax = 10
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Length.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Mass
                AlowMax = 9
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Mass.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Plane_Angle
                AlowMax = 5
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Plane_Angle.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Pressure
                AlowMax = 4
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Pressure.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Speed
                AlowMax = 4
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Speed.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Temperature
                AlowMax = 2
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Temperature.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Time
                AlowMax = 11
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Time.Convert(Value, UnitIn, UnitOut, Decimals)
            Case Info.Catalogue.Volume
                Result = SmartScience.Volume.Convert(Value, UnitIn, UnitOut, Decimals)
                ' For Volume the cap is applied after a first Convert call, and the Result
                ' returned comes from the call below, which uses the capped indices.
                AlowMax = 17
                If UnitIn > AlowMax Then UnitIn = AlowMax
                If UnitOut > AlowMax Then UnitOut = AlowMax
                Result = SmartScience.Volume.Convert(Value, UnitIn, UnitOut, Decimals)

        End Select

        ' If From matches no Case, Result is returned as New built it, with no conversion applied.
        Return Result
    End Function
End Class
End Namespace
