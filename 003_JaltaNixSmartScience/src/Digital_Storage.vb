Imports JaltaNix.SmartTests

''' <summary>
''' Shared helpers for storage units. Convert uses literal factors and never reads the Range fields,
''' so editing a Range changes DetectScale only.
''' </summary>
Public Class Digital_Storage
    ''' <summary>
    ''' Scale of digital storage unit
    ''' </summary>
    Public Enum Scale
        ''' <summary>
        ''' Member order fixes the values 0 to 21 that DetectScale writes into Size. From Kilobit
        ''' upward each prefix level runs decimal bit, binary bit, decimal
        ''' byte, binary byte.
        ''' </summary>
        Bit
        ''' <summary>
        ''' Bytes has value 1. Its Range starts at 8 and the Bit block of Convert divides by 8 for
        ''' it, so one byte counts as eight bits in both methods.
        ''' </summary>
        Bytes
        ''' <summary>
        ''' Kilobit has value 2. Inserting a member above it would shift every later value up to
        ''' Pebibyte's 21, so any integer cast to Scale would then name a different unit.
        ''' </summary>
        Kilobit
        Kibibit
        Kilobyte
        ''' <summary>
        ''' Kibibbyte has value 5. The same name, as written, is used for its Range field, for its
        ''' Case in every Convert block and for the label ScaleToString returns, so a rename must
        ''' touch all of them together.
        ''' </summary>
        Kibibbyte
        ''' <summary>
        ''' Megabit, value 6, opens the second prefix level. Because levels repeat every four
        ''' members from Kilobit, (value - 2) \ 4 gives the level and (value - 2) Mod 4 gives the
        ''' place in it. For example, Gibibyte's 13 gives level 2 and place 3, a binary byte.
        ''' </summary>
        Megabit
        Mebibit
        Megabyte
        Mebibyte
        Gigabit
        Gibibit
        Gigabyte
        Gibibyte
        Terabit
        Tebibit
        Terabyte
        Tebibyte
        Petabit
        Pebibit
        Petabyte
        ''' <summary>
        ''' Pebibyte has value 21 and is the last member. DetectScale's last, open-ended Case maps
        ''' to it, and ScaleToString's last Case labels it. A unit added after it would need a Case
        ''' in both, a new block in Convert and a new target in every existing block.
        ''' </summary>
        Pebibyte
    End Enum
    ''' <summary>
    ''' Range of digital storage unit
    ''' </summary>
    Public Structure Range
        ''' <summary>
        ''' Inclusive lower bound, in bits. For every unit except Bit it equals the divisor Convert
        ''' uses when converting from Scale.Bit, e.g. 8 for Bytes and 1049000 for Mebibit.
        ''' </summary>
        Dim RangeFrom As ULong
        ''' <summary>
        ''' Inclusive upper bound, in bits. Up to Tebibyte each RangeTo is one below the next
        ''' RangeFrom. The peta ranges share their end points with the next range, and DetectScale
        ''' gives such a shared value to the lower unit.
        ''' </summary>
        Dim RangeTo As ULong
    End Structure
    ''' <summary>
    ''' The ranges cover 0 through 9999999999999999 with no gap, so every count maps to some unit.
    ''' The fields are Public Shared and writable, and DetectScale reads them on each call.
    ''' </summary>
    Public Shared Bit As Range = New Range() With {.RangeFrom = 0, .RangeTo = 7}
    ''' <summary>
    ''' Bytes runs from 8 to 999 bits. 999 is one below Kilobit.RangeFrom, so the two Cases in
    ''' DetectScale meet without overlap.
    ''' </summary>
    Public Shared Bytes As Range = New Range() With {.RangeFrom = 8, .RangeTo = 999}
    ''' <summary>
    ''' Kilobit spans only 24 counts, 1000 to 1023, because Kibibit begins at 1024. A count of 1023
    ''' reports as Kilobit and 1024 as Kibibit.
    ''' </summary>
    Public Shared Kilobit As Range = New Range() With {.RangeFrom = 1000, .RangeTo = 1023}
    ''' <summary>
    ''' Kibibit covers 1024 up to 7999. The top count, 7999, is 7999 / 1024 = 7.81 Kibibit when
    ''' passed through Convert.
    ''' </summary>
    Public Shared Kibibit As Range = New Range() With {.RangeFrom = 1024, .RangeTo = 7999}
    ''' <summary>
    ''' Kilobyte covers 8000 through 8191, 192 counts, ending just below Kibibbyte's start of 8192 =
    ''' 8 × 1024.
    ''' </summary>
    Public Shared Kilobyte As Range = New Range() With {.RangeFrom = 8000, .RangeTo = 8191}
    ''' <summary>
    ''' Kibibbyte runs up to 999999, so a count just under a million, such as 999999, reports as
    ''' Kibibbyte rather than Kilobyte.
    ''' </summary>
    Public Shared Kibibbyte As Range = New Range() With {.RangeFrom = 8192, .RangeTo = 999999}
    ''' <summary>
    ''' Megabit ends at 1048999, one below Mebibit.RangeFrom. A count of 1048576 bits (2^20)
    ''' therefore falls here and reports as Megabit.
    ''' </summary>
    Public Shared Megabit As Range = New Range() With {.RangeFrom = 1000000, .RangeTo = 1048999}
    ''' <summary>
    ''' Mebibit starts at 1049000, the same figure Convert divides by for Bit to Mebibit. Editing
    ''' only this RangeFrom moves DetectScale's boundary while Convert keeps 1049000.
    ''' </summary>
    Public Shared Mebibit As Range = New Range() With {.RangeFrom = 1049000, .RangeTo = 7999999}
    ''' <summary>
    ''' Megabyte runs from 8000000 to 8388999. The next count, 8389000, is Mebibyte.RangeFrom and
    ''' also the source size in Convert's Mebibyte block.
    ''' </summary>
    Public Shared Megabyte As Range = New Range() With {.RangeFrom = 8000000, .RangeTo = 8388999}
    ''' <summary>
    ''' Mebibyte is the widest range below the giga level, from 8389000 to 999999999, so any
    ''' nine-digit count from 8389000 up reports here.
    ''' </summary>
    Public Shared Mebibyte As Range = New Range() With {.RangeFrom = 8389000, .RangeTo = 999999999}
    ''' <summary>
    ''' Gigabit covers 1000000000 to 1073999999. A count of 1073741824 (2^30) lies inside it and so
    ''' reports as Gigabit.
    ''' </summary>
    Public Shared Gigabit As Range = New Range() With {.RangeFrom = 1000000000, .RangeTo = 1073999999}
    ''' <summary>
    ''' Gibibit starts at 1074000000, the source size Convert's Gibibit block divides into. The
    ''' boundary and the factors agree only while both keep that figure.
    ''' </summary>
    Public Shared Gibibit As Range = New Range() With {.RangeFrom = 1074000000, .RangeTo = 7999999999}
    ''' <summary>
    ''' Gigabyte ends at 8589999999. A count of 8589934592 (2^33) falls in this range, one step
    ''' below Gibibyte.
    ''' </summary>
    Public Shared Gigabyte As Range = New Range() With {.RangeFrom = 8000000000, .RangeTo = 8589999999}
    ''' <summary>
    ''' Gibibyte covers 8590000000 through 999999999999, so every count below one trillion bits that
    ''' passes the Gigabyte range reports as Gibibyte.
    ''' </summary>
    Public Shared Gibibyte As Range = New Range() With {.RangeFrom = 8590000000, .RangeTo = 999999999999}
    ''' <summary>
    ''' Terabit spans 1000000000000 to 1099999999999, ending one below Tebibit's 1100000000000.
    ''' </summary>
    Public Shared Terabit As Range = New Range() With {.RangeFrom = 1000000000000, .RangeTo = 1099999999999}
    ''' <summary>
    ''' Tebibit starts at 1100000000000. A count of 1099511627776 (2^40) is below that start and
    ''' reports as Terabit.
    ''' </summary>
    Public Shared Tebibit As Range = New Range() With {.RangeFrom = 1100000000000, .RangeTo = 7999999999999}
    ''' <summary>
    ''' Terabyte runs from 8000000000000 to 8795999999999, one below Tebibyte's 8796000000000, which
    ''' is also Convert's Tebibyte divisor from Bit.
    ''' </summary>
    Public Shared Terabyte As Range = New Range() With {.RangeFrom = 8000000000000, .RangeTo = 8795999999999}
    ''' <summary>
    ''' Tebibyte ends at 999999999999999. It is the last range whose end sits one below the next
    ''' start; from Petabit on the ends are shared.
    ''' </summary>
    Public Shared Tebibyte As Range = New Range() With {.RangeFrom = 8796000000000, .RangeTo = 999999999999999}
    ''' <summary>
    ''' Shared boundary: 1126000000000000 is both Petabit.RangeTo and Pebibit.RangeFrom, and
    ''' DetectScale reports it as Petabit.
    ''' </summary>
    Public Shared Petabit As Range = New Range() With {.RangeFrom = 1000000000000000, .RangeTo = 1126000000000000}
    ''' <summary>
    ''' Pebibit ends at 8000000000000000, which is also Petabyte.RangeFrom. DetectScale tests
    ''' Pebibit first, so a count of exactly 8000000000000000 reports as Pebibit.
    ''' </summary>
    Public Shared Pebibit As Range = New Range() With {.RangeFrom = 1126000000000000, .RangeTo = 8000000000000000}
    ''' <summary>
    ''' Petabyte ends at 9007000000000000, which is also Pebibyte.RangeFrom. That exact count
    ''' matches this Case first and reports as Petabyte.
    ''' </summary>
    Public Shared Petabyte As Range = New Range() With {.RangeFrom = 8000000000000000, .RangeTo = 9007000000000000}
    ''' <summary>
    ''' DetectScale reads only Pebibyte.RangeFrom. This RangeTo is never consulted, so changing it
    ''' alters neither method.
    ''' </summary>
    Public Shared Pebibyte As Range = New Range() With {.RangeFrom = 9007000000000000, .RangeTo = 9999999999999999}
    ''' <summary>
    ''' Conversion between digital storage units
    ''' </summary>
    Public Shared Function Convert(ByVal Value As Double, ByVal UnitIn As Scale, ByVal UnitOut As Scale, Optional ByVal Decimals As Integer = 2) As ResultOutput
        ' The result starts at 0 with an empty label. If UnitIn or UnitOut is an integer outside
        ' Scale, no Case matches and the value stays 0. An out-of-range UnitOut also gets an empty
        ' label from ScaleToString.
        Dim ret As New ResultOutput() With {.Display = "", .Size = UnitOut, .Value = 0}
        ' Inside this block Value without a dot is still the Double parameter and .Value is the
        ' result field. A dropped dot would read or overwrite the input instead of the result.
        With ret
            ' Every inner Select leaves out the case where both units match, so this branch is
            ' what returns the input unchanged. Without it the result would stay 0.
            If UnitIn = UnitOut Then
                ' Even this pass-through is rounded below, so Convert(3.14159, Bit, Bit) returns
                ' 3.14 and shows "3.14 Bit".
                .Value = Value
            Else
            ' The outer Select picks the source unit and the inner one picks the target. For a
            ' target listed after the source in Scale, the divisor is the target size over the
            ' source size in bits, as given by the RangeFrom values. Changing one unit's size
            ' means editing its factor in every block where it appears, as source and as target.
            Select Case UnitIn
                ' Each divisor here is exactly the RangeFrom of the target. For example, 5000 bits
                ' to Kibibit is 5000 / 1024 = 4.8828125, rounded to 4.88. Value is already a
                ' Double for the division, so counts above 2^53 lose their lowest digits.
                Case Scale.Bit
                    ' The Bit block has 21 Cases, one for each other member, and every later block
                    ' divides into the same target sizes. A negative Value keeps its sign through
                    ' the division because nothing here checks it.
                    Select Case UnitOut
                        Case Scale.Bytes
                            ' 16 bits gives 16 / 8 = 2, shown as "2 Bytes". The label stays plural
                            ' for any result because ScaleToString does not look at the number.
                            .Value = Value / 8
                        Case Scale.Kilobit
                            .Value = Value / 1000
                        Case Scale.Kibibit
                            .Value = Value / 1024
                        Case Scale.Kilobyte
                            .Value = Value / 8000
                        Case Scale.Kibibbyte
                            .Value = Value / 8192
                        Case Scale.Megabit
                            .Value = Value / 1000000
                        Case Scale.Mebibit
                            ' 2098000 bits / 1049000 = 2 Mebibit. A count of 1048576 bits gives
                            ' 0.99959..., which the default two decimals turn into 1.
                            .Value = Value / 1049000
                        Case Scale.Megabyte
                            .Value = Value / 8000000
                        Case Scale.Mebibyte
                            .Value = Value / 8389000
                        Case Scale.Gigabit
                            .Value = Value / 1000000000
                        Case Scale.Gibibit
                            .Value = Value / (1074000000)
                        Case Scale.Gigabyte
                            .Value = Value / (8000000000)
                        Case Scale.Gibibyte
                            ' 8590000000 bits is exactly 1 Gibibyte here. 8589934592 bits gives
                            ' 0.99999..., which also rounds to 1.
                            .Value = Value / (8590000000)
                        Case Scale.Terabit
                            .Value = Value / (1000000000000)
                        Case Scale.Tebibit
                            .Value = Value / (1100000000000)
                        Case Scale.Terabyte
                            .Value = Value / (8000000000000)
                        Case Scale.Tebibyte
                            ' 17592000000000 bits / 8796000000000 = 2 Tebibyte.
                            .Value = Value / (8796000000000)
                        Case Scale.Petabit
                            .Value = Value / (1000000000000000)
                        Case Scale.Pebibit
                            ' 2252000000000000 bits / 1126000000000000 = 2 Pebibit.
                            .Value = Value / (1126000000000000)
                        Case Scale.Petabyte
                            .Value = Value / (8000000000000000)
                        Case Scale.Pebibyte
                            ' This is the largest divisor in the block. 1000000000000 bits gives
                            ' 0.000111..., which two decimals round to 0, so Display reads "0
                            ' Pebibyte" while the count is not zero.
                            .Value = Value / (9007000000000000)
                    End Select
                ' Divisors are the Bit-block divisors over 8. For example, Mebibit is 1049000 / 8
                ' = 131125.
                Case Scale.Bytes
                    Select Case UnitOut
                        Case Scale.Bit
                            ' Dividing by 0.125 multiplies by 8, so 3 Bytes gives 24 Bit. In every
                            ' block a factor below 1 marks a target smaller than the source, and
                            ' the result grows.
                            .Value = Value / 0.125
                        Case Scale.Kilobit
                            .Value = Value / 125
                        Case Scale.Kibibit
                            .Value = Value / 128
                        Case Scale.Kilobyte
                            ' 8192 Bytes / 1000 = 8.192, shown as 8.19 Kilobyte at the default two
                            ' decimals.
                            .Value = Value / 1000
                        Case Scale.Kibibbyte
                            .Value = Value / 1024
                        Case Scale.Megabit
                            .Value = Value / (125000)
                        Case Scale.Mebibit
                            ' 131125 is 1049000 / 8, so 262250 Bytes, which is 2098000 bits, gives
                            ' 2 Mebibit.
                            .Value = Value / (131125)
                        Case Scale.Megabyte
                            .Value = Value / 1000000
                        Case Scale.Mebibyte
                            ' 1048625 is 8389000 / 8. 1048576 Bytes gives 0.99995..., shown as 1
                            ' Mebibyte.
                            .Value = Value / (1048625)
                        Case Scale.Gigabit
                            .Value = Value / (125000000)
                        Case Scale.Gibibit
                            .Value = Value / (134250000)
                        Case Scale.Gigabyte
                            .Value = Value / (1000000000)
                        Case Scale.Gibibyte
                            .Value = Value / (1073750000)
                        Case Scale.Terabit
                            .Value = Value / (125000000000)
                        Case Scale.Tebibit
                            .Value = Value / (137500000000)
                        Case Scale.Terabyte
                            .Value = Value / (1000000000000)
                        Case Scale.Tebibyte
                            .Value = Value / (1099500000000)
                        Case Scale.Petabit
                            .Value = Value / (125000000000000)
                        Case Scale.Pebibit
                            .Value = Value / (140750000000000)
                        Case Scale.Petabyte
                            .Value = Value / (1000000000000000)
                        Case Scale.Pebibyte
                            ' 1125875000000000 is 9007000000000000 / 8, the Pebibyte size in bits
                            ' expressed in bytes.
                            .Value = Value / (1125875000000000)
                    End Select
                ' Divisors are the Bit-block divisors over 1000. For example, Mebibyte is 8389000
                ' / 1000 = 8389.
                Case Scale.Kilobit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.001 has no exact binary form, so Value / 0.001 can differ from
                            ' Value × 1000 in the last bits. For everyday magnitudes that
                            ' difference lies far below two decimals and vanishes in the rounding
                            ' step.
                            .Value = Value / 0.001
                        Case Scale.Bytes
                            .Value = Value / 0.008
                        Case Scale.Kibibit
                            ' 1.024 is 1024 / 1000, so 1024 Kilobit gives 1000 Kibibit.
                            .Value = Value / 1.024
                        Case Scale.Kilobyte
                            .Value = Value / 8
                        Case Scale.Kibibbyte
                            .Value = Value / 8.192
                        Case Scale.Megabit
                            .Value = Value / 1000
                        Case Scale.Mebibit
                            ' 2098 Kilobit / 1049 = 2 Mebibit, matching 2098000 bits in the Bit
                            ' block.
                            .Value = Value / 1049
                        Case Scale.Megabyte
                            .Value = Value / 8000
                        Case Scale.Mebibyte
                            ' 8389 Kilobit is exactly 1 Mebibyte under the 8389000-bit size used
                            ' throughout.
                            .Value = Value / 8389
                        Case Scale.Gigabit
                            .Value = Value / 1000000
                        Case Scale.Gibibit
                            .Value = Value / (1074000)
                        Case Scale.Gigabyte
                            .Value = Value / 8000000
                        Case Scale.Gibibyte
                            .Value = Value / (8590000)
                        Case Scale.Terabit
                            .Value = Value / 1000000000
                        Case Scale.Tebibit
                            .Value = Value / (1100000000)
                        Case Scale.Terabyte
                            .Value = Value / (8000000000)
                        Case Scale.Tebibyte
                            .Value = Value / (8796000000)
                        Case Scale.Petabit
                            .Value = Value / 1000000000000
                        Case Scale.Pebibit
                            .Value = Value / (1126000000000)
                        Case Scale.Petabyte
                            .Value = Value / 8000000000000
                        Case Scale.Pebibyte
                            ' 9007000000000 is 9007000000000000 / 1000, the last factor of this
                            ' block.
                            .Value = Value / (9007000000000)
                    End Select
                ' Divisors are the Bit-block divisors over 1024. For example, Mebibit is 1049000 /
                ' 1024 = 1024.4140625.
                Case Scale.Kibibit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' Kibibit factors have a power of two below the line, so small ones
                            ' such as 0.0009765625 = 1/1024 are exact Doubles. 3 Kibibit gives
                            ' exactly 3072 Bit.
                            .Value = Value / 0.0009765625
                        Case Scale.Bytes
                            .Value = Value / 0.0078125
                        Case Scale.Kilobit
                            ' 0.9765625 is 1000 / 1024. 1 Kibibit gives 1.024 Kilobit, which two
                            ' decimals show as 1.02.
                            .Value = Value / 0.9765625
                        Case Scale.Kilobyte
                            .Value = Value / 7.8125
                        Case Scale.Kibibbyte
                            ' 8 Kibibit make one Kibibbyte, matching the Range starts 1024 and
                            ' 8192.
                            .Value = Value / 8
                        Case Scale.Megabit
                            .Value = Value / 976.5625
                        Case Scale.Mebibit
                            .Value = Value / 1024.4140625
                        Case Scale.Megabyte
                            .Value = Value / 7812.5
                        Case Scale.Mebibyte
                            ' 8192.3828125 is 8389000 / 1024, so 8192 Kibibit gives 0.99995...,
                            ' shown as 1 Mebibyte.
                            .Value = Value / 8192.3828125
                        Case Scale.Gigabit
                            .Value = Value / 976562.5
                        Case Scale.Gibibit
                            .Value = Value / 1048828.125
                        Case Scale.Gigabyte
                            .Value = Value / 7812500
                        Case Scale.Gibibyte
                            ' 8388671.875 is 8590000000 / 1024, which the decimal literal holds
                            ' exactly.
                            .Value = Value / 8388671.875
                        Case Scale.Terabit
                            .Value = Value / 976562500
                        Case Scale.Tebibit
                            .Value = Value / 1074218750
                        Case Scale.Terabyte
                            .Value = Value / 7812500000
                        Case Scale.Tebibyte
                            .Value = Value / 8589843750
                        Case Scale.Petabit
                            .Value = Value / 976562500000
                        Case Scale.Pebibit
                            .Value = Value / 1099609375000
                        Case Scale.Petabyte
                            .Value = Value / 7812500000000
                        Case Scale.Pebibyte
                            ' 8795898437500 is 9007000000000000 / 1024, which is also exact
                            ' because the divisor is a power of two.
                            .Value = Value / 8795898437500
                    End Select
                ' Divisors are the Bit-block divisors over 8000. For example, Tebibit is
                ' 1100000000000 / 8000 = 137500000.
                Case Scale.Kilobyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000125 is 1 / 8000, so 2 Kilobyte gives 16000 Bit.
                            .Value = Value / 0.000125
                        Case Scale.Bytes
                            .Value = Value / 0.001
                        Case Scale.Kilobit
                            .Value = Value / 0.125
                        Case Scale.Kibibit
                            .Value = Value / 0.128
                        Case Scale.Kibibbyte
                            ' 1.024 is 8192 / 8000, so 1024 Kilobyte gives 1000 Kibibbyte.
                            .Value = Value / 1.024
                        Case Scale.Megabit
                            .Value = Value / 125
                        Case Scale.Mebibit
                            .Value = Value / 131.125
                        Case Scale.Megabyte
                            .Value = Value / 1000
                        Case Scale.Mebibyte
                            ' 1048.625 is 8389000 / 8000. 1048.625 Kilobyte gives 1 Mebibyte.
                            .Value = Value / 1048.625
                        Case Scale.Gigabit
                            .Value = Value / 125000
                        Case Scale.Gibibit
                            .Value = Value / (134250)
                        Case Scale.Gigabyte
                            .Value = Value / 1000000
                        Case Scale.Gibibyte
                            .Value = Value / (1073750)
                        Case Scale.Terabit
                            .Value = Value / 125000000
                        Case Scale.Tebibit
                            .Value = Value / (137500000)
                        Case Scale.Terabyte
                            .Value = Value / 1000000000
                        Case Scale.Tebibyte
                            .Value = Value / (1099500000)
                        Case Scale.Petabit
                            .Value = Value / 125000000000
                        Case Scale.Pebibit
                            .Value = Value / (140750000000)
                        Case Scale.Petabyte
                            .Value = Value / 1000000000000
                        Case Scale.Pebibyte
                            ' 1125875000000 is 9007000000000000 / 8000, the Pebibyte size in
                            ' Kilobyte units.
                            .Value = Value / (1125875000000)
                    End Select
                ' Divisors are the Bit-block divisors over 8192. For example, Mebibit is 1049000 /
                ' 8192 = 128.0517578125.
                Case Scale.Kibibbyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.0001220703125 is exactly 1 / 8192, so 2 Kibibbyte gives 16384 Bit
                            ' with no drift.
                            .Value = Value / 0.0001220703125
                        Case Scale.Bytes
                            .Value = Value / 0.0009765625
                        Case Scale.Kilobit
                            .Value = Value / 0.1220703125
                        Case Scale.Kibibit
                            ' A factor of 0.125 makes 1 Kibibbyte into 8 Kibibit, the inverse of
                            ' the Kibibit block's divide by 8.
                            .Value = Value / 0.125
                        Case Scale.Kilobyte
                            .Value = Value / 0.9765625
                        Case Scale.Megabit
                            .Value = Value / 122.0703125
                        Case Scale.Mebibit
                            .Value = Value / 128.0517578125
                        Case Scale.Megabyte
                            .Value = Value / 976.5625
                        Case Scale.Mebibyte
                            ' 1024 Kibibbyte / 1024.0478515625 = 0.99995..., shown as 1 Mebibyte.
                            .Value = Value / 1024.0478515625
                        Case Scale.Gigabit
                            .Value = Value / 122070.3125
                        Case Scale.Gibibit
                            .Value = Value / 131103.515625
                        Case Scale.Gigabyte
                            .Value = Value / 976562.5
                        Case Scale.Gibibyte
                            ' 1048583.984375 is 8590000000 / 8192, held exactly because 8192 is a
                            ' power of two.
                            .Value = Value / 1048583.984375
                        Case Scale.Terabit
                            .Value = Value / 122070312.5
                        Case Scale.Tebibit
                            .Value = Value / 134277343.75
                        Case Scale.Terabyte
                            .Value = Value / 976562500
                        Case Scale.Tebibyte
                            .Value = Value / 1073730468.75
                        Case Scale.Petabit
                            .Value = Value / 122070312500
                        Case Scale.Pebibit
                            .Value = Value / 137451171875
                        Case Scale.Petabyte
                            .Value = Value / 976562500000
                        Case Scale.Pebibyte
                            ' 1099487304687.5 is 9007000000000000 / 8192. Its half fraction is
                            ' exact in binary.
                            .Value = Value / 1099487304687.5
                    End Select
                ' Divisors are the Bit-block divisors over 1000000. For example, Gibibit is
                ' 1074000000 / 1000000 = 1074.
                Case Scale.Megabit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000001 is 1 / 1000000, so 1 Megabit gives 1000000 Bit, the inverse
                            ' of the Bit block's 1000000.
                            .Value = Value / 0.000001
                        Case Scale.Bytes
                            .Value = Value / 0.000008
                        Case Scale.Kilobit
                            .Value = Value / 0.001
                        Case Scale.Kibibit
                            .Value = Value / 0.001024
                        Case Scale.Kilobyte
                            .Value = Value / 0.008
                        Case Scale.Kibibbyte
                            .Value = Value / 0.008192
                        Case Scale.Mebibit
                            ' 1.049 is 1049000 / 1000000. 2.098 Megabit gives 2 Mebibit once
                            ' rounded.
                            .Value = Value / 1.049
                        Case Scale.Megabyte
                            .Value = Value / 8
                        Case Scale.Mebibyte
                            ' 8.389 Megabit make one Mebibyte, so 16.778 Megabit gives 2 after
                            ' rounding.
                            .Value = Value / 8.389
                        Case Scale.Gigabit
                            .Value = Value / 1000
                        Case Scale.Gibibit
                            .Value = Value / 1074
                        Case Scale.Gigabyte
                            .Value = Value / 8000
                        Case Scale.Gibibyte
                            .Value = Value / 8590
                        Case Scale.Terabit
                            .Value = Value / 1000000
                        Case Scale.Tebibit
                            .Value = Value / (1100000)
                        Case Scale.Terabyte
                            .Value = Value / 8000000
                        Case Scale.Tebibyte
                            .Value = Value / (8796000)
                        Case Scale.Petabit
                            .Value = Value / 1000000000
                        Case Scale.Pebibit
                            .Value = Value / 1126000000
                        Case Scale.Petabyte
                            .Value = Value / 8000000000
                        Case Scale.Pebibyte
                            ' 9007000000 is 9007000000000000 / 1000000.
                            .Value = Value / (9007000000)
                    End Select
                ' These factors are decimal expansions cut to 15 significant digits, so results
                ' can differ from the exact ratio in the last places. For example, Megabyte is
                ' 8000000 / 1049000 = 7.62631077216397.
                Case Scale.Mebibit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' The factor is 1 / 1049000 cut to 15 significant digits. 1 Mebibit
                            ' therefore gives a quotient that may differ from 1049000 in its last
                            ' digits until Math.Round restores it.
                            .Value = Value / 0.000000953288846520496
                        Case Scale.Bytes
                            .Value = Value / 0.00000762631077216397
                        Case Scale.Kilobit
                            .Value = Value / 0.000953288846520496
                        Case Scale.Kibibit
                            .Value = Value / 0.000976167778836988
                        Case Scale.Kilobyte
                            .Value = Value / 0.00762631077216397
                        Case Scale.Kibibbyte
                            .Value = Value / 0.0078093422306959
                        Case Scale.Megabit
                            .Value = Value / 0.953288846520496
                        Case Scale.Megabyte
                            ' 8 Mebibit is 8392000 bits, so 8 / 7.62631077216397 = 1.049 Megabyte,
                            ' shown as 1.05.
                            .Value = Value / 7.62631077216397
                        Case Scale.Mebibyte
                            ' 16 Mebibit / 7.99714013346044 = 2.0007..., which two decimals show
                            ' as 2 Mebibyte.
                            .Value = Value / 7.99714013346044
                        Case Scale.Gigabit
                            .Value = Value / 953.288846520496
                        Case Scale.Gibibit
                            ' 1023.83222116301 is 1074000000 / 1049000 cut to 15 digits, so 1024
                            ' Mebibit gives 1.00016..., shown as 1 Gibibit.
                            .Value = Value / (1023.83222116301)
                        Case Scale.Gigabyte
                            .Value = Value / (7626.31077216397)
                        Case Scale.Gibibyte
                            .Value = Value / (8188.75119161106)
                        Case Scale.Terabit
                            .Value = Value / 953288.846520496
                        Case Scale.Tebibit
                            .Value = Value / 1048617.73117255
                        Case Scale.Terabyte
                            .Value = Value / 7626310.77216397
                        Case Scale.Tebibyte
                            .Value = Value / 8385128.69399428
                        Case Scale.Petabit
                            .Value = Value / 953288846.520496
                        Case Scale.Pebibit
                            .Value = Value / (1073403241.18208)
                        Case Scale.Petabyte
                            .Value = Value / 7626310772.16397
                        Case Scale.Pebibyte
                            .Value = Value / 8586272640.6101
                    End Select
                ' Divisors are the Bit-block divisors over 8000000. For example, Gibibyte is
                ' 8590000000 / 8000000 = 1073.75.
                Case Scale.Megabyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000000125 is 1 / 8000000, so 1 Megabyte gives 8000000 Bit.
                            .Value = Value / 0.000000125
                        Case Scale.Bytes
                            .Value = Value / 0.000001
                        Case Scale.Kilobit
                            .Value = Value / 0.000125
                        Case Scale.Kibibit
                            .Value = Value / 0.000128
                        Case Scale.Kilobyte
                            .Value = Value / 0.001
                        Case Scale.Kibibbyte
                            .Value = Value / 0.001024
                        Case Scale.Megabit
                            .Value = Value / 0.125
                        Case Scale.Mebibit
                            ' 0.131125 is 1049000 / 8000000, so 0.26225 Megabyte gives 2 Mebibit.
                            .Value = Value / 0.131125
                        Case Scale.Mebibyte
                            ' 1.048625 is 8389000 / 8000000. 1048.625 Megabyte gives 1000 Mebibyte
                            ' after rounding.
                            .Value = Value / 1.048625
                        Case Scale.Gigabit
                            .Value = Value / 125
                        Case Scale.Gibibit
                            .Value = Value / 134.25
                        Case Scale.Gigabyte
                            .Value = Value / 1000
                        Case Scale.Gibibyte
                            ' 1073.75 is 8590000000 / 8000000, so 1073.75 Megabyte gives 1
                            ' Gibibyte.
                            .Value = Value / 1073.75
                        Case Scale.Terabit
                            .Value = Value / 125000
                        Case Scale.Tebibit
                            .Value = Value / 137500
                        Case Scale.Terabyte
                            .Value = Value / 1000000
                        Case Scale.Tebibyte
                            .Value = Value / 1099500
                        Case Scale.Petabit
                            .Value = Value / 125000000
                        Case Scale.Pebibit
                            .Value = Value / 140750000
                        Case Scale.Petabyte
                            .Value = Value / 1000000000
                        Case Scale.Pebibyte
                            ' 1125875000 is 9007000000000000 / 8000000.
                            .Value = Value / 1125875000
                    End Select
                ' Factors use a source size of 8389000 bits, cut to 15 significant digits. For
                ' example, Gigabit is 1000000000 / 8389000 = 119.203719156038.
                Case Scale.Mebibyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' This factor is 1 / 8389000 cut to 15 digits. 1 Mebibyte comes out
                            ' near 8389000 Bit, and rounding settles the last places.
                            .Value = Value / 0.000000119203719156038
                        Case Scale.Bytes
                            .Value = Value / 0.000000953629753248301
                        Case Scale.Kilobit
                            .Value = Value / 0.000119203719156038
                        Case Scale.Kibibit
                            .Value = Value / 0.000122064608415783
                        Case Scale.Kilobyte
                            .Value = Value / 0.000953629753248301
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000976516867326261
                        Case Scale.Megabit
                            .Value = Value / 0.119203719156038
                        Case Scale.Mebibit
                            ' 1 Mebibyte / 0.125044701394684 = 7.997..., which two decimals show
                            ' as 8 Mebibit.
                            .Value = Value / 0.125044701394684
                        Case Scale.Megabyte
                            .Value = Value / 0.953629753248301
                        Case Scale.Gigabit
                            .Value = Value / 119.203719156038
                        Case Scale.Gibibit
                            .Value = Value / 128.024794373584
                        Case Scale.Gigabyte
                            .Value = Value / 953.629753248301
                        Case Scale.Gibibyte
                            ' 1024 Mebibyte / 1023.95994755036 = 1.00004..., shown as 1 Gibibyte.
                            .Value = Value / 1023.95994755036
                        Case Scale.Terabit
                            .Value = Value / 119203.719156038
                        Case Scale.Tebibit
                            .Value = Value / 131124.091071641
                        Case Scale.Terabyte
                            .Value = Value / 953629.753248301
                        Case Scale.Tebibyte
                            .Value = Value / 1048515.91369651
                        Case Scale.Petabit
                            .Value = Value / 119203719.156038
                        Case Scale.Pebibit
                            .Value = Value / 134223387.769698
                        Case Scale.Petabyte
                            .Value = Value / 953629753.248301
                        Case Scale.Pebibyte
                            .Value = Value / 1073667898.43843
                    End Select
                ' Divisors are the Bit-block divisors over 1000000000. For example, Tebibyte is
                ' 8796000000000 / 1000000000 = 8796.
                Case Scale.Gigabit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000000001 is 1 / 1000000000, so 1 Gigabit gives 1000000000 Bit.
                            .Value = Value / 0.000000001
                        Case Scale.Bytes
                            .Value = Value / 0.000000008
                        Case Scale.Kilobit
                            .Value = Value / 0.000001
                        Case Scale.Kibibit
                            .Value = Value / 0.000001024
                        Case Scale.Kilobyte
                            .Value = Value / 0.000008
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000008192
                        Case Scale.Megabit
                            .Value = Value / 0.001
                        Case Scale.Mebibit
                            .Value = Value / 0.001049
                        Case Scale.Megabyte
                            .Value = Value / 0.008
                        Case Scale.Mebibyte
                            .Value = Value / 0.008389
                        Case Scale.Gibibit
                            ' 1.074 is 1074000000 / 1000000000, so 1.074 Gigabit gives 1 Gibibit
                            ' after rounding.
                            .Value = Value / 1.074
                        Case Scale.Gigabyte
                            .Value = Value / 8
                        Case Scale.Gibibyte
                            ' 8.59 Gigabit make one Gibibyte, so 17.18 Gigabit gives 2 after
                            ' rounding.
                            .Value = Value / 8.59
                        Case Scale.Terabit
                            .Value = Value / 1000
                        Case Scale.Tebibit
                            .Value = Value / 1100
                        Case Scale.Terabyte
                            .Value = Value / 8000
                        Case Scale.Tebibyte
                            .Value = Value / 8796
                        Case Scale.Petabit
                            .Value = Value / 1000000
                        Case Scale.Pebibit
                            .Value = Value / 1126000
                        Case Scale.Petabyte
                            .Value = Value / 8000000
                        Case Scale.Pebibyte
                            ' 9007000 is 9007000000000000 / 1000000000.
                            .Value = Value / 9007000
                    End Select
                ' Factors use a source size of 1074000000 bits. For example, Gibibyte is
                ' 8590000000 / 1074000000 = 7.99813780260708.
                Case Scale.Gibibit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' This factor is 1 / 1074000000 cut to 15 digits, so 1 Gibibit comes
                            ' out near 1074000000 Bit before rounding.
                            .Value = Value / 0.000000000931098696461825
                        Case Scale.Bytes
                            .Value = Value / 0.0000000074487895716946
                        Case Scale.Kilobit
                            .Value = Value / 0.000000931098696461825
                        Case Scale.Kibibit
                            .Value = Value / 0.000000953445065176909
                        Case Scale.Kilobyte
                            .Value = Value / 0.0000074487895716946
                        Case Scale.Kibibbyte
                            .Value = Value / 0.00000762756052141527
                        Case Scale.Megabit
                            .Value = Value / 0.000931098696461825
                        Case Scale.Mebibit
                            ' 1 Gibibit / 0.000976722532588454 = 1023.832..., shown as 1023.83
                            ' Mebibit.
                            .Value = Value / 0.000976722532588454
                        Case Scale.Megabyte
                            .Value = Value / 0.0074487895716946
                        Case Scale.Mebibyte
                            .Value = Value / 0.00781098696461825
                        Case Scale.Gigabit
                            .Value = Value / 0.931098696461825
                        Case Scale.Gigabyte
                            .Value = Value / 7.4487895716946
                        Case Scale.Gibibyte
                            .Value = Value / 7.99813780260708
                        Case Scale.Terabit
                            .Value = Value / 931.098696461825
                        Case Scale.Tebibit
                            ' 1024.20856610801 is 1100000000000 / 1074000000, so 1024 Gibibit
                            ' gives 0.99979..., shown as 1 Tebibit.
                            .Value = Value / 1024.20856610801
                        Case Scale.Terabyte
                            .Value = Value / 7448.7895716946
                        Case Scale.Tebibyte
                            .Value = Value / 8189.94413407821
                        Case Scale.Petabit
                            .Value = Value / 931098.696461825
                        Case Scale.Pebibit
                            .Value = Value / 1048417.13221601
                        Case Scale.Petabyte
                            .Value = Value / 7448789.5716946
                        Case Scale.Pebibyte
                            .Value = Value / 8386405.95903166
                    End Select
                ' Divisors are the Bit-block divisors over 8000000000. For example, Tebibyte is
                ' 8796000000000 / 8000000000 = 1099.5.
                Case Scale.Gigabyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000000000125 is 1 / 8000000000, so 1 Gigabyte gives 8000000000
                            ' Bit.
                            .Value = Value / 0.000000000125
                        Case Scale.Bytes
                            .Value = Value / 0.000000001
                        Case Scale.Kilobit
                            .Value = Value / 0.000000125
                        Case Scale.Kibibit
                            .Value = Value / 0.000000128
                        Case Scale.Kilobyte
                            .Value = Value / 0.000001
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000001024
                        Case Scale.Megabit
                            .Value = Value / 0.000125
                        Case Scale.Mebibit
                            .Value = Value / 0.000131125
                        Case Scale.Megabyte
                            .Value = Value / 0.001
                        Case Scale.Mebibyte
                            .Value = Value / 0.001048625
                        Case Scale.Gigabit
                            .Value = Value / 0.125
                        Case Scale.Gibibit
                            ' 0.13425 is 1074000000 / 8000000000, so 0.2685 Gigabyte gives 2
                            ' Gibibit.
                            .Value = Value / 0.13425
                        Case Scale.Gibibyte
                            ' 10 Gigabyte / 1.07375 = 9.3131..., shown as 9.31 Gibibyte.
                            .Value = Value / 1.07375
                        Case Scale.Terabit
                            .Value = Value / 125
                        Case Scale.Tebibit
                            .Value = Value / 137.5
                        Case Scale.Terabyte
                            .Value = Value / 1000
                        Case Scale.Tebibyte
                            ' 2199 Gigabyte / 1099.5 = 2 Tebibyte.
                            .Value = Value / 1099.5
                        Case Scale.Petabit
                            .Value = Value / 125000
                        Case Scale.Pebibit
                            .Value = Value / 140750
                        Case Scale.Petabyte
                            .Value = Value / 1000000
                        Case Scale.Pebibyte
                            .Value = Value / 1125875
                    End Select
                ' Factors use a source size of 8590000000 bits. For example, Tebibyte is
                ' 8796000000000 / 8590000000 = 1023.98137369034.
                Case Scale.Gibibyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' This factor is 1 / 8590000000 cut to 15 digits, the inverse of the
                            ' Bit block's Gibibyte divisor.
                            .Value = Value / 0.000000000116414435389988
                        Case Scale.Bytes
                            .Value = Value / 0.000000000931315483119907
                        Case Scale.Kilobit
                            .Value = Value / 0.000000116414435389988
                        Case Scale.Kibibit
                            .Value = Value / 0.000000119208381839348
                        Case Scale.Kilobyte
                            .Value = Value / 0.000000931315483119907
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000000953667054714785
                        Case Scale.Megabit
                            .Value = Value / 0.000116414435389988
                        Case Scale.Mebibit
                            .Value = Value / 0.000122118742724098
                        Case Scale.Megabyte
                            .Value = Value / 0.000931315483119907
                        Case Scale.Mebibyte
                            .Value = Value / 0.000976600698486612
                        Case Scale.Gigabit
                            .Value = Value / 0.116414435389988
                        Case Scale.Gibibit
                            ' 0.125029103608848 is 1074000000 / 8590000000, so 1 Gibibyte gives
                            ' 7.998..., shown as 8 Gibibit.
                            .Value = Value / 0.125029103608848
                        Case Scale.Gigabyte
                            .Value = Value / 0.931315483119907
                        Case Scale.Terabit
                            .Value = Value / 116.414435389988
                        Case Scale.Tebibit
                            .Value = Value / 128.055878928987
                        Case Scale.Terabyte
                            .Value = Value / 931.315483119907
                        Case Scale.Tebibyte
                            ' 1024 Gibibyte / 1023.98137369034 = 1.00002..., shown as 1 Tebibyte.
                            .Value = Value / 1023.98137369034
                        Case Scale.Petabit
                            .Value = Value / 116414.435389988
                        Case Scale.Pebibit
                            .Value = Value / 131082.654249127
                        Case Scale.Petabyte
                            .Value = Value / 931315.483119907
                        Case Scale.Pebibyte
                            .Value = Value / 1048544.81955763
                    End Select
                ' Divisors are the Bit-block divisors over 1000000000000. For example, Pebibyte is
                ' 9007000000000000 / 1000000000000 = 9007.
                Case Scale.Terabit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000000000001 is 1 / 1000000000000, so 1 Terabit gives
                            ' 1000000000000 Bit.
                            .Value = Value / 0.000000000001
                        Case Scale.Bytes
                            .Value = Value / 0.000000000008
                        Case Scale.Kilobit
                            .Value = Value / 0.000000001
                        Case Scale.Kibibit
                            .Value = Value / 0.000000001024
                        Case Scale.Kilobyte
                            .Value = Value / 0.000000008
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000000008192
                        Case Scale.Megabit
                            .Value = Value / 0.000001
                        Case Scale.Mebibit
                            .Value = Value / 0.000001049
                        Case Scale.Megabyte
                            .Value = Value / 0.000008
                        Case Scale.Mebibyte
                            .Value = Value / 0.000008389
                        Case Scale.Gigabit
                            .Value = Value / 0.001
                        Case Scale.Gibibit
                            .Value = Value / 0.001074
                        Case Scale.Gigabyte
                            .Value = Value / 0.008
                        Case Scale.Gibibyte
                            .Value = Value / 0.00859
                        Case Scale.Tebibit
                            ' 1.1 is 1100000000000 / 1000000000000. 11 Terabit gives 10 Tebibit
                            ' once Math.Round has run.
                            .Value = Value / 1.1
                        Case Scale.Terabyte
                            .Value = Value / 8
                        Case Scale.Tebibyte
                            ' 8.796 Terabit make one Tebibyte, so 17.592 Terabit gives 2 after
                            ' rounding.
                            .Value = Value / 8.796
                        Case Scale.Petabit
                            .Value = Value / 1000
                        Case Scale.Pebibit
                            .Value = Value / 1126
                        Case Scale.Petabyte
                            .Value = Value / 8000
                        Case Scale.Pebibyte
                            ' 9007 is 9007000000000000 / 1000000000000.
                            .Value = Value / 9007
                    End Select
                ' Factors use a source size of 1100000000000 bits. For example, Terabyte is
                ' 8000000000000 / 1100000000000 = 7.27272727272727.
                Case Scale.Tebibit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' This factor is 1 / 1100000000000 with its repeating digits cut, so 1
                            ' Tebibit comes out near 1100000000000 Bit.
                            .Value = Value / 0.000000000000909090909090909
                        Case Scale.Bytes
                            .Value = Value / 0.00000000000727272727272727
                        Case Scale.Kilobit
                            .Value = Value / 0.000000000909090909090909
                        Case Scale.Kibibit
                            .Value = Value / 0.000000000930909090909091
                        Case Scale.Kilobyte
                            .Value = Value / 0.00000000727272727272727
                        Case Scale.Kibibbyte
                            .Value = Value / 0.00000000744727272727273
                        Case Scale.Megabit
                            .Value = Value / 0.000000909090909090909
                        Case Scale.Mebibit
                            .Value = Value / 0.000000953636363636364
                        Case Scale.Megabyte
                            .Value = Value / 0.00000727272727272727
                        Case Scale.Mebibyte
                            .Value = Value / 0.00000762636363636364
                        Case Scale.Gigabit
                            .Value = Value / 0.000909090909090909
                        Case Scale.Gibibit
                            .Value = Value / 0.000976363636363636
                        Case Scale.Gigabyte
                            .Value = Value / 0.00727272727272727
                        Case Scale.Gibibyte
                            .Value = Value / 0.00780909090909091
                        Case Scale.Terabit
                            ' 0.909090909090909 is 1000000000000 / 1100000000000, so 1 Tebibit
                            ' gives 1.1 Terabit.
                            .Value = Value / 0.909090909090909
                        Case Scale.Terabyte
                            .Value = Value / 7.27272727272727
                        Case Scale.Tebibyte
                            ' 8 Tebibit / 7.99636363636364 = 1.00045..., shown as 1 Tebibyte.
                            .Value = Value / 7.99636363636364
                        Case Scale.Petabit
                            .Value = Value / 909.090909090909
                        Case Scale.Pebibit
                            ' 1023.63636363636 is 1126 / 1.1, so 1024 Tebibit gives 1.00035...,
                            ' shown as 1 Pebibit.
                            .Value = Value / 1023.63636363636
                        Case Scale.Petabyte
                            .Value = Value / 7272.72727272727
                        Case Scale.Pebibyte
                            .Value = Value / 8188.18181818182
                    End Select
                ' Divisors are the Bit-block divisors over 8000000000000. For example, Pebibit is
                ' 1126000000000000 / 8000000000000 = 140.75.
                Case Scale.Terabyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000000000000125 is 1 / 8000000000000, so 1 Terabyte gives
                            ' 8000000000000 Bit.
                            .Value = Value / 0.000000000000125
                        Case Scale.Bytes
                            .Value = Value / 0.000000000001
                        Case Scale.Kilobit
                            .Value = Value / 0.000000000125
                        Case Scale.Kibibit
                            .Value = Value / 0.000000000128
                        Case Scale.Kilobyte
                            .Value = Value / 0.000000001
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000000001024
                        Case Scale.Megabit
                            .Value = Value / 0.000000125
                        Case Scale.Mebibit
                            .Value = Value / 0.000000131125
                        Case Scale.Megabyte
                            .Value = Value / 0.000001
                        Case Scale.Mebibyte
                            .Value = Value / 0.000001048625
                        Case Scale.Gigabit
                            .Value = Value / 0.000125
                        Case Scale.Gibibit
                            .Value = Value / 0.00013425
                        Case Scale.Gigabyte
                            .Value = Value / 0.001
                        Case Scale.Gibibyte
                            .Value = Value / 0.00107375
                        Case Scale.Terabit
                            .Value = Value / 0.125
                        Case Scale.Tebibit
                            ' 0.1375 is 1100000000000 / 8000000000000, so 0.275 Terabyte gives 2
                            ' Tebibit.
                            .Value = Value / 0.1375
                        Case Scale.Tebibyte
                            ' 1.0995 is 8796 / 8000, so 2.199 Terabyte gives 2 Tebibyte after
                            ' rounding.
                            .Value = Value / 1.0995
                        Case Scale.Petabit
                            .Value = Value / 125
                        Case Scale.Pebibit
                            .Value = Value / 140.75
                        Case Scale.Petabyte
                            .Value = Value / 1000
                        Case Scale.Pebibyte
                            ' 1125.875 is 9007000000000000 / 8000000000000.
                            .Value = Value / 1125.875
                    End Select
                ' Factors use a source size of 8796000000000 bits. For example, Petabyte is
                ' 8000000000000000 / 8796000000000 = 909.504320145521.
                Case Scale.Tebibyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' This factor is 1 / 8796000000000 cut short, so 1 Tebibyte comes out
                            ' near 8796000000000 Bit.
                            .Value = Value / 0.00000000000011368804001819
                        Case Scale.Bytes
                            .Value = Value / 0.000000000000909504320145521
                        Case Scale.Kilobit
                            .Value = Value / 0.00000000011368804001819
                        Case Scale.Kibibit
                            .Value = Value / 0.000000000116416552978627
                        Case Scale.Kilobyte
                            .Value = Value / 0.000000000909504320145521
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000000000931332423829013
                        Case Scale.Megabit
                            .Value = Value / 0.00000011368804001819
                        Case Scale.Mebibit
                            .Value = Value / 0.000000119258753979081
                        Case Scale.Megabyte
                            .Value = Value / 0.000000909504320145521
                        Case Scale.Mebibyte
                            .Value = Value / 0.000000953728967712597
                        Case Scale.Gigabit
                            .Value = Value / 0.00011368804001819
                        Case Scale.Gibibit
                            .Value = Value / 0.000122100954979536
                        Case Scale.Gigabyte
                            .Value = Value / 0.000909504320145521
                        Case Scale.Gibibyte
                            .Value = Value / 0.000976580263756253
                        Case Scale.Terabit
                            .Value = Value / 0.11368804001819
                        Case Scale.Tebibit
                            ' 0.125056844020009 is 1100 / 8796, so 1 Tebibyte gives 7.996...,
                            ' shown as 8 Tebibit.
                            .Value = Value / 0.125056844020009
                        Case Scale.Terabyte
                            .Value = Value / 0.909504320145521
                        Case Scale.Petabit
                            ' 113.68804001819 is 1000000000000000 / 8796000000000, so 1 Petabit
                            ' per 113.688... Tebibyte.
                            .Value = Value / 113.68804001819
                        Case Scale.Pebibit
                            .Value = Value / 128.012733060482
                        Case Scale.Petabyte
                            .Value = Value / 909.504320145521
                        Case Scale.Pebibyte
                            ' 1024 Tebibyte / 1023.98817644384 = 1.00001..., shown as 1 Pebibyte.
                            .Value = Value / 1023.98817644384
                    End Select
                ' Divisors are the Bit-block divisors over 1000000000000000. For example, Pebibyte
                ' is 9007000000000000 / 1000000000000000 = 9.007.
                Case Scale.Petabit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000000000000001 is 1 / 1000000000000000, so 1 Petabit gives
                            ' 1000000000000000 Bit, which is still below 2^53.
                            .Value = Value / 0.000000000000001
                        Case Scale.Bytes
                            .Value = Value / 0.000000000000008
                        Case Scale.Kilobit
                            .Value = Value / 0.000000000001
                        Case Scale.Kibibit
                            .Value = Value / 0.000000000001024
                        Case Scale.Kilobyte
                            .Value = Value / 0.000000000008
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000000000008192
                        Case Scale.Megabit
                            .Value = Value / 0.000000001
                        Case Scale.Mebibit
                            .Value = Value / 0.000000001049
                        Case Scale.Megabyte
                            .Value = Value / 0.000000008
                        Case Scale.Mebibyte
                            .Value = Value / 0.000000008389
                        Case Scale.Gigabit
                            .Value = Value / 0.000001
                        Case Scale.Gibibit
                            .Value = Value / 0.000001074
                        Case Scale.Gigabyte
                            .Value = Value / 0.000008
                        Case Scale.Gibibyte
                            .Value = Value / 0.00000859
                        Case Scale.Terabit
                            .Value = Value / 0.001
                        Case Scale.Tebibit
                            .Value = Value / 0.0011
                        Case Scale.Terabyte
                            .Value = Value / 0.008
                        Case Scale.Tebibyte
                            .Value = Value / 0.008796
                        Case Scale.Pebibit
                            ' 1.126 is 1126 / 1000, so 2.252 Petabit gives 2 Pebibit after
                            ' rounding.
                            .Value = Value / 1.126
                        Case Scale.Petabyte
                            ' 8 Petabit make one Petabyte, following the 8-bit byte used in every
                            ' block.
                            .Value = Value / 8
                        Case Scale.Pebibyte
                            ' 9.007 Petabit make one Pebibyte under the 9007000000000000-bit size.
                            .Value = Value / 9.007
                    End Select
                ' Factors use a source size of 1126000000000000 bits. For example, Petabyte is
                ' 8000000000000000 / 1126000000000000 = 7.10479573712256.
                Case Scale.Pebibit
                    Select Case UnitOut
                        Case Scale.Bit
                            ' This factor is 1 / 1126000000000000 cut short, so 1 Pebibit comes
                            ' out near 1126000000000000 Bit.
                            .Value = Value / 0.00000000000000088809946714032
                        Case Scale.Bytes
                            .Value = Value / 0.00000000000000710479573712256
                        Case Scale.Kilobit
                            .Value = Value / 0.00000000000088809946714032
                        Case Scale.Kibibit
                            .Value = Value / 0.000000000000909413854351687
                        Case Scale.Kilobyte
                            .Value = Value / 0.00000000000710479573712256
                        Case Scale.Kibibbyte
                            .Value = Value / 0.0000000000072753108348135
                        Case Scale.Megabit
                            .Value = Value / 0.00000000088809946714032
                        Case Scale.Mebibit
                            .Value = Value / 0.000000000931616341030195
                        Case Scale.Megabyte
                            .Value = Value / 0.00000000710479573712256
                        Case Scale.Mebibyte
                            .Value = Value / 0.00000000745026642984014
                        Case Scale.Gigabit
                            .Value = Value / 0.00000088809946714032
                        Case Scale.Gibibit
                            .Value = Value / 0.000000953818827708703
                        Case Scale.Gigabyte
                            .Value = Value / 0.00000710479573712256
                        Case Scale.Gibibyte
                            .Value = Value / 0.00000762877442273535
                        Case Scale.Terabit
                            .Value = Value / 0.00088809946714032
                        Case Scale.Tebibit
                            .Value = Value / 0.000976909413854352
                        Case Scale.Terabyte
                            .Value = Value / 0.00710479573712256
                        Case Scale.Tebibyte
                            .Value = Value / 0.00781172291296625
                        Case Scale.Petabit
                            ' 1 Pebibit / 0.88809946714032 = 1.126 Petabit, shown as 1.13.
                            .Value = Value / 0.88809946714032
                        Case Scale.Petabyte
                            .Value = Value / 7.10479573712256
                        Case Scale.Pebibyte
                            ' 8 Pebibit / 7.99911190053286 = 1.0001..., shown as 1 Pebibyte.
                            .Value = Value / 7.99911190053286
                    End Select
                ' The only later target is Pebibyte, at 9007000000000000 / 8000000000000000 =
                ' 1.125875.
                Case Scale.Petabyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' 0.000000000000000125 is 1 / 8000000000000000, so 1 Petabyte gives
                            ' 8000000000000000 Bit.
                            .Value = Value / 0.000000000000000125
                        Case Scale.Bytes
                            .Value = Value / 0.000000000000001
                        Case Scale.Kilobit
                            .Value = Value / 0.000000000000125
                        Case Scale.Kibibit
                            .Value = Value / 0.000000000000128
                        Case Scale.Kilobyte
                            .Value = Value / 0.000000000001
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000000000001024
                        Case Scale.Megabit
                            .Value = Value / 0.000000000125
                        Case Scale.Mebibit
                            .Value = Value / 0.000000000131125
                        Case Scale.Megabyte
                            .Value = Value / 0.000000001
                        Case Scale.Mebibyte
                            .Value = Value / 0.000000001048625
                        Case Scale.Gigabit
                            .Value = Value / 0.000000125
                        Case Scale.Gibibit
                            .Value = Value / 0.00000013425
                        Case Scale.Gigabyte
                            .Value = Value / 0.000001
                        Case Scale.Gibibyte
                            .Value = Value / 0.00000107375
                        Case Scale.Terabit
                            .Value = Value / 0.000125
                        Case Scale.Tebibit
                            .Value = Value / 0.0001375
                        Case Scale.Terabyte
                            .Value = Value / 0.001
                        Case Scale.Tebibyte
                            .Value = Value / 0.0010995
                        Case Scale.Petabit
                            ' 0.125 is 1000000000000000 / 8000000000000000, so 1 Petabyte gives 8
                            ' Petabit.
                            .Value = Value / 0.125
                        Case Scale.Pebibit
                            ' 1 Petabyte / 0.14075 = 7.1047..., shown as 7.1 Pebibit.
                            .Value = Value / 0.14075
                        Case Scale.Pebibyte
                            .Value = Value / 1.125875
                    End Select
                ' Factors use a source size of 9007000000000000 bits, each being the target's size
                ' over that. For example, Pebibit is 1126000000000000 / 9007000000000000 =
                ' 0.125013878094815.
                Case Scale.Pebibyte
                    Select Case UnitOut
                        Case Scale.Bit
                            ' This factor is 1 / 9007000000000000 cut short, so 1 Pebibyte comes
                            ' out near 9007000000000000 Bit.
                            .Value = Value / 0.00000000000000011102475852115
                        Case Scale.Bytes
                            .Value = Value / 0.000000000000000888198068169202
                        Case Scale.Kilobit
                            .Value = Value / 0.00000000000011102475852115
                        Case Scale.Kibibit
                            .Value = Value / 0.000000000000113689352725658
                        Case Scale.Kilobyte
                            .Value = Value / 0.000000000000888198068169202
                        Case Scale.Kibibbyte
                            .Value = Value / 0.000000000000909514821805263
                        Case Scale.Megabit
                            .Value = Value / 0.00000000011102475852115
                        Case Scale.Mebibit
                            .Value = Value / 0.000000000116464971688687
                        Case Scale.Megabyte
                            .Value = Value / 0.000000000888198068169202
                        Case Scale.Mebibyte
                            .Value = Value / 0.000000000931386699233929
                        Case Scale.Gigabit
                            .Value = Value / 0.00000011102475852115
                        Case Scale.Gibibit
                            .Value = Value / 0.000000119240590651715
                        Case Scale.Gigabyte
                            .Value = Value / 0.000000888198068169202
                        Case Scale.Gibibyte
                            .Value = Value / 0.00000095370267569668
                        Case Scale.Terabit
                            .Value = Value / 0.00011102475852115
                        Case Scale.Tebibit
                            .Value = Value / 0.000122127234373265
                        Case Scale.Terabyte
                            .Value = Value / 0.000888198068169202
                        Case Scale.Tebibyte
                            .Value = Value / 0.000976573775952037
                        Case Scale.Petabit
                            .Value = Value / 0.11102475852115
                        Case Scale.Pebibit
                            ' 1 Pebibyte / 0.125013878094815 = 7.999..., which two decimals show
                            ' as 8 Pebibit.
                            .Value = Value / 0.125013878094815
                        Case Scale.Petabyte
                            ' 1 Pebibyte / 0.888198068169202 = 1.125875 Petabyte, shown as 1.13.
                            .Value = Value / 0.888198068169202
                    End Select
            End Select
            End If
            ' Size already holds UnitOut from the initializer. ScaleToString reads it below to
            ' build the label in Display.
            .Size = UnitOut
            ' Rounding runs after the conversion and before formatting, so Display shows the
            ' rounded figure. Math.Round throws ArgumentOutOfRangeException for a negative or too
            ' large Decimals. Exact midpoints round to even, so 0.125 at 2 decimals gives 0.12.
            .Value = System.Math.Round(.Value, Decimals)
            ' String.Format uses the current culture, so the decimal separator follows the thread
            ' culture. For example, 1500 bits to Bytes gives 1500 / 8 = 187.5, shown as "187.5
            ' Bytes" where the separator is a period.
            .Display = String.Format("{0} {1}", .Value, ScaleToString(.Size))
        End With
        ' Value and Display come from the same rounded number, so the text never shows more digits
        ' than Value holds.
        Return ret
    End Function
    ''' <summary>
    ''' Autodetect scale of digital storage unit Value
    ''' </summary>
    Public Shared Function DetectScale(ByVal Value As ULong) As ResultOutput
        ' Picks a unit for a raw bit count by range lookup alone. The Value field keeps the count
        ' itself, not the count expressed in the picked unit, so 8000 gives Size Kilobyte with
        ' Value 8000.
        Dim ret As New ResultOutput()
        ' Here the unqualified Value is the ULong parameter, while .Value is the result field.
        With ret
            ' Value is a whole number, so rounding to 2 places leaves it unchanged. The stored
            ' result is the count as a Double, exact only up to 2^53.
            .Value = System.Convert.ToDouble(System.Math.Round(Value, 2))
            ' Cases are tested top to bottom and the first match wins. That order settles the
            ' shared peta boundaries, so the Cases must stay in ascending order.
            Select Case Value
                ' For an unsigned count this covers 0 through 7, so a count of zero reports as
                ' Bit.
                Case Is <= Bit.RangeTo
                    ' Size holds the Scale member of each range, from 0 for Bit to 21 for
                    ' Pebibyte.
                    .Size = Scale.Bit
                ' A Case written From To includes both ends, so 999 reports as Bytes and 1000
                ' moves on to Kilobit. If the writable ranges are edited to leave a gap, no Case
                ' matches and Size keeps whatever New ResultOutput() gave it.
                Case Bytes.RangeFrom To Bytes.RangeTo
                    .Size = Scale.Bytes
                ' Only 1000 through 1023 land here. With the default ranges, 1023 gives Display
                ' "1023 Kilobit".
                Case Kilobit.RangeFrom To Kilobit.RangeTo
                    .Size = Scale.Kilobit
                ' 5000 lands here, and Display reads "5000 Kibibit" because this method keeps the
                ' raw count rather than dividing it.
                Case Kibibit.RangeFrom To Kibibit.RangeTo
                    .Size = Scale.Kibibit
                ' 8191 still reports as Kilobyte, and 8192 passes on to Kibibbyte.
                Case Kilobyte.RangeFrom To Kilobyte.RangeTo
                    .Size = Scale.Kilobyte
                ' 8192 through 999999 report as Kibibbyte, so 500000 gives "500000 Kibibbyte".
                Case Kibibbyte.RangeFrom To Kibibbyte.RangeTo
                    .Size = Scale.Kibibbyte
                ' 1048576 lands in this Case because Megabit ends at 1048999.
                Case Megabit.RangeFrom To Megabit.RangeTo
                    .Size = Scale.Megabit
                ' The Mebibit Case catches 1049000 through 7999999.
                Case Mebibit.RangeFrom To Mebibit.RangeTo
                    .Size = Scale.Mebibit
                ' 8388608 (2^23) reports as Megabyte, since this range ends at 8388999.
                Case Megabyte.RangeFrom To Megabyte.RangeTo
                    .Size = Scale.Megabyte
                Case Mebibyte.RangeFrom To Mebibyte.RangeTo
                    .Size = Scale.Mebibyte
                ' 1073741824 reports as Gigabit because this range ends at 1073999999.
                Case Gigabit.RangeFrom To Gigabit.RangeTo
                    .Size = Scale.Gigabit
                Case Gibibit.RangeFrom To Gibibit.RangeTo
                    .Size = Scale.Gibibit
                ' 8589934592 reports as Gigabyte, one below the Gibibyte start of 8590000000.
                Case Gigabyte.RangeFrom To Gigabyte.RangeTo
                    .Size = Scale.Gigabyte
                Case Gibibyte.RangeFrom To Gibibyte.RangeTo
                    .Size = Scale.Gibibyte
                ' 1099511627776 reports as Terabit, since Tebibit begins at 1100000000000.
                Case Terabit.RangeFrom To Terabit.RangeTo
                    .Size = Scale.Terabit
                Case Tebibit.RangeFrom To Tebibit.RangeTo
                    .Size = Scale.Tebibit
                Case Terabyte.RangeFrom To Terabyte.RangeTo
                    .Size = Scale.Terabyte
                Case Tebibyte.RangeFrom To Tebibyte.RangeTo
                    .Size = Scale.Tebibyte
                ' From here on each range's end equals the next range's start, so only the
                ' top-to-bottom order decides the shared values.
                Case Petabit.RangeFrom To Petabit.RangeTo
                    .Size = Scale.Petabit
                ' 8000000000000000 matches here before the Petabyte Case can see it.
                Case Pebibit.RangeFrom To Pebibit.RangeTo
                    .Size = Scale.Pebibit
                ' 9007000000000000 is the last count claimed by an inclusive pair, ahead of the
                ' open-ended Case below.
                Case Petabyte.RangeFrom To Petabyte.RangeTo
                    .Size = Scale.Petabyte
                ' This Case is open-ended, so every count past the Petabyte range up to
                ' ULong.MaxValue reports as Pebibyte, including values above Pebibyte.RangeTo.
                Case Is >= Pebibyte.RangeFrom
                    .Size = Scale.Pebibyte
            End Select
            ' The number shown is the raw bit count, not a figure in the picked unit. Rounding it
            ' again to 2 places changes nothing because the count is whole.
            .Display = String.Format("{0} {1}", System.Math.Round(.Value, 2), ScaleToString(.Size))
        End With
        ' The result carries the count, the picked Scale and the text label. Callers wanting the
        ' count in that unit must pass it to Convert with UnitIn Bit.
        Return ret
    End Function
    ''' <summary>
    ''' Return scale as text
    ''' </summary>
    Public Shared Function ScaleToString(ByVal Value As Scale) As String
        ' The empty string is returned for any value outside Scale, such as an integer cast to the
        ' enum.
        Dim ret As String = ""
        ' Labels match the member names, including the spelling Kibibbyte. Convert and DetectScale
        ' put them after the number in Display.
        Select Case Value
            ' Each label is the member's own name, so Display reads like the enum.
            Case Scale.Bit
                ret = "Bit"
            ' Bytes is the one plural label. It does not change with the count, so Convert(8, Bit,
            ' Bytes) shows "1 Bytes" and Convert(1, Bytes, Bit) shows "8 Bit".
            Case Scale.Bytes
                ret = "Bytes"
            Case Scale.Kilobit
                ret = "Kilobit"
            Case Scale.Kibibit
                ret = "Kibibit"
            Case Scale.Kilobyte
                ret = "Kilobyte"
            Case Scale.Kibibbyte
                ' The label keeps the member name Kibibbyte exactly as written, so text produced
                ' here matches the enum name.
                ret = "Kibibbyte"
            Case Scale.Megabit
                ret = "Megabit"
            Case Scale.Mebibit
                ret = "Mebibit"
            Case Scale.Megabyte
                ret = "Megabyte"
            Case Scale.Mebibyte
                ret = "Mebibyte"
            Case Scale.Gigabit
                ret = "Gigabit"
            Case Scale.Gibibit
                ret = "Gibibit"
            Case Scale.Gigabyte
                ret = "Gigabyte"
            Case Scale.Gibibyte
                ret = "Gibibyte"
            Case Scale.Terabit
                ret = "Terabit"
            Case Scale.Tebibit
                ret = "Tebibit"
            Case Scale.Terabyte
                ret = "Terabyte"
            Case Scale.Tebibyte
                ret = "Tebibyte"
            Case Scale.Petabit
                ret = "Petabit"
            Case Scale.Pebibit
                ret = "Pebibit"
            Case Scale.Petabyte
                ret = "Petabyte"
            Case Scale.Pebibyte
                ' This is the last label. A Scale value of 22 or more matches no Case and gets the
                ' empty string.
                ret = "Pebibyte"
        End Select
        ' Both Convert and DetectScale place this string after the number with a single space
        ' between them.
        Return ret
    End Function
End Class
