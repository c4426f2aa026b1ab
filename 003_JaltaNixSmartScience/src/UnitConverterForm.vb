' Drives a unit-converter form: choosing a category in Input_Type fills the two unit lists, and
' each change to the input unit, output unit, value or decimal count recomputes Output_Value and
' Output_Display from a ResultOutput returned by a converter. Every converter receives list
' positions rather than unit names, so the order in which units are added to Input_Scale and
' Output_Scale decides which unit an index means. A category change sets off a chain of handlers:
' selecting the first input unit raises Input_Scale_SelectedIndexChanged, which rebuilds
' Output_Scale in full, and the following output selection raises
' Output_Scale_SelectedIndexChanged, which does the conversion. The value handler sends two
' categories to their own Convert methods and the rest to Math.UnitConverter, while the
' output-unit and decimal handlers use Math.UnitConverter for every category.
Imports JaltaNix.SmartTests

''' <summary>
''' The handlers below keep no state of their own. Each one reads the current selections and values
''' straight from the controls every time it runs, so the controls' contents and order are the only
''' shared state.
''' </summary>
Public Class UnitConverterForm
    ''' <summary>
    ''' Rebuilds both unit lists for the newly chosen category and selects the first entry of each.
    ''' The Output_Scale entries added in this method are short-lived, because selecting the first
    ''' input unit at the end runs the input-unit handler, and that handler replaces Output_Scale
    ''' with its own full list.
    ''' </summary>
    Private Sub Input_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Input_Type.SelectedIndexChanged
        ' Both lists are emptied first so that no unit from the previous category remains.
        ' Clearing also leaves each SelectedIndex at -1, and the input-unit handler relies on that
        ' when it reads Output_Scale.SelectedIndex.
        Input_Scale.Items.Clear()
        Output_Scale.Items.Clear()
        ' The category is the Input_Type position cast to Info.Catalogue, so Input_Type's items
        ' must follow that enum's order. A position that matches no Case, such as -1, leaves both
        ' lists empty, and selecting index 0 at the end then throws ArgumentOutOfRangeException.
        Select Case CType(Input_Type.SelectedIndex, Info.Catalogue)
            Case Info.Catalogue.Area
                ' Eight area units with inch at position 0. This order is the index scheme that
                ' Area.Convert and Math.UnitConverter receive as the input position.
                Input_Scale.Items.Add(Area.ScaleToString(Area.Scale.inch))
                Input_Scale.Items.Add(Area.ScaleToString(Area.Scale.foot))
                Input_Scale.Items.Add(Area.ScaleToString(Area.Scale.yard))
                Input_Scale.Items.Add(Area.ScaleToString(Area.Scale.meter))
                Input_Scale.Items.Add(Area.ScaleToString(Area.Scale.acre))
                Input_Scale.Items.Add(Area.ScaleToString(Area.Scale.hectare))
                Input_Scale.Items.Add(Area.ScaleToString(Area.Scale.kilometer))
                Input_Scale.Items.Add(Area.ScaleToString(Area.Scale.mile))
                ' This output list leaves out the first input unit, so foot sits at position 0 for
                ' now. The input-unit handler swaps in the full eight-unit list, inch first,
                ' before Output_Scale gets a selection, so these seven entries never reach a
                ' converter.
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.foot))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.yard))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.meter))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.acre))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.hectare))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.kilometer))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.mile))
            Case Info.Catalogue.Data_Transfert_Rate
                ' Thirteen units from Bit to Terabyte, with decimal, binary and byte steps
                ' interleaved at each size. Their positions are what Data_Transfert_Rate.Convert
                ' receives from the value handler.
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Bit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kilobit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kibibit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kilobyte))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Megabit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Mebibit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Megabyte))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gigabit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gibibit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gigabyte))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Terabit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Tebibit))
                Input_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Terabyte))

                ' Twelve entries starting at Kilobit. Like the other shortened output lists in
                ' this method, it is discarded when the Input_Scale selection below rebuilds
                ' Output_Scale with all thirteen units.
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kilobit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kibibit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kilobyte))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Megabit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Mebibit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Megabyte))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gigabit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gibibit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gigabyte))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Terabit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Tebibit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Terabyte))
            Case Info.Catalogue.Digital_Storage
                ' Twenty-two storage units from Bit to Pebibyte, with bit, binary-bit, byte and
                ' binary-byte entries at each size.
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Bit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Bytes))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kilobit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kibibit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kilobyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kibibbyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Megabit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Mebibit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Megabyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Mebibyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gigabit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gibibit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gigabyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gibibyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Terabit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Tebibit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Terabyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Tebibyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Petabit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Pebibit))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Petabyte))
                Input_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Pebibyte))

                ' Twenty-one entries starting at Bytes, one fewer than the input list. They are
                ' replaced by the full list before any conversion uses them.
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Bytes))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kilobit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kibibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kilobyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kibibbyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Megabit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Mebibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Megabyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Mebibyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gigabit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gibibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gigabyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gibibyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Terabit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Tebibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Terabyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Tebibyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Petabit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Pebibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Petabyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Pebibyte))
            Case Info.Catalogue.Energy
                ' Ten energy units from Electronvolt to USTherm.
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Electronvolt))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Joule))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Foot_pound))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.GramCalorie))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.KiloJoule))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.BritishThermalUnit))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Watt_hour))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.KiloCalorie))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.kilowatt_hour))
                Input_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.USTherm))

                ' Nine entries starting at Joule, later replaced by the input-unit handler's
                ' ten-entry list.
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Joule))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Foot_pound))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.GramCalorie))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.KiloJoule))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.BritishThermalUnit))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Watt_hour))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.KiloCalorie))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.kilowatt_hour))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.USTherm))
            Case Info.Catalogue.Frequency
                ' Four frequency units, Hertz at position 0.
                Input_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Hertz))
                Input_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Kilohertz))
                Input_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Megahertz))
                Input_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Gigahertz))

                ' Three entries starting at Kilohertz. The rebuild restores Hertz at position 0
                ' before a selection is made.
                Output_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Kilohertz))
                Output_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Megahertz))
                Output_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Gigahertz))
            Case Info.Catalogue.Fuel_Economy
                ' Four fuel-economy units, mixing distance-per-volume scales with the
                ' volume-per-distance Litre_per_100_kilometres.
                Input_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.Imperial_Miles_per_Gallon))
                Input_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.US_Miles_per_Gallon))
                Input_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.Kilometer_per_Litre))
                Input_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.Litre_per_100_kilometres))

                ' Three entries without the imperial scale. The rebuild puts
                ' Imperial_Miles_per_Gallon back at position 0.
                Output_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.US_Miles_per_Gallon))
                Output_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.Kilometer_per_Litre))
                Output_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.Litre_per_100_kilometres))
            Case Info.Catalogue.Length
                ' Eleven length units from Nanometre to Nautical_Mile.
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Nanometre))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Micrometre))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Millimetre))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Centimetre))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Inch))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Foot))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Yard))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Metre))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Kilometre))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Mile))
                Input_Scale.Items.Add(Length.ScaleToString(Length.Scale.Nautical_Mile))

                ' Ten entries starting at Micrometre, replaced by the full eleven-entry list
                ' before any conversion runs.
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Micrometre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Millimetre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Centimetre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Inch))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Foot))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Yard))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Metre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Kilometre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Mile))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Nautical_Mile))
            Case Info.Catalogue.Mass
                ' Ten mass units from Microgram to Imperial_Ton.
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Microgram))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Milligram))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Gram))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Ounce))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Pound))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Kilogram))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Stone))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Tonne))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.US_Ton))
                Input_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Imperial_Ton))

                ' Nine entries starting at Milligram, replaced before use.
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Milligram))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Gram))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Ounce))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Pound))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Kilogram))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Stone))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Tonne))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.US_Ton))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Imperial_Ton))
            Case Info.Catalogue.Plane_Angle
                ' Six angle units from Second_of_Arc to Milliradian.
                Input_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Second_of_Arc))
                Input_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Minute_Of_Arc))
                Input_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Degree))
                Input_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Gradian))
                Input_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Radian))
                Input_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Milliradian))

                ' Five entries starting at Minute_Of_Arc, replaced before use.
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Minute_Of_Arc))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Degree))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Gradian))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Radian))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Milliradian))
            Case Info.Catalogue.Pressure
                ' Five pressure units, Bar at position 0.
                Input_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Bar))
                Input_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Pascal))
                Input_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Pound_per_SquareInch))
                Input_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Standard_Atmosphere))
                Input_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Torr))

                ' Unlike the earlier blocks, this output list matches the input list entry for
                ' entry, so its positions already line up with the input positions before the
                ' rebuild.
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Bar))
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Pascal))
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Pound_per_SquareInch))
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Standard_Atmosphere))
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Torr))
            Case Info.Catalogue.Speed
                ' Five speed units, Miles_per_Hour at position 0.
                Input_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Miles_per_Hour))
                Input_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Meter_per_Second))
                Input_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Foot_per_Second))
                Input_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Kilometer_per_Hour))
                Input_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Knot))

                ' Same five entries in the same order as the input list.
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Miles_per_Hour))
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Meter_per_Second))
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Foot_per_Second))
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Kilometer_per_Hour))
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Knot))
            Case Info.Catalogue.Temperature
                ' Three temperature units. Their conversions involve offsets as well as factors,
                ' so this category depends on the converter more than on any scaling factor.
                Input_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Celsius))
                Input_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Fahrenheit))
                Input_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Kelvin))

                ' Same three entries and order as the input list.
                Output_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Celsius))
                Output_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Fahrenheit))
                Output_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Kelvin))
            Case Info.Catalogue.Time
                ' Twelve time units from Nanosecond to Century.
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Nanosecond))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Microsecond))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Millisecond))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Second))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Minute))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Hour))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Day))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Week))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Month))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Year))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Decade))
                Input_Scale.Items.Add(Time.ScaleToString(Time.Scale.Century))

                ' Same twelve entries and order as the input list.
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Nanosecond))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Microsecond))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Millisecond))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Second))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Minute))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Hour))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Day))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Week))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Month))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Year))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Decade))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Century))
            Case Info.Catalogue.Volume
                ' Volume units come from the enum itself rather than from a hand-written list.
                ' [Enum].GetValues returns the members sorted by numeric value, so position k is
                ' the k-th smallest value, and it equals that value only if the members run 0, 1,
                ' 2 without gaps. Output_Scale gets nothing here and stays empty until the
                ' input-unit handler fills it.
                For Each Unit As Volume.Scale In [Enum].GetValues(GetType(Volume.Scale))
                    Input_Scale.Items.Add(Volume.ScaleToString(Unit))
                Next
        End Select
        ' Input_Scale was just cleared to -1, so setting 0 counts as a change and raises
        ' Input_Scale_SelectedIndexChanged at once. That handler reads Output_Scale.SelectedIndex
        ' as -1, rebuilds Output_Scale in full and updates Input_Display, all before the next
        ' statement runs.
        Input_Scale.SelectedIndex = 0
        ' Choosing position 0 raises Output_Scale_SelectedIndexChanged, which runs the first
        ' conversion for the new category. Trace for Area: the input is inch at 0 and, after the
        ' rebuild, the output is inch at 0, so Math.UnitConverter.Convert receives the value,
        ' Area's position, 0, 0 and the decimal count.
        Output_Scale.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs InitializeComponent before touching any control, because the designer code creates the
    ''' controls and attaches the Handles-clause handlers there.
    ''' </summary>
    Sub New()
        InitializeComponent()
        ' Starts the form at a value of 1. If this differs from the designer's value,
        ' Input_Value_ValueChanged runs immediately with whatever category and unit selections the
        ' designer left.
        Input_Value.Value = 1
    End Sub
    ''' <summary>
    ''' Runs on every change of the input unit, including the one set by the category handler. It
    ''' rebuilds the output list for the current category, selects the output unit picked before
    ''' again, and then refreshes Input_Display with the chosen value and unit name.
    ''' </summary>
    Private Sub Input_Scale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Input_Scale.SelectedIndexChanged
        ' After a category change the category handler has already cleared Output_Scale, so this
        ' is -1 then and no unit is selected again.
        Dim Chosen As Integer = Output_Scale.SelectedIndex
        ' Chosen always fits the rebuilt list. The category is unchanged unless the category
        ' handler ran first, and that handler leaves Output_Scale cleared to -1. Trace: with the
        ' output on meter, position 3 for Area, a new input unit sets Chosen to 3, clearing drops
        ' the index to -1, and restoring 3 afterwards converts to meter with the new input unit.
        Output_Scale.Items.Clear()
        ' Uses the same cast and precondition as the category handler. A position matching no Case
        ' leaves Output_Scale empty, and restoring Chosen then throws unless Chosen is -1.
        Select Case CType(Input_Type.SelectedIndex, Info.Catalogue)
            Case Info.Catalogue.Area
                ' The full eight-entry list with inch at 0, in the same order as Input_Scale. In
                ' every case of this method, output position k and input position k name the same
                ' unit.
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.inch))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.foot))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.yard))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.meter))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.acre))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.hectare))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.kilometer))
                Output_Scale.Items.Add(Area.ScaleToString(Area.Scale.mile))
            Case Info.Catalogue.Data_Transfert_Rate
                ' All thirteen units with Bit first, restoring the entry the category handler left
                ' out of its output list.
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Bit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kilobit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kibibit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Kilobyte))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Megabit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Mebibit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Megabyte))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gigabit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gibibit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Gigabyte))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Terabit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Tebibit))
                Output_Scale.Items.Add(Data_Transfert_Rate.ScaleToString(Data_Transfert_Rate.Scale.Terabyte))
            Case Info.Catalogue.Digital_Storage
                ' All twenty-two storage units, Bit first, matching Input_Scale position for
                ' position.
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Bit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Bytes))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kilobit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kibibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kilobyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Kibibbyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Megabit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Mebibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Megabyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Mebibyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gigabit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gibibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gigabyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Gibibyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Terabit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Tebibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Terabyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Tebibyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Petabit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Pebibit))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Petabyte))
                Output_Scale.Items.Add(Digital_Storage.ScaleToString(Digital_Storage.Scale.Pebibyte))
            Case Info.Catalogue.Energy
                ' All ten energy units, Electronvolt first.
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Electronvolt))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Joule))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Foot_pound))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.GramCalorie))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.KiloJoule))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.BritishThermalUnit))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.Watt_hour))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.KiloCalorie))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.kilowatt_hour))
                Output_Scale.Items.Add(Energy.ScaleToString(Energy.Scale.USTherm))
            Case Info.Catalogue.Frequency
                ' All four frequency units, Hertz first.
                Output_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Hertz))
                Output_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Kilohertz))
                Output_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Megahertz))
                Output_Scale.Items.Add(Frequency.ScaleToString(Frequency.Scale.Gigahertz))
            Case Info.Catalogue.Fuel_Economy
                ' All four fuel-economy units, Imperial_Miles_per_Gallon first.
                Output_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.Imperial_Miles_per_Gallon))
                Output_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.US_Miles_per_Gallon))
                Output_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.Kilometer_per_Litre))
                Output_Scale.Items.Add(Fuel_Economy.ScaleToString(Fuel_Economy.Scale.Litre_per_100_kilometres))
            Case Info.Catalogue.Length
                ' All eleven length units, Nanometre first.
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Nanometre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Micrometre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Millimetre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Centimetre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Inch))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Foot))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Yard))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Metre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Kilometre))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Mile))
                Output_Scale.Items.Add(Length.ScaleToString(Length.Scale.Nautical_Mile))
            Case Info.Catalogue.Mass
                ' All ten mass units, Microgram first.
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Microgram))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Milligram))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Gram))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Ounce))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Pound))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Kilogram))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Stone))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Tonne))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.US_Ton))
                Output_Scale.Items.Add(Mass.ScaleToString(Mass.Scale.Imperial_Ton))
            Case Info.Catalogue.Plane_Angle
                ' All six angle units, Second_of_Arc first.
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Second_of_Arc))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Minute_Of_Arc))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Degree))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Gradian))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Radian))
                Output_Scale.Items.Add(Plane_Angle.ScaleToString(Plane_Angle.Scale.Milliradian))
            Case Info.Catalogue.Pressure
                ' Same five pressure entries as the category handler added.
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Bar))
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Pascal))
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Pound_per_SquareInch))
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Standard_Atmosphere))
                Output_Scale.Items.Add(Pressure.ScaleToString(Pressure.Scale.Torr))
            Case Info.Catalogue.Speed
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Miles_per_Hour))
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Meter_per_Second))
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Foot_per_Second))
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Kilometer_per_Hour))
                Output_Scale.Items.Add(Speed.ScaleToString(Speed.Scale.Knot))
            Case Info.Catalogue.Temperature
                ' Same three temperature entries as the input list.
                Output_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Celsius))
                Output_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Fahrenheit))
                Output_Scale.Items.Add(Temperature.ScaleToString(Temperature.Scale.Kelvin))
            Case Info.Catalogue.Time
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Nanosecond))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Microsecond))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Millisecond))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Second))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Minute))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Hour))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Day))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Week))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Month))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Year))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Decade))
                Output_Scale.Items.Add(Time.ScaleToString(Time.Scale.Century))
            Case Info.Catalogue.Volume
                ' Walks the same enum as the Input_Scale loop, so both lists come out with the
                ' same count and the same order.
                For Each Unit As Volume.Scale In [Enum].GetValues(GetType(Volume.Scale))
                    Output_Scale.Items.Add(Volume.ScaleToString(Unit))
                Next
        End Select
        ' Selecting it again raises Output_Scale_SelectedIndexChanged, which converts with the new
        ' input unit.
        Output_Scale.SelectedIndex = Chosen
        ' Only the displayed text is rounded. Input_Value keeps its full value, and the converters
        ' receive it unrounded along with the decimal count. System.Math is written out in full
        ' because Math here also names the holder of UnitConverter. Rounding is to-even by
        ' default, so 2.345 at 2 decimals shows 2.34 and 2.5 at 0 decimals shows 2. Input_Decimals
        ' must stay within the digit range that Math.Round accepts for the value's type, or this
        ' call throws.
        Input_Display.Text = String.Format("{0} {1}", System.Math.Round(Input_Value.Value, Input_Decimals.Value), Input_Scale.Text)
    End Sub

    ''' <summary>
    ''' Runs whenever the input value changes. It recomputes the output in every category, through
    ''' the per-category classes for those listed in the Select Case and through Math.UnitConverter
    ''' for the others, and then refreshes Input_Display with the new value.
    ''' </summary>
    Private Sub Input_Value_ValueChanged(sender As Object, e As EventArgs) Handles Input_Value.ValueChanged
        ' Compares the raw Integer position with Info.Catalogue members through implicit
        ' conversion. The per-category Convert methods take only the two unit positions, while
        ' Math.UnitConverter also takes the category position.
        Select Case Input_Type.SelectedIndex
            Case Info.Catalogue.Area
                ' Area.Convert receives the unrounded value, both list positions and the decimal
                ' count. Because the input-unit handler rebuilt the lists, position k is the same
                ' unit on both sides.
                Dim result As ResultOutput = Area.Convert(Input_Value.Value, Input_Scale.SelectedIndex, Output_Scale.SelectedIndex, Input_Decimals.Value)
                Output_Value.Text = result.Value
                Output_Display.Text = result.Display
            Case Info.Catalogue.Data_Transfert_Rate
                Dim result As ResultOutput = Data_Transfert_Rate.Convert(Input_Value.Value, Input_Scale.SelectedIndex, Output_Scale.SelectedIndex, Input_Decimals.Value)
                ' Copies both parts of the ResultOutput as returned. The form applies no rounding
                ' of its own to them, so any rounding to Input_Decimals happens inside the
                ' converter.
                Output_Display.Text = result.Display
                Output_Value.Text = result.Value
            Case Else
                ' Handles every other category, and also a -1 position when nothing is selected,
                ' through the general converter with the category position as its second argument.
                Dim result As ResultOutput = Math.UnitConverter.Convert(Input_Value.Value, Input_Type.SelectedIndex, Input_Scale.SelectedIndex, Output_Scale.SelectedIndex, Input_Decimals.Value)
                Output_Value.Text = result.Value
                Output_Display.Text = result.Display
        End Select
        ' Refreshed after the conversion with the same rounding and format as in the input-unit
        ' handler: the rounded number, one space, then the selected input unit's text.
        Input_Display.Text = String.Format("{0} {1}", System.Math.Round(Input_Value.Value, Input_Decimals.Value), Input_Scale.Text)

    End Sub

    ''' <summary>
    ''' Runs when the decimal count changes and recomputes only the output side. Input_Display keeps
    ''' its earlier rounding until the value or the input unit changes next.
    ''' </summary>
    Private Sub Input_Decimals_ValueChanged(sender As Object, e As EventArgs) Handles Input_Decimals.ValueChanged
        ' This calls the general Math.UnitConverter with the category index as well as both scale
        ' indices. Input_Value_ValueChanged calls the per-category classes for two categories. All
        ' indices are passed as positions, so the list order rules above apply here too.
        Dim result As ResultOutput = Math.UnitConverter.Convert(Input_Value.Value, Input_Type.SelectedIndex, Input_Scale.SelectedIndex, Output_Scale.SelectedIndex, Input_Decimals.Value)
        ' The form copies Value and Display unchanged, so the new decimal count reaches the output
        ' only through the converter call.
        Output_Value.Text = result.Value
        Output_Display.Text = result.Display
    End Sub

    ''' <summary>
    ''' Raised by the user's own picks and by the selections the category and input-unit handlers
    ''' make in code, so this is the step that produces the output after either of those handlers.
    ''' It converts through Math.UnitConverter for every category, including Area and
    ''' Data_Transfert_Rate.
    ''' </summary>
    Private Sub Output_Scale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Output_Scale.SelectedIndexChanged
        ' Trace for Time with the input on Minute, position 4, and the output on Second, position
        ' 3: the call receives the value, Time's category position, 4, 3 and the decimal count.
        Dim result As ResultOutput = Math.UnitConverter.Convert(Input_Value.Value, Input_Type.SelectedIndex, Input_Scale.SelectedIndex, Output_Scale.SelectedIndex, Input_Decimals.Value)
        ' Overwrites whatever the value handler last wrote, so after a unit change both output
        ' controls reflect Math.UnitConverter's result.
        Output_Value.Text = result.Value
        Output_Display.Text = result.Display
    End Sub
End Class
