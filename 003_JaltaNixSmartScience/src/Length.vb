Imports JaltaNix.SmartTests

''' <summary>
''' All members are Shared and the class keeps no instance state. The ranges are the only data
''' shared between calls.
''' </summary>
Public Class Length
    ''' <summary>
    ''' Length scale
    ''' </summary>
    Public Enum Scale
        ''' <summary>
        ''' Declaration order fixes the values 0 to 10, which DetectScale stores in Size.
        ''' </summary>
        Nanometre
        Micrometre
        Millimetre
        Centimetre
        Inch
        Foot
        Yard
        Metre
        Kilometre
        Mile
        Nautical_Mile
    End Enum
    ''' <summary>
    ''' The measure in Nanometres 1 = Nanometre
    ''' </summary>
    Public Structure Range
        ''' <summary>
        ''' Both ends are inclusive nanometre counts. A value equal to RangeTo still belongs to this
        ''' range.
        ''' </summary>
        Public RangeFrom As ULong
        Public RangeTo As ULong
    End Structure


    ''' <summary>
    ''' Every range is in nanometres with inclusive ends. Each RangeFrom is the previous RangeTo
    ''' plus 1 and equals one of its unit, e.g. Inch starts at 25,400,000 nm. DetectScale reads
    ''' these shared fields on every call, so changing one moves the boundary for all callers and
    ''' can open a gap or an overlap.
    ''' </summary>
    Public Shared Nanometre As Range = New Range() With {.RangeFrom = 0, .RangeTo = 999}
    Public Shared Micrometre As Range = New Range() With {.RangeFrom = 1000, .RangeTo = 999999}
    Public Shared Millimetre As Range = New Range() With {.RangeFrom = 1000000, .RangeTo = 9999999}
    Public Shared Centimetre As Range = New Range() With {.RangeFrom = 10000000, .RangeTo = 25399999}
    Public Shared Inch As Range = New Range() With {.RangeFrom = 25400000, .RangeTo = 304799999}
    Public Shared Foot As Range = New Range() With {.RangeFrom = 304800000, .RangeTo = 914399999}
    Public Shared Yard As Range = New Range() With {.RangeFrom = 914400000, .RangeTo = 999999999}
    Public Shared Metre As Range = New Range() With {.RangeFrom = 1000000000, .RangeTo = 999999999999}
    Public Shared Kilometre As Range = New Range() With {.RangeFrom = 1000000000000, .RangeTo = 1608999999999}
    ''' <summary>
    ''' Mile is taken as 1609 m here. The Mile conversion factors in Convert use the same figure,
    ''' e.g. 1.15102548166563 = 1852 / 1609.
    ''' </summary>
    Public Shared Mile As Range = New Range() With {.RangeFrom = 1609000000000, .RangeTo = 1851999999999}
    Public Shared Nautical_Mile As Range = New Range() With {.RangeFrom = 1852000000000, .RangeTo = 99999999999999}


    ''' <summary>
    ''' Convert a value to another ie Inch to Centimetre or Foot to Inch
    ''' <example>
    ''' <code>
    ''' Dim Value As ResultOutput
    ''' 'Convert 1 Foot to Inch
    ''' Value = Length.Convert(1, Length.Scale.Foot, Length.Scale.Inch)
    ''' 'Convert 994 Nanometre to nanometre
    ''' Value = Length.Convert(994, Length.Scale.Nanometre, Length.Scale.Nanometre, Decimals:=0)
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="Value">The value to convert from</param>
    ''' <param name="UnitIn">The current unit</param>
    ''' <param name="UnitOut">The unit to convert to</param>
    ''' <param name="Decimals">Decimal places default 2</param>
    ''' <returns>ResultOutput</returns>
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As ResultOutput
        ' These defaults are what comes back when UnitIn and UnitOut differ and either is not a
        ' defined Scale value. No Case matches, so Value stays 0 and Display ends with an empty
        ' label.
        Dim ReturnResult As New ResultOutput
        With ReturnResult
            .Display = ""
            .Size = UnitOut
            .Value = 0
        End With
        ' The same unit returns the input unchanged. Value is a Double, so callers can
        ' pass fractional or negative lengths.
        If UnitIn = UnitOut Then
            ReturnResult.Value = Value
        Else
        Select Case UnitIn
            ' The / operator in VB always divides as floating point, even for two integers, so
            ' small inputs are not truncated to 0. For example, 994 nm to Micrometre is 0.994
            ' before rounding and 0.99 after with the default two decimals.
            Case Scale.Nanometre
                ' Each divisor is the nanometre count of the target unit, the same figure as that
                ' unit's RangeFrom. For example, 2,540,000,000 / 25,400,000 = 100 inches.
                Select Case UnitOut
                    Case Scale.Micrometre '1,000 nm = 1 µm Nanometre to Micrometre
                        ReturnResult.Value = Value / 1000
                    Case Scale.Millimetre '1,000,000 nm = 1 mm
                        ReturnResult.Value = Value / 1000000
                    Case Scale.Centimetre '10,000,000 nm = 1 cm
                        ReturnResult.Value = Value / 10000000
                    Case Scale.Inch '25,400,000 nm = 1 in
                        ReturnResult.Value = Value / 25400000.0
                    Case Scale.Foot '304,800,000 nm = 1 ft
                        ReturnResult.Value = Value / 304800000.0
                    Case Scale.Yard '914,400,000 nm = 1 yd
                        ReturnResult.Value = Value / 914400000.0
                    Case Scale.Metre '1,000,000,000 nm = 1 m
                        ReturnResult.Value = Value / 1000000000
                    Case Scale.Kilometre '1,000,000,000,000 nm = 1 km
                        ReturnResult.Value = Value / 1000000000000
                    Case Scale.Mile '1,609,000,000,000 nm = 1 mi
                        ReturnResult.Value = Value / 1609000000000.0
                    Case Scale.Nautical_Mile '1,852,000,000,000 nm = 1 nmi
                        ReturnResult.Value = Value / 1852000000000.0
                End Select
            Case Scale.Micrometre
                Select Case UnitOut
                    Case Scale.Nanometre '1 µm = 1,000 nm
                        ReturnResult.Value = Value / 0.001
                    Case Scale.Millimetre '1 µm = 0.0010000000000000 mm
                        ReturnResult.Value = Value / 1000
                    Case Scale.Centimetre 'µm to cm: 1 µm × 10-4 = 0.00010000000000000 cm
                        ReturnResult.Value = Value / 10000
                    Case Scale.Inch '  µm to in: 1 µm × 0.000039370078740157 = 0.000039370078740157 in
                        ' The micrometre divisors are the nanometre counts divided by 1,000. For
                        ' example, 25,400 µm per inch, so 50,800 µm gives 2 in.
                        ReturnResult.Value = Value / 25400
                    Case Scale.Foot ' µm to ft: 1 µm × 0.0000032808398950131 = 0.0000032808398950131 ft
                        ReturnResult.Value = Value / 304800
                    Case Scale.Yard ' µm to yd: 1 µm × 0.0000010936132983377 = 0.0000010936132983377 yd
                        ReturnResult.Value = Value / 914400
                    Case Scale.Metre ' 1 µm = 0.000001 m
                        ReturnResult.Value = Value / 1000000
                    Case Scale.Kilometre ' 1 µm = 0.000000001 km
                        ReturnResult.Value = Value / 1000000000
                    Case Scale.Mile ' 1 µm = 0.00000000062137119223733 mi
                        ReturnResult.Value = Value / 1609000000
                    Case Scale.Nautical_Mile ' µm to nmi: 1 µm × 5.3995680345572E-10 = 5.3995680345572E-10 nmi
                        ReturnResult.Value = Value / 1852000000
                End Select
            Case Scale.Millimetre
                Select Case UnitOut
                    Case Scale.Nanometre 'mm to nm, decimal: 1 mm = 1,000,000 nm
                        ReturnResult.Value = Value / 0.000001
                    Case Scale.Micrometre ' 1 mm = 1,000 µm
                        ReturnResult.Value = Value / 0.001
                    Case Scale.Centimetre '1 mm = 0.1 cm
                        ReturnResult.Value = Value / 10
                    Case Scale.Inch ' 1 mm = 0.039370078740157 in
                        ' 25.4 mm per inch, so 254 mm gives 10 in.
                        ReturnResult.Value = Value / 25.4
                    Case Scale.Foot '  1 mm = 0.0032808398950131 ft
                        ReturnResult.Value = Value / 304.8
                    Case Scale.Yard '  1 mm = 0.0010936132983377 yd
                        ReturnResult.Value = Value / 914.4
                    Case Scale.Metre '  1 mm = 0.001 m
                        ReturnResult.Value = Value / 1000
                    Case Scale.Kilometre '  1 mm = 0.000001 km
                        ReturnResult.Value = Value / 1000000
                    Case Scale.Mile ' 1 mm = 0.00000062137119223733 mi
                        ReturnResult.Value = Value / 1609000
                    Case Scale.Nautical_Mile '  1 mm = 0.00000053995680345572 nmi
                        ReturnResult.Value = Value / 1852000
                End Select
            Case Scale.Centimetre
                Select Case UnitOut
                    Case Scale.Nanometre ' cm to nm: 1 cm = 10,000,000 nm
                        ReturnResult.Value = Value / 0.0000001
                    Case Scale.Micrometre ' cm to µm: 1 cm = 10,000 µm
                        ReturnResult.Value = Value / 0.0001
                    Case Scale.Millimetre ' cm to mm: 1 cm = 10 mm
                        ReturnResult.Value = Value / 0.1
                    Case Scale.Inch ' cm to in: 1 cm = 0.39370078740157 in
                        ' 2.54, 30.48 and 91.44 cm per inch, foot and yard. For example, 254 cm
                        ' gives 100 in.
                        ReturnResult.Value = Value / 2.54
                    Case Scale.Foot '  cm to ft: 1 cm = 0.032808398950131 ft
                        ReturnResult.Value = Value / 30.48
                    Case Scale.Yard '  cm to yd: 1 cm = 0.010936132983377 yd
                        ReturnResult.Value = Value / 91.44
                    Case Scale.Metre '  cm to m: 1 cm = 0.01 m
                        ReturnResult.Value = Value / 100
                    Case Scale.Kilometre '  cm to km: 1 cm = 0.00001 km
                        ReturnResult.Value = Value / 100000
                    Case Scale.Mile '  cm to mi: 1 cm = 0.0000062137119223733 mi
                        ReturnResult.Value = Value / 160900
                    Case Scale.Nautical_Mile ' cm to nmi: 1 cm = 0.000005399568034557 nmi
                        ReturnResult.Value = Value / 185200
                End Select
            Case Scale.Inch
                Select Case UnitOut
                    Case Scale.Nanometre 'in to nm: 1 in = 25,400,000 nm
                        ReturnResult.Value = Value / 0.00000003937007874015748
                    Case Scale.Micrometre ' in to µm: 1 in = 25,400 µm
                        ReturnResult.Value = Value / 0.00003937007874015748
                    Case Scale.Millimetre 'in to mm: 1 in = 25.4 mm
                        ReturnResult.Value = Value / 0.039370078740157480
                    Case Scale.Centimetre 'in to cm: 1 in = 2.54 cm
                        ReturnResult.Value = Value / 0.393700787401575
                    Case Scale.Foot 'in to ft: 1 in = 0.083333333333333 ft
                        ' 12 in per foot and 36 in per yard. For example, 30 in gives 2.5 ft.
                        ReturnResult.Value = Value / 12
                    Case Scale.Yard ' in to yd: 1 in = 0.027777777777778 yd
                        ReturnResult.Value = Value / 36
                    Case Scale.Metre ' in to m: 1 in = 0.0254 m
                        ' 39.3700787401575 is 1 / 0.0254, so dividing by it gives metres. For
                        ' example, 3937 in gives 99.9998, shown as 100 with two decimals.
                        ReturnResult.Value = Value / 39.3700787401575
                    Case Scale.Kilometre ' in to km: 1 in = 0.0000254 km
                        ReturnResult.Value = Value / 39370.0787401575
                    Case Scale.Mile ' in to mi: 1 in = 0.0000157828282828283 mi
                        ReturnResult.Value = Value / 63346.4566929134
                    Case Scale.Nautical_Mile '   in to nmi: 1 in = 0.000013714902807775 nmi
                        ReturnResult.Value = Value / 72913.3858267717
                End Select
            Case Scale.Foot
                Select Case UnitOut
                    Case Scale.Nanometre '   ft to nm: 1 ft = 304,800,000 nm
                        ReturnResult.Value = Value / 0.00000000328083989501312
                    Case Scale.Micrometre '  ft to µm: 1 ft = 304,800 µm
                        ReturnResult.Value = Value / 0.00000328083989501312
                    Case Scale.Millimetre '  ft to mm: 1 ft = 304.8 mm
                        ReturnResult.Value = Value / 0.00328083989501312
                    Case Scale.Centimetre ' ft to cm: 1 ft = 30.48 cm
                        ReturnResult.Value = Value / 0.0328083989501312
                    Case Scale.Inch ' ft to in: 1 ft = 12 in
                        ReturnResult.Value = Value / 0.0833333333333333
                    Case Scale.Yard ' ft to yd: 1 ft = 0.33333333333333 yd
                        ReturnResult.Value = Value / 3
                    Case Scale.Metre ' ft to m: 1 ft = 0.3048 m
                        ' 3.28083989501312 is 1 / 0.3048. For example, 10 ft gives 3.048, shown as
                        ' 3.05 with two decimals.
                        ReturnResult.Value = Value / 3.28083989501312
                    Case Scale.Kilometre ' ft to km: 1 ft = 0.0003048 km
                        ReturnResult.Value = Value / 3280.83989501312
                    Case Scale.Mile '  ft to mi: 1 ft = 0.00018939393939394 mi
                        ReturnResult.Value = Value / 5278.87139107612
                    Case Scale.Nautical_Mile ' ft to nmi: 1 ft = 0.00016457883369133 nmi
                        ReturnResult.Value = Value / 6076.1154855643
                End Select
            Case Scale.Yard
                Select Case UnitOut
                    Case Scale.Nanometre '   yd to nm: 1 yd = 914,400,000 nm
                        ReturnResult.Value = Value / 0.00000000109361329833771
                    Case Scale.Micrometre '  yd to µm: 1 yd = 914,400 µm
                        ReturnResult.Value = Value / 0.00000109361329833771
                    Case Scale.Millimetre '  yd to mm: 1 yd = 914.4 mm
                        ReturnResult.Value = Value / 0.00109361329833771
                    Case Scale.Centimetre '  yd to cm: 1 yd = 91.44 cm
                        ReturnResult.Value = Value / 0.0109361329833771
                    Case Scale.Inch ' yd to in: 1 yd = 36 in
                        ReturnResult.Value = Value / 0.0277777777777778
                    Case Scale.Foot ' yd to ft: 1 yd = 3 ft
                        ReturnResult.Value = Value / 0.333333333333333
                    Case Scale.Metre '  yd to m: 1 yd = 0.9144 m
                        ' 1.09361329833771 is 1 / 0.9144, so 100 yd gives 91.44 m.
                        ReturnResult.Value = Value / 1.09361329833771
                    Case Scale.Kilometre '  yd to km: 1 yd = 0.0009144 km
                        ReturnResult.Value = Value / 1093.61329833771
                    Case Scale.Mile '  yd to mi: 1 yd = 0.00056818181818182 mi
                        ReturnResult.Value = Value / 1759.62379702537
                    Case Scale.Nautical_Mile ' yd to nmi: 1 yd = 0.00049373650107991 nmi
                        ReturnResult.Value = Value / 2025.37182852143
                End Select
            Case Scale.Metre
                Select Case UnitOut
                    Case Scale.Nanometre '   m to nm: 1 m = 1,000,000,000 nm
                        ReturnResult.Value = Value / 0.000000001
                    Case Scale.Micrometre '  m to µm: 1 m = 1,000,000 µm
                        ReturnResult.Value = Value / 0.000001
                    Case Scale.Millimetre '  m to mm: 1 m = 1,000 mm
                        ReturnResult.Value = Value / 0.001
                    Case Scale.Centimetre '  m to cm: 1 m = 100 cm
                        ReturnResult.Value = Value / 0.01
                    Case Scale.Inch '  m to in: 1 m = 39.370078740157 in
                        ReturnResult.Value = Value / 0.0254
                    Case Scale.Foot '  m to ft: 1 m = 3.2808398950131 ft
                        ReturnResult.Value = Value / 0.3048
                    Case Scale.Yard '  m to yd: 1 m = 1.0936132983377 yd
                        ReturnResult.Value = Value / 0.9144
                    Case Scale.Kilometre '  m to km: 1 m = 0.001 km
                        ReturnResult.Value = Value / 1000
                    Case Scale.Mile '  m to mi: 1 m = 0.00062137119223733 mi
                        ' The 1609 m per mile matches the Mile range, and 1852 m per nautical mile
                        ' matches the Nautical_Mile range.
                        ReturnResult.Value = Value / 1609
                    Case Scale.Nautical_Mile '  m to nmi: 1 m = 0.00053995680345572 nmi
                        ReturnResult.Value = Value / 1852
                End Select
            Case Scale.Kilometre
                Select Case UnitOut
                    Case Scale.Nanometre '  km to nm: 1 km = 1,000,000,000,000 nm
                        ReturnResult.Value = Value / 0.000000000001
                    Case Scale.Micrometre ' km to µm: 1 km = 1,000,000,000 µm
                        ReturnResult.Value = Value / 0.000000001
                    Case Scale.Millimetre '  km to mm: 1 km = 1,000,000 mm
                        ReturnResult.Value = Value / 0.000001
                    Case Scale.Centimetre '  km to cm: 1 km = 100,000 cm
                        ReturnResult.Value = Value / 0.00001
                    Case Scale.Inch ' km to in: 1 km = 39370.078740157 in
                        ReturnResult.Value = Value / 0.0000254
                    Case Scale.Foot '  km to ft: 1 km = 3280.83989501312 ft
                        ReturnResult.Value = Value / 0.0003048
                    Case Scale.Yard ' km to yd: 1 km = 1093.61329833771 yd
                        ReturnResult.Value = Value / 0.0009144
                    Case Scale.Metre ' km to m: 1 km = 1000 m
                        ReturnResult.Value = Value / 0.001
                    Case Scale.Mile ' km to mi: 1 km = 0.62137119223733 mi
                        ' 1.609 km per mile. For example, 16 km gives 9.944, shown as 9.94.
                        ReturnResult.Value = Value / 1.609
                    Case Scale.Nautical_Mile ' km to nmi: 1 km = 0.53995680345572 nmi
                        ReturnResult.Value = Value / 1.852
                End Select
            Case Scale.Mile
                Select Case UnitOut
                    Case Scale.Nanometre '  mi to nm: 1 mi = 1,609,000,000,000 nm
                        ReturnResult.Value = Value / 0.000000000000621504039776259
                    Case Scale.Micrometre ' mi to µm: 1 mi = 1,609,000,000 µm
                        ReturnResult.Value = Value / 0.000000000621504039776258
                    Case Scale.Millimetre '  mi to mm: 1 mi = 1,609,000 mm
                        ReturnResult.Value = Value / 0.000000621504039776259
                    Case Scale.Centimetre '  mi to cm: 1 mi = 160,900 cm
                        ReturnResult.Value = Value / 0.00000621504039776259
                    Case Scale.Inch ' mi to in: 1 mi = 63360 in
                        ReturnResult.Value = Value / 0.000015786202610317
                    Case Scale.Foot '  mi to ft: 1 mi = 5280 ft
                        ReturnResult.Value = Value / 0.00018943443132380390
                    Case Scale.Yard ' mi to yd: 1 mi = 1760 yd
                        ReturnResult.Value = Value / 0.000568303293971411
                    Case Scale.Metre ' mi to m: 1 mi = 1609 m
                        ReturnResult.Value = Value / 0.00062150403977625870
                    Case Scale.Kilometre ' mi to km: 1 mi = 1.609 km
                        ReturnResult.Value = Value / 0.62150403977625870
                    Case Scale.Nautical_Mile '  mi to nmi: 1 mi = 0.86879049676025917 nmi
                        ' 1.15102548166563 is 1852 / 1609, the nautical mile over the 1609 m mile
                        ' used by the Mile range.
                        ReturnResult.Value = Value / 1.15102548166563
                End Select
            Case Scale.Nautical_Mile
                Select Case UnitOut
                    Case Scale.Nanometre '  nmi to nm: 1 nmi = 1,852,000,000,000 nm
                        ReturnResult.Value = Value / 0.000000000000539956803455724
                    Case Scale.Micrometre ' nmi to µm: 1 nmi = 1,852,000,000 µm
                        ReturnResult.Value = Value / 0.000000000539956803455723
                    Case Scale.Millimetre '  nmi to mm: 1 nmi = 1,852,000 mm
                        ReturnResult.Value = Value / 0.000000539956803455723
                    Case Scale.Centimetre '  nmi to cm: 1 nmi = 185,200 cm
                        ReturnResult.Value = Value / 0.00000539956803455723
                    Case Scale.Inch '  nmi to in: 1 nmi = 72,913.3858267711 in
                        ReturnResult.Value = Value / 0.0000137149028077754
                    Case Scale.Foot '  nmi to ft: 1 nmi = 6076.115485564 ft
                        ReturnResult.Value = Value / 0.000164578833693305
                    Case Scale.Yard '  nmi to yd: 1 nmi = 2025.37182852143 yd
                        ReturnResult.Value = Value / 0.000493736501079914
                    Case Scale.Metre '  nmi to m: 1 nmi = 1852 m
                        ReturnResult.Value = Value / 0.000539956803455724
                    Case Scale.Kilometre '  nmi to km: 1 nmi = 1852 m
                        ReturnResult.Value = Value / 0.539956803455723
                    Case Scale.Mile '  nmi to mi:1 nmi = 1.15102548166563 mi
                        ' 0.868790496760259 is 1609 / 1852, the inverse of the divisor used from
                        ' Mile to Nautical_Mile.
                        ReturnResult.Value = Value / 0.868790496760259
                End Select
        End Select
        End If

        ReturnResult.Size = UnitOut
        ' Math.Round sends midpoints to the even digit by default. A negative Decimals throws
        ' ArgumentOutOfRangeException.
        ReturnResult.Value = System.Math.Round(ReturnResult.Value, Decimals)
        ' String.Format uses the current culture, so the decimal separator in Display follows the
        ' thread's culture. The label is always singular, e.g. "12 Inch".
        ReturnResult.Display = String.Format("{0} {1}", ReturnResult.Value, ScaleToString(ReturnResult.Size))

        Return ReturnResult
    End Function

    ''' <summary>
    ''' Detect the length scale from a value in Nanometres
    ''' <example>
    ''' <code>
    '''  Dim results As ResultOutput = DetectScale(Nanometres)
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="Value">The value you want to detect the scale from</param>
    ''' <returns>ResultOutput</returns>
    Public Shared Function DetectScale(Value As ULong) As ResultOutput
        Dim ReturnResult As New ResultOutput
        ' Value stays in nanometres. Only Size and the label reflect the detected unit, so
        ' 25,400,000 comes back as Value 25400000 with Size Inch.
        ReturnResult.Value = System.Math.Round(CDec(Value), 2)
        Select Case True
            ' The first true case wins. The ranges start at 0 and are contiguous and
            ' non-overlapping, so every ULong matches exactly one case, and case order affects
            ' only how many tests run, not the result.
            Case (Value >= Nanometre.RangeFrom) And (Value <= Nanometre.RangeTo)
                ReturnResult.Size = Scale.Nanometre
            Case (Value >= Micrometre.RangeFrom) And (Value <= Micrometre.RangeTo)
                ReturnResult.Size = Scale.Micrometre
            Case (Value >= Millimetre.RangeFrom) And (Value <= Millimetre.RangeTo)
                ReturnResult.Size = Scale.Millimetre
            Case (Value >= Centimetre.RangeFrom) And (Value <= Centimetre.RangeTo)
                ReturnResult.Size = Scale.Centimetre
            Case (Value >= Inch.RangeFrom) And (Value <= Inch.RangeTo)
                ReturnResult.Size = Scale.Inch
            Case (Value >= Foot.RangeFrom) And (Value <= Foot.RangeTo)
                ReturnResult.Size = Scale.Foot
            Case (Value >= Yard.RangeFrom) And (Value <= Yard.RangeTo)
                ReturnResult.Size = Scale.Yard
            Case (Value >= Metre.RangeFrom) And (Value <= Metre.RangeTo)
                ReturnResult.Size = Scale.Metre
            Case (Value >= Kilometre.RangeFrom) And (Value <= Kilometre.RangeTo)
                ReturnResult.Size = Scale.Kilometre
            Case (Value >= Mile.RangeFrom) And (Value <= Mile.RangeTo)
                ReturnResult.Size = Scale.Mile
            ' No upper bound is checked here. Anything from 1,852,000,000,000 nm up to
            ' ULong.MaxValue is labelled Nautical Mile, including values above
            ' Nautical_Mile.RangeTo.
            Case Value >= Nautical_Mile.RangeFrom
                ReturnResult.Size = Scale.Nautical_Mile
        End Select
        ReturnResult.Display = String.Format("{0} {1}", System.Math.Round(ReturnResult.Value, 2), ScaleToString(ReturnResult.Size))
        Return ReturnResult
    End Function
    ''' <summary>
    ''' Convert the Scale enum to its string value
    ''' <example>
    '''  Dim ScaleText As String = ScaleToString(2)
    ''' </example>
    ''' </summary>
    Public Shared Function ScaleToString(Value As Scale) As String
        ' An undefined Scale value matches no case and returns this empty string.
        Dim ReturnValue As String = ""
        Select Case Value
            Case Scale.Nanometre
                ReturnValue = "Nanometre"
            Case Scale.Micrometre
                ReturnValue = "Micrometre"
            Case Scale.Millimetre
                ReturnValue = "Millimetre"
            Case Scale.Centimetre
                ReturnValue = "Centimetre"
            Case Scale.Inch
                ReturnValue = "Inch"
            Case Scale.Foot
                ReturnValue = "Foot"
            Case Scale.Yard
                ReturnValue = "Yard"
            Case Scale.Metre
                ReturnValue = "Metre"
            Case Scale.Kilometre
                ReturnValue = "Kilometre"
            Case Scale.Mile
                ReturnValue = "Mile"
            Case Scale.Nautical_Mile
                ' Scale.ToString would give "Nautical_Mile". This mapping yields the label with a
                ' space instead.
                ReturnValue = "Nautical Mile"
        End Select
        Return ReturnValue
    End Function
End Class
