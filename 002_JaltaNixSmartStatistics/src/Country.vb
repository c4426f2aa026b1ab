''' <summary>
''' One country of Countries.csv, the data file copied beside the assembly.
''' </summary>
Public Class Country

    Public Enum RegionType
        Africa
        Arab_States
        Asia_Pacific
        North_America
        Europe
        Middle_east
        South_Latin_America
    End Enum

    Public Enum SustanibilityLevel
        Low
        Medium
        High
    End Enum

    ''' <summary>
    ''' One member per Currency catalogue entry, valued by that entry's ID.
    ''' </summary>
    Public Enum CurrencyCode
        AED = 1
        AFN = 2
        ALL = 3
        AMD = 4
        ANG = 5
        AOA = 6
        ARS = 7
        AUD = 8
        AWG = 9
        AZN = 10
        BAM = 11
        BBD = 12
        BDT = 13
        BGN = 14
        BHD = 15
        BIF = 16
        BMD = 17
        BND = 18
        BOB = 19
        BRL = 20
        BSD = 21
        BTN = 22
        BWP = 23
        BYN = 24
        BZD = 25
        CAD = 26
        CDF = 27
        CHF = 28
        CLP = 29
        CNY = 30
        COP = 31
        CRC = 32
        CUP = 33
        CVE = 34
        CZK = 35
        DJF = 36
        DKK = 37
        DOP = 38
        DZD = 39
        EGP = 40
        ERN = 41
        ETB = 42
        EUR = 43
        FJD = 44
        FKP = 45
        GBP = 46
        GEL = 47
        GHS = 48
        GIP = 49
        GMD = 50
        GNF = 51
        GTQ = 52
        GYD = 53
        HKD = 54
        HNL = 55
        HRK = 56
        HTG = 57
        HUF = 58
        IDR = 59
        ILS = 60
        IMP = 61
        INR = 62
        IQD = 63
        IRR = 64
        ISK = 65
        JMD = 66
        JOD = 67
        JPY = 68
        KES = 69
        KGS = 70
        KHR = 71
        KMF = 72
        KPW = 73
        KRW = 74
        KWD = 75
        KYD = 76
        KZT = 77
        LAK = 78
        LBP = 79
        LKR = 80
        LRD = 81
        LSL = 82
        LYD = 83
        MAD = 84
        MDL = 85
        MGA = 86
        MKD = 87
        MMK = 88
        MNT = 89
        MOP = 90
        MRU = 91
        MUR = 92
        MVR = 93
        MWK = 94
        MXN = 95
        MYR = 96
        MZN = 97
        NAD = 98
        NGN = 99
        NIO = 100
        NOK = 101
        none = 102
        noneX = 103
        NPR = 104
        NZD = 105
        OMR = 106
        PEN = 107
        PGK = 108
        PHP = 109
        PKR = 110
        PLN = 111
        PYG = 112
        QAR = 113
        RON = 114
        RSD = 115
        RUB = 116
        RWF = 117
        SAR = 118
        SBD = 119
        SCR = 120
        SDG = 121
        SEK = 122
        SGD = 123
        SLL = 124
        SOS = 125
        SRD = 126
        SSP = 127
        STN = 128
        SYP = 129
        SZL = 130
        THB = 131
        TJS = 132
        TMT = 133
        TND = 134
        TOP = 135
        [TRY] = 136
        TTD = 137
        TWD = 138
        TZS = 139
        UAH = 140
        UGX = 141
        USD = 142
        UYU = 143
        UZS = 144
        VES = 145
        VND = 146
        VUV = 147
        WST = 148
        XAF = 149
        XCD = 150
        XOF = 151
        XPF = 152
        YER = 153
        ZAR = 154
        ZMW = 155
    End Enum

    Public Property Name As String
    Public Property Capital As String
    Public Property Tel As String
    Public Property Region As RegionType
    Public Property Curency As CurrencyCode
    Public Property Sustanibility As SustanibilityLevel
    ''' <summary>
    ''' Area in km², GDP per head in US$, Phones per 1000 people, Season the climate zone (1 dry, 2 tropical,
    ''' 3 temperate, 4 cold),
    ''' BirthRate and DeathRate per 1000 people.
    ''' </summary>
    Public Property Area As Double
    Public Property GDP As Double
    Public Property Phones As Double
    Public Property Season As Double
    Public Property BirthRate As Double
    Public Property DeathRate As Double
    ''' <summary>
    ''' Shares of GDP as fractions (0.153 is 15.3 %).
    ''' </summary>
    Public Property Agriculture As Double
    Public Property Industry As Double
    Public Property Services As Double
    ''' <summary>
    ''' Percentages (0 to 100).
    ''' </summary>
    Public Property Arable As Double
    Public Property Crops As Double
    Public Property Others As Double
    Public Property Literacy As Double
    ''' <summary>
    ''' Population in thousands.
    ''' </summary>
    Public Property Population_1970 As Double
    Public Property Population_1980 As Double
    Public Property Population_1990 As Double
    Public Property Population_2000 As Double
    Public Property Population_2010 As Double
    Public Property Population_2015 As Double
    Public Property Population_2019 As Double
    Public Property Population_2020 As Double
    Public Property Population_2021 As Double
    Public Property Population_2030 As Double
    Public Property Population_2050 As Double

    Public Overrides Function ToString() As String
        Return Name
    End Function

    ''' <summary>
    ''' Reads every line of Countries.csv afresh, from the assembly's own folder (CodeBase, which a
    ''' shadow copy leaves pointing there). The header line names, in any order, the properties
    ''' that its columns fill.
    ''' </summary>
    Public Shared Function GetAllCountries() As List(Of Country)
        Dim Countries As New List(Of Country)
        Using Parser As New FileIO.TextFieldParser(IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(Country).Assembly.CodeBase).LocalPath), "Countries.csv"))
            Parser.SetDelimiters(",")
            Dim Columns As String() = Parser.ReadFields()
            While Not Parser.EndOfData
                Dim Values As String() = Parser.ReadFields()
                Dim C As New Country
                For i As Integer = 0 To Columns.Length - 1
                    Dim P = GetType(Country).GetProperty(Columns(i))
                    If P.PropertyType.IsEnum Then
                        P.SetValue(C, [Enum].Parse(P.PropertyType, Values(i)))
                    Else
                        P.SetValue(C, Convert.ChangeType(Values(i), P.PropertyType, Globalization.CultureInfo.InvariantCulture))
                    End If
                Next
                Countries.Add(C)
            End While
        End Using
        Return Countries
    End Function

    ''' <summary>
    ''' Means over the countries of one region, each field named as the Country property it averages.
    ''' </summary>
    Public Class Averager
        Public Area, GDP, Literacy, Arable, Crops, Others, Agriculture, Industry, Services, BirthRate, DeathRate,
            Population_1970, Population_1980, Population_1990, Population_2000, Population_2010, Population_2015,
            Population_2019, Population_2020, Population_2021, Population_2030, Population_2050 As Double
    End Class

    ''' <summary>
    ''' A region without countries gives NaN (0 / 0) in every field.
    ''' </summary>
    Public Shared Function GetAverageByRegion(Region As RegionType) As Averager
        Dim Countries = GetAllCountries().Where(Function(c) c.Region = Region).ToList()
        Dim A As New Averager
        For Each F In GetType(Averager).GetFields()
            Dim P = GetType(Country).GetProperty(F.Name)
            F.SetValue(A, Countries.Sum(Function(c) CDbl(P.GetValue(c))) / Countries.Count)
        Next
        Return A
    End Function

    ''' <summary>
    ''' The title, then one "name : value" line per Averager field rounded to two decimals, then a
    ''' blank line so that summaries can be joined.
    ''' </summary>
    Public Shared Function PrintDetails(Title As String, Average As Averager) As String
        Dim Text As String = Title & vbCrLf
        For Each F In GetType(Averager).GetFields()
            Text &= String.Format("    {0} : {1}", F.Name, System.Math.Round(CDbl(F.GetValue(Average)), 2)) & vbCrLf
        Next
        Return Text & vbCrLf
    End Function

End Class
