''' <summary>
''' Holds only Shared members, so callers use Volume.Convert and the others without an instance.
''' Convert takes a Double amount, but DetectScale takes a UInt64, so only whole, non-negative
''' quantities can be passed to DetectScale.
''' </summary>
Public Class Volume
    ''' <summary>
    ''' UInt64 and ULong are the same type in Visual Basic, so both bounds cover 0 to
    ''' 18446744073709551615 and compare with each other without any conversion.
    ''' </summary>
    Public Structure Range
        ''' <summary>
        ''' The two bounds are independent public fields. A new Range starts with both at 0, because
        ''' each field of a Structure takes its type's default value.
        ''' </summary>
        Public RangeFrom As UInt64
        ''' <summary>
        ''' DetectScale writes its bands as literals in its Case clauses and does not read a Range,
        ''' so editing those bands means editing the Case lines themselves.
        ''' </summary>
        Public RangeTo As ULong
    End Structure
    ''' <summary>
    ''' Members take implicit values from 0 in declaration order, so US_Liquid_Gallon is 0 and
    ''' Cubic_Inch is 17. Inserting or reordering members changes those numbers wherever a Scale is
    ''' held as an integer. A new member also needs a case in ScaleToString, or its label comes back
    ''' empty.
    ''' </summary>
    Public Enum Scale
        ''' <summary>
        ''' Being 0, US_Liquid_Gallon is also the value an unassigned Scale field holds. DetectScale
        ''' also picks it for every amount up to 143, including 0.
        ''' </summary>
        US_Liquid_Gallon
        ''' <summary>
        ''' Member order follows neither size nor measurement system, so &lt; or &gt; between two
        ''' Scale values says nothing about which unit is larger.
        ''' </summary>
        Milliliter
        US_Liquid_Quart
        US_Liquid_Pint
        US_Legal_Cup
        Fluid_Ounce
        US_Tablespoon
        US_Teaspoon
        Cubic_Meter
        Liter
        Imperial_Gallon
        Imperial_Quart
        Imperial_Pint
        Imperial_Cup
        Imperial_Tablespoon
        Imperial_Teaspoon
        Cubic_Foot
        ''' <summary>
        ''' Cubic_Inch is the last member, at 17. Any larger integer cast to Scale matches no Case
        ''' in Convert or ScaleToString.
        ''' </summary>
        Cubic_Inch
    End Enum
    ''' <summary>
    ''' Converts Value from UnitIn to UnitOut with one fixed factor per unit pair. It then rounds to
    ''' Decimals places and fills Display as the number, a space and the unit label. Example:
    ''' Convert(10, US_Liquid_Gallon, Liter) gives 10 × 3.785 = 37.85 and Display "37.85 Liter"
    ''' under a culture that uses a decimal point. Decimals goes straight to Math.Round, so a
    ''' negative value makes it throw.
    ''' </summary>
    Public Shared Function Convert(Value As Double, UnitIn As Scale, UnitOut As Scale, Optional Decimals As Integer = 2) As JaltaNix.SmartTests.ResultOutput
        ' These are starting values. The block after the Select sets Size again, rounds Value and
        ' rebuilds Display from whatever Value holds at that point.
        Dim Res As New JaltaNix.SmartTests.ResultOutput
        With Res
            .Display = ""
            .Size = UnitOut
            ' If UnitIn or UnitOut lies outside the enum, no inner Case matches, and this 0 is
            ' what gets rounded and shown in Display.
            .Value = 0
        End With
        ' The outer Select picks the source unit and each inner Select picks the target. Each
        ' target either multiplies by a factor or divides by one, so a pair and its reverse
        ' normally use the same constant, e.g. gallon to quart × 4 and quart to gallon ÷ 4.
        If UnitIn <> UnitOut Then
            ' Each ordered pair of two different members has its own case with its own literal,
            ' and Value is never first normalised to a common base unit. Adding a unit therefore
            ' means a new source block plus a new target case under each existing source. A NaN or
            ' infinite Value passes through every factor and Math.Round unchanged.
            Select Case UnitIn
                Case Scale.US_Liquid_Gallon
                    ' No inner Select has a Case Else. Every in-enum target other than the source
                    ' itself has a case, so only an out-of-enum UnitOut leaves Res.Value at 0.
                    Select Case UnitOut
                        ' Example: 3 gallons become 3 × 4 = 12 quarts, which rounds to 12 at any
                        ' Decimals.
                        Case Scale.US_Liquid_Quart
                            ' Double times an Integer literal stays a Double in Visual Basic,
                            ' so whole-number factors cannot throw here. Even UInt64.MaxValue ×
                            ' 768 is about 1.4E+22, well inside Double.
                            Res.Value = Value * 4
                        Case Scale.US_Liquid_Pint
                            ' 8 is the quart factor 4 times the 2 pints per quart used in the
                            ' US_Liquid_Quart block, so 2.5 gallons give 20 pints.
                            Res.Value = Value * 8
                        Case Scale.US_Legal_Cup
                            ' A literal with a fraction is a Double, so this product is computed
                            ' in Double arithmetic. Amounts above 2^53 are not held exactly as
                            ' Doubles.
                            Res.Value = Value * 15.773
                        Case Scale.Fluid_Ounce
                            ' 128 is 4 quarts × 32 fluid ounces, matching the factor in the
                            ' US_Liquid_Quart block. Half a gallon gives 64.
                            Res.Value = Value * 128
                        Case Scale.US_Tablespoon
                            ' 256 tablespoons here and 768 teaspoons below keep the
                            ' 3-teaspoons-per-tablespoon ratio that the US_Tablespoon block uses
                            ' (× 3).
                            Res.Value = Value * 256
                        Case Scale.Cubic_Meter
                            ' The / operator on integral operands always yields a Double in Visual
                            ' Basic, so 1 / 264 is about 0.0038 rather than 0. At the default 2
                            ' decimals that result still rounds to 0, so small targets need a
                            ' larger Decimals.
                            Res.Value = Value / 264
                        Case Scale.Liter
                            Res.Value = Value * 3.785
                        Case Scale.Milliliter
                            ' 3785 is the litre factor 3.785 times 1000, so before rounding the
                            ' Milliliter result is exactly 1000 times the Liter result for the
                            ' same input.
                            Res.Value = Value * 3785
                        Case Scale.Imperial_Gallon
                            ' Dividing by 1.201 here and multiplying by 1.201 in the
                            ' Imperial_Gallon block make the pair mirror each other. For example,
                            ' 12.01 US gallons give 10 Imperial gallons.
                            Res.Value = Value / 1.201
                        Case Scale.Imperial_Quart
                            Res.Value = Value * 3.331
                        Case Scale.Imperial_Pint
                            Res.Value = Value * 6.661
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 13.323
                        Case Scale.Imperial_Tablespoon
                            ' 639 below is 213 × 3, so the Imperial tablespoon and teaspoon
                            ' factors keep the same 1 : 3 ratio as the Imperial_Tablespoon block's
                            ' × 3.
                            Res.Value = Value * 213
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 639
                        Case Scale.Cubic_Foot
                            ' This division pairs with the × 7.481 in the Cubic_Foot block. 7.481
                            ' gallons divided by 7.481 gives exactly 1, since any finite non-zero
                            ' Double divided by itself is 1.
                            Res.Value = Value / 7.481
                        Case Scale.Cubic_Inch
                            ' 231 is also the divisor in the Cubic_Inch block, so whole gallon
                            ' counts round-trip exactly: 2 gallons give 462 cubic inches, and 462
                            ' give back 2.
                            Res.Value = Value * 231
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 768
                    End Select
                ' Each literal in this and every other block is written out on its own rather than
                ' computed from another block. Changing one table entry therefore changes only
                ' that one pair's result.
                Case Scale.US_Liquid_Quart
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            ' Example: 10 quarts ÷ 4 = 2.5 gallons.
                            Res.Value = Value / 4
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value * 2
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 3.943
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 64
                        Case Scale.Cubic_Meter
                            ' Cubic_Meter uses 1057 and Liter uses 1.057, the same digits scaled
                            ' by 1000. For example, 2114 quarts give 2 cubic metres.
                            Res.Value = Value / 1057
                        Case Scale.Liter
                            Res.Value = Value / 1.057
                        Case Scale.Milliliter
                            ' 946 is whole, so 2 quarts give 1892 millilitres. The reverse
                            ' direction divides by the same 946 in the Milliliter block.
                            Res.Value = Value * 946
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 4.804
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 1.201
                        Case Scale.Imperial_Pint
                            Res.Value = Value * 1.665
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 3.331
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 32
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 53.291
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 160
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 29.922
                        Case Scale.Cubic_Inch
                            ' 57.75 is 231 ÷ 4, the gallon's cubic-inch factor spread over 4
                            ' quarts, so 4 quarts give 231 cubic inches.
                            Res.Value = Value * 57.75
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 192
                    End Select
                Case Scale.US_Liquid_Pint
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 8
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 2
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 1.972
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 32
                        Case Scale.Cubic_Meter
                            ' 4226 pints ÷ 2113 = 2 cubic metres. A single pint gives about
                            ' 0.00047, which shows as 0 unless Decimals is at least 4.
                            Res.Value = Value / 2113
                        Case Scale.Liter
                            Res.Value = Value / 2.113
                        Case Scale.Milliliter
                            Res.Value = Value * 473
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 9.608
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 2.402
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 1.201
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 1.665
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 16
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 26.646
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 79.937
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 59.844
                        Case Scale.Cubic_Inch
                            ' 28.875 is 231 ÷ 8, so 8 pints give 231 cubic inches, the same as 1
                            ' gallon in the first block.
                            Res.Value = Value * 28.875
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 96
                    End Select

                ' Most cup factors have fractional parts, such as 15.773 and 4.167, so results
                ' here are seldom whole. Milliliter is a whole-number case: 2 cups × 240 = 480.
                Case Scale.US_Legal_Cup
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 15.773
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 3.943
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 1.972
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 16.231
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 4167
                        Case Scale.Liter
                            Res.Value = Value / 4.167
                        Case Scale.Milliliter
                            Res.Value = Value * 240
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 18.942
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 4.736
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 2.368
                        Case Scale.Imperial_Cup
                            Res.Value = Value / 1.184
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 8.115
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 13.515
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 40.545
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 118
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 14.6457
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 48.692
                    End Select
                ' The ratios between US units here are small whole numbers (÷ 256, ÷ 64, ÷ 32, ÷
                ' 2, × 3). They mirror the gallon, quart, pint, fluid-ounce and teaspoon blocks
                ' exactly.
                Case Scale.US_Tablespoon
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 256
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 64
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 32
                        Case Scale.Cubic_Meter
                            ' 67628 is the litre divisor 67.628 times 1000. So 67628 tablespoons
                            ' give 1 cubic metre, while 67.628 tablespoons give 1 litre.
                            Res.Value = Value / 67628
                        Case Scale.US_Legal_Cup
                            Res.Value = Value / 16.231
                        Case Scale.Liter
                            Res.Value = Value / 67.628
                        Case Scale.Milliliter
                            ' Example: 4 tablespoons × 14.787 = 59.148, shown as 59.15 with the
                            ' default 2 decimals.
                            Res.Value = Value * 14.787
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 307
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 76.861
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 38.43
                        Case Scale.Imperial_Cup
                            Res.Value = Value / 19.215
                        Case Scale.Fluid_Ounce
                            Res.Value = Value / 2
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value / 1.201
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 2.498
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 1915
                        Case Scale.Cubic_Inch
                            Res.Value = Value / 1.108
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 3
                    End Select
                ' The US divisors here are the tablespoon block's divisors times 3 (768, 192, 96,
                ' 6). A teaspoon amount therefore converts to a third of what the same number of
                ' tablespoons would give.
                Case Scale.US_Teaspoon
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 768
                        Case Scale.Milliliter
                            Res.Value = Value * 4.929
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 192
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 96
                        Case Scale.US_Legal_Cup
                            Res.Value = Value / 48.692
                        Case Scale.Fluid_Ounce
                            Res.Value = Value / 6
                        Case Scale.US_Tablespoon
                            Res.Value = Value / 3
                        Case Scale.Cubic_Meter
                            ' 202884 is 67628 × 3, matching the tablespoon block's cubic-metre
                            ' divisor scaled by 3 teaspoons per tablespoon.
                            Res.Value = Value / 202884
                        Case Scale.Liter
                            ' The Liter block multiplies by the same whole 203, so the pair
                            ' mirrors. For example, 1015 teaspoons ÷ 203 = 5 litres.
                            Res.Value = Value / 203
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 922
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 230.58
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 115.29
                        Case Scale.Imperial_Cup
                            Res.Value = Value / 57.6456
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value / 3.603
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value / 1.201
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 5745
                        Case Scale.Cubic_Inch
                            Res.Value = Value / 3.325
                    End Select
                ' Every factor in this block multiplies. The reverse pair in each other block
                ' divides by the identical literal, e.g. × 264 here and ÷ 264 in the
                ' US_Liquid_Gallon block.
                Case Scale.Cubic_Meter
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value * 264
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value * 1057
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value * 2113
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 67628
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 4167
                        Case Scale.Liter
                            ' Whole and simple fractional inputs stay exact through the × 1000
                            ' step. For example, 0.25 cubic metre gives 250 litres.
                            Res.Value = Value * 1000
                        Case Scale.Milliliter
                            ' 1000000.0 is a Double literal, so this product is a Double. Above
                            ' 2^53, which is reached once Value passes about
                            ' 9.0 billion, the millilitre count is no longer an exact integer.
                            Res.Value = Value * 1000000.0
                        Case Scale.Imperial_Gallon
                            Res.Value = Value * 220
                        Case Scale.Imperial_Quart
                            Res.Value = Value * 880
                        Case Scale.Imperial_Pint
                            Res.Value = Value * 1760
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 3520
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 33814
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 56312
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 168936
                        Case Scale.Cubic_Foot
                            ' 35.315 is the only factor in this block with a fractional part. 2
                            ' cubic metres × 35.315 shows as 70.63 cubic feet after rounding.
                            Res.Value = Value * 35.315
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 61024
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 202884
                    End Select
                ' Similar targets use different operators here: ÷ 3.785 for US gallons but × 1.057
                ' for US quarts, and ÷ 1.137 for Imperial quarts but × 1.76 for Imperial pints.
                ' Swapping × and ÷ inverts a result, so check the direction before editing a
                ' constant.
                Case Scale.Liter
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 3.785
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value * 1.057
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value * 2.113
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 67.628
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 4.167
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 33.814
                        Case Scale.Milliliter
                            ' Example: 3.5 litres × 1000 = 3500 millilitres. The Milliliter block
                            ' divides by the same 1000 to go back.
                            Res.Value = Value * 1000
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 4.546
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 1.137
                        Case Scale.Imperial_Pint
                            Res.Value = Value * 1.76
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 3.52
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 1000
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 56.312
                        Case Scale.Imperial_Teaspoon
                            ' 169 here and 203 below are whole numbers. The Imperial_Teaspoon and
                            ' US_Teaspoon blocks divide by the same values, so each pair mirrors
                            ' exactly.
                            Res.Value = Value * 169
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 28.317
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 61.024
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 203
                    End Select
                ' The US factors in this block are exact (÷ 128, ÷ 32, ÷ 16, × 2, × 6). They
                ' mirror the gallon, quart, pint, tablespoon and teaspoon blocks.
                Case Scale.Fluid_Ounce
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 128
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 32
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 16
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 2
                        Case Scale.US_Legal_Cup
                            Res.Value = Value / 8.115
                        Case Scale.Liter
                            Res.Value = Value / 33.814
                        Case Scale.Milliliter
                            ' Example: 8 fluid ounces × 29.574 = 236.592, shown as 236.59 at 2
                            ' decimals.
                            Res.Value = Value * 29.574
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 154
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 38.43
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 19.215
                        Case Scale.Imperial_Cup
                            Res.Value = Value / 9.608
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 33814
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 1.665
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 4.996
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 958
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 1.805
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 6
                    End Select
                ' Every case in this block divides. 1 millilitre to US gallons is 1 ÷ 3785 ≈
                ' 0.00026, which the default 2 decimals turn into 0, so a Decimals of 4 or more is
                ' needed to see it.
                Case Scale.Milliliter
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 3785
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 946
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 473
                        Case Scale.US_Tablespoon
                            Res.Value = Value / 14.787
                        Case Scale.US_Legal_Cup
                            Res.Value = Value / 240
                        Case Scale.Fluid_Ounce
                            Res.Value = Value / 29.574
                        Case Scale.Liter
                            Res.Value = Value / 1000
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 4546
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 1137
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 568
                        Case Scale.Imperial_Cup
                            Res.Value = Value / 284
                        Case Scale.Cubic_Meter
                            ' 1000000 is an Integer literal, but / still yields a Double here. For
                            ' example, 2500000 millilitres give 2.5 cubic metres, and 1 millilitre
                            ' needs Decimals of 6 to show as non-zero.
                            Res.Value = Value / 1000000
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value / 17.758
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value / 5.919
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 28317
                        Case Scale.Cubic_Inch
                            Res.Value = Value / 16.387
                        Case Scale.US_Teaspoon
                            Res.Value = Value / 4.929
                    End Select
                ' The Imperial sub-unit factors are exact (× 4, 8, 16, 256, 768). The Imperial
                ' quart, pint, cup, tablespoon and teaspoon blocks divide by the same numbers to
                ' go back.
                Case Scale.Imperial_Gallon
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value * 1.201
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value * 4.804
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value * 9.608
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 307
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 922
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 18.942
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 154
                        Case Scale.Liter
                            Res.Value = Value * 4.546
                        Case Scale.Milliliter
                            Res.Value = Value * 4546
                        Case Scale.Imperial_Quart
                            ' Example: 2.5 Imperial gallons × 4 = 10 Imperial quarts.
                            Res.Value = Value * 4
                        Case Scale.Imperial_Pint
                            Res.Value = Value * 8
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 16
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 220
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 256
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 768
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 6.229
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 277
                    End Select
                Case Scale.Imperial_Quart
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 3.331
                        Case Scale.Milliliter
                            Res.Value = Value * 1137
                        Case Scale.US_Liquid_Quart
                            ' The same × 1.201 Imperial-to-US step appears for the gallon, pint,
                            ' tablespoon and teaspoon pairs. 10 Imperial quarts give 12.01 US
                            ' quarts.
                            Res.Value = Value * 1.201
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value * 2.402
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 4.736
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 38.43
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 76.861
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 230.58
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 880
                        Case Scale.Liter
                            Res.Value = Value * 1.137
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 4
                        Case Scale.Imperial_Pint
                            Res.Value = Value * 2
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 4
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 64
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 192
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 24.915
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 69.355
                    End Select
                Case Scale.Imperial_Pint
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 6.661
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 1.665
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value * 1.201
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 38.43
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 115.29
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 2.368
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 19.215
                        Case Scale.Liter
                            ' Liter → Imperial_Pint multiplies by the same 1.76. For example, 3.52
                            ' Imperial pints give 2 litres once rounded.
                            Res.Value = Value / 1.76
                        Case Scale.Milliliter
                            Res.Value = Value * 568
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 2
                        Case Scale.Imperial_Pint
                            Res.Value = Value * 8
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 2
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 1760
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 32
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 96
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 49.831
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 34.677
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 8
                    End Select
                Case Scale.Imperial_Cup
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 13.323
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 3.331
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 1.665
                        Case Scale.US_Tablespoon
                            ' These two constants carry four decimals, and 57.6456 on the next
                            ' case is exactly 19.2152 × 3, keeping the tablespoon-to-teaspoon
                            ' ratio.
                            Res.Value = Value * 19.2152
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 57.6456
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 1.184
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 9.608
                        Case Scale.Liter
                            Res.Value = Value / 3.52
                        Case Scale.Milliliter
                            Res.Value = Value * 284
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 4
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 2
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 3520
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 16
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 48
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 99.661
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 17.339
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 16
                    End Select
                Case Scale.Imperial_Tablespoon
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 213
                        Case Scale.Milliliter
                            Res.Value = Value * 17.758
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 53.291
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 26.646
                        Case Scale.US_Legal_Cup
                            Res.Value = Value / 13.515
                        Case Scale.Fluid_Ounce
                            Res.Value = Value / 1.665
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 1.201
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 3.603
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 56312
                        Case Scale.Liter
                            Res.Value = Value / 56.312
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 256
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 64
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 32
                        Case Scale.Imperial_Cup
                            Res.Value = Value / 16
                        Case Scale.Imperial_Teaspoon
                            ' × 3 here and ÷ 3 in the Imperial_Teaspoon block mirror the US
                            ' tablespoon–teaspoon pair.
                            Res.Value = Value * 3
                        Case Scale.Cubic_Foot
                            ' Example: 3190 Imperial tablespoons ÷ 1595 = 2 cubic feet.
                            Res.Value = Value / 1595
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 1.084
                    End Select
                ' Only two targets in this block multiply: Milliliter (× 5.919) and US_Teaspoon (×
                ' 1.201). Every other target divides.
                Case Scale.Imperial_Teaspoon
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 639
                        Case Scale.Milliliter
                            Res.Value = Value * 5.919
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 160
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 79.937
                        Case Scale.US_Legal_Cup
                            Res.Value = Value / 40.545
                        Case Scale.Fluid_Ounce
                            Res.Value = Value / 4.996
                        Case Scale.US_Tablespoon
                            Res.Value = Value / 2.498
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 1.201
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 168936
                        Case Scale.Liter
                            Res.Value = Value / 169
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 768
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 192
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 96
                        Case Scale.Imperial_Cup
                            Res.Value = Value / 48
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value / 3
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 4784
                        Case Scale.Cubic_Inch
                            Res.Value = Value / 2.768
                    End Select

                ' 1728 below is 12 × 12 × 12, and the Cubic_Inch block divides by the same 1728.
                ' For example, 2 cubic feet give 3456 cubic inches, and 3456 give back 2.
                Case Scale.Cubic_Foot
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value * 7.481
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value * 29.922
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value * 59.844
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 1915
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 5745
                        Case Scale.US_Legal_Cup
                            Res.Value = Value * 118
                        Case Scale.Fluid_Ounce
                            Res.Value = Value * 958
                        Case Scale.Liter
                            ' Example: 10 cubic feet × 28.317 = 283.17 litres.
                            Res.Value = Value * 28.317
                        Case Scale.Milliliter
                            Res.Value = Value * 28317
                        Case Scale.Imperial_Quart
                            Res.Value = Value * 24.915
                        Case Scale.Imperial_Cup
                            Res.Value = Value * 99.661
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 35.315
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value * 1595
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 4784
                        Case Scale.Imperial_Pint
                            Res.Value = Value * 49.831
                        Case Scale.Cubic_Inch
                            Res.Value = Value * 1728
                        Case Scale.Imperial_Gallon
                            Res.Value = Value * 6.229
                    End Select
                ' Only four targets in this block multiply: US_Tablespoon, US_Teaspoon, Milliliter
                ' and Imperial_Teaspoon. Every other target divides.
                Case Scale.Cubic_Inch
                    Select Case UnitOut
                        Case Scale.US_Liquid_Gallon
                            Res.Value = Value / 231
                        Case Scale.US_Liquid_Quart
                            Res.Value = Value / 57.75
                        Case Scale.US_Liquid_Pint
                            Res.Value = Value / 28.875
                        Case Scale.US_Tablespoon
                            Res.Value = Value * 1.108
                        Case Scale.US_Teaspoon
                            Res.Value = Value * 3.325
                        Case Scale.US_Legal_Cup
                            Res.Value = Value / 14.646
                        Case Scale.Fluid_Ounce
                            Res.Value = Value / 1.805
                        Case Scale.Cubic_Meter
                            Res.Value = Value / 61024
                        Case Scale.Liter
                            Res.Value = Value / 61.024
                        Case Scale.Milliliter
                            ' Example: 10 cubic inches × 16.387 = 163.87 millilitres.
                            Res.Value = Value * 16.387
                        Case Scale.Imperial_Quart
                            Res.Value = Value / 69.355
                        Case Scale.Imperial_Cup
                            Res.Value = Value / 17.339
                        Case Scale.Imperial_Gallon
                            Res.Value = Value / 277
                        Case Scale.Imperial_Tablespoon
                            Res.Value = Value / 1.084
                        Case Scale.Imperial_Teaspoon
                            Res.Value = Value * 2.768
                        Case Scale.Imperial_Pint
                            Res.Value = Value / 34.677
                        Case Scale.Cubic_Foot
                            Res.Value = Value / 1728
                    End Select
            End Select
        Else
            ' Equal units skip every factor, so the amount is only rounded. For example,
            ' Convert(2.5, Liter, Liter, 0) returns 2, because the rounding below is banker's
            ' rounding.
            Res.Value = Value
        End If
        ' Size is assigned here again so Display is always built from UnitOut, whichever branch
        ' ran above.
        With Res
            ' Decimals above 15 also makes the Round call below throw ArgumentOutOfRangeException,
            ' after the conversion has already run.
            .Size = UnitOut
            ' Math.Round defaults to MidpointRounding.ToEven. With 2 decimals, a value of exactly
            ' 0.125 becomes 0.12 and 0.375 becomes 0.38. Value is rounded before Display is built,
            ' so the stored number and the shown number always agree.
            .Value = System.Math.Round(.Value, Decimals)
            ' String.Format uses the current culture, so under a comma-decimal culture the same
            ' result reads "37,85 Liter". Compare the numeric Value, not Display, when checking
            ' results.
            .Display = String.Format("{0} {1}", .Value, ScaleToString(.Size))
        End With
        ' Value is already rounded, so chaining Convert calls compounds the loss. 1 gallon to
        ' Cubic_Meter at 2 decimals returns 0, and converting that 0 back gives 0 gallons.
        Return Res
    End Function
    ''' <summary>
    ''' Picks a display unit from the raw amount alone. Value is copied as it is and is not scaled
    ''' into that unit. For example, DetectScale(500) returns Value 500 with Size Milliliter, and
    ''' Display shows 500 followed by the Milliliter label.
    ''' </summary>
    Public Shared Function DetectScale(Value As UInt64) As SmartTests.ResultOutput
        ' DetectScale does not call Convert and applies no factor. Only the label is chosen, from
        ' the magnitude of Value.
        Dim Res As New SmartTests.ResultOutput
        ' Going through Decimal keeps the integer exact until the final conversion. Above 2^53, a
        ' Double cannot hold every integer, so very large amounts may not keep their last digits.
        ' Rounding a whole number to 2 places leaves it unchanged.
        Res.Value = CType(System.Math.Round(CType(Value, Decimal), 2), Double)
        ' The cases are contiguous and ascending: each upper bound is one below the next lower
        ' bound, from Is <= 143 up to Is >= 4014489278. Every UInt64 therefore matches exactly one
        ' case and Size is always set. Keep them gap-free when editing. A value matching no case
        ' would leave Size as this Select found it. With overlapping cases, the earlier one wins.
        Select Case Value
            ' An amount of 0 lands here, so an empty quantity is labelled US_Liquid_Gallon.
            Case Is <= 143
                Res.Size = Scale.US_Liquid_Gallon
            ' The bounds are inclusive at both ends: 143 still selects US_Liquid_Gallon, 144
            ' selects Milliliter, 1295 is the last Milliliter amount and 1296 gives
            ' US_Liquid_Quart.
            Case 144 To 1295
                Res.Size = Scale.Milliliter
            ' Example: 1400 falls in 1296 To 1549 and gets US_Liquid_Quart.
            Case 1296 To 1549
                Res.Size = Scale.US_Liquid_Quart
            ' This band is wide: every amount from 1550 up to 6272638 gets US_Liquid_Pint.
            Case 1550 To 6272638
                Res.Size = Scale.US_Liquid_Pint
            ' 6272639 is the first US_Legal_Cup amount and 15500028 the last. The next amount,
            ' 15500029, switches to Fluid_Ounce.
            Case 6272639 To 15500028
                Res.Size = Scale.US_Legal_Cup
            ' Example: 100000000 is inside 15500029 To 1550002975, so it is labelled Fluid_Ounce.
            Case 15500029 To 1550002975
                Res.Size = Scale.Fluid_Ounce
            ' Literals above Integer.MaxValue, such as 4014489277, are typed Long. The comparison
            ' with the UInt64 Value still covers the full unsigned range.
            Case 1550002976 To 4014489277
                Res.Size = Scale.US_Tablespoon
            ' Is >= closes the top of the range, so UInt64.MaxValue lands here and no Case Else is
            ' needed.
            Case Is >= 4014489278
                Res.Size = Scale.US_Teaspoon
        End Select
        ' Res.Value was already rounded to 2 places above, so the number shown matches the stored
        ' one. Formatting follows the current culture, as in Convert.
        Res.Display = String.Format("{0} {1}", System.Math.Round(Res.Value, 2), ScaleToString(Res.Size))
        ' Only the eight members named in the cases above can come back as Size. Cubic_Meter,
        ' Liter and the Imperial units never do.
        Return Res
    End Function
    ''' <summary>
    ''' Maps each Scale member to its display label, and all 18 members have a case. A value outside
    ''' the enum, such as CType(99, Scale), matches nothing and returns the empty string assigned
    ''' first. Display text built from these labels is meant for reading and is not matched against
    ''' anything in this class.
    ''' </summary>
    Public Shared Function ScaleToString(Value As Scale) As String
        ' Starting from the empty string means an unknown Scale still yields a string. Display in
        ' Convert and DetectScale then ends in a trailing space, e.g. "5 ".
        Dim Res As String = ""
        ' Case order here differs from the enum order, which has no effect because each Case names
        ' one distinct member and at most one can match.
        Select Case Value
            Case Scale.US_Liquid_Gallon
                ' Each label is returned exactly as spelled in these literals, and Display in
                ' Convert and DetectScale carries that text verbatim, so any code comparing
                ' Display strings depends on these spellings.
                Res = "US Liquid Gallon"
            Case Scale.US_Liquid_Quart
                Res = "US Liquid Quart"
            Case Scale.US_Liquid_Pint
                Res = "US Liquid Pint"
            Case Scale.US_Tablespoon
                Res = "US Tablespoon"
            Case Scale.US_Teaspoon
                Res = "US Teaspoon"
            Case Scale.US_Legal_Cup
                Res = "US Legal Cup"
            Case Scale.Fluid_Ounce
                Res = "Fluid Ounce"
            Case Scale.Cubic_Meter
                Res = "Cubir Meter"
            Case Scale.Liter
                Res = "Liter"
            Case Scale.Milliliter
                Res = "Millilter"
            Case Scale.Imperial_Quart
                Res = "Imperial Quart"
            Case Scale.Imperial_Cup
                Res = "Imperial Cup"
            Case Scale.Imperial_Gallon
                Res = "Imperial Gallon"
            Case Scale.Imperial_Tablespoon
                Res = "Imperial Tablespoon"
            Case Scale.Imperial_Teaspoon
                Res = "Imperial Teaspoon"
            Case Scale.Imperial_Pint
                Res = "Imperial Pint"
            Case Scale.Cubic_Foot
                Res = "Cubic Foot"
            Case Scale.Cubic_Inch
                Res = "Cubic Inch"
        End Select
        ' Labels use spaces where the member names use underscores, so Scale.ToString() gives
        ' "Imperial_Cup" while this function gives "Imperial Cup".
        Return Res
    End Function
End Class
