' Defines a currency record with a numeric ID, a code and a display name, plus a fixed table of
' shared instances, one per listed currency, which are built when the class is first used. The
' three-argument constructor links each instance to the countries whose Curency value equals its
' ID by scanning the full list from Country.GetAllCountries(), so the IDs here must agree with the
' numbers stored on Country objects. The parameterless constructor gives a placeholder with ID -1
' and an empty country list, whose values can be filled in later through the property setters.
' Attributes from System.ComponentModel show the four properties under an "Info" category in a
' property grid.
Imports System.ComponentModel

''' <summary>
''' List of ISO 4217 Currencies
''' </summary>
Public Class Currency
    ''' <summary>
    ''' Backing field for ID. The shared table uses 1 to 155 and the parameterless constructor uses
    ''' -1, so an instance with a negative ID can be told apart from every table entry.
    ''' </summary>
    Private _ID As Integer
    ''' <summary>
    ''' Browsable(True) keeps the property visible in a PropertyGrid, and Category and Description
    ''' set the group heading and help text shown there; they do not change what the getter or
    ''' setter does.
    ''' </summary>
    <Browsable(True)>
    <Category("Info")>
    <Description("(Set|Get) The ID as Integer.")>
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for Code. Two table entries both use "none", so Code is not unique and a
    ''' lookup by Code alone can match either of them, while ID is unique across the table.
    ''' </summary>
    Private _Code As String
    <Browsable(True)>
    <Category("Info")>
    <Description("(Set|Get) The Code as String.")>
    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(value As String)
            _Code = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for Name, which is display text only; nothing in this class compares or parses
    ''' it.
    ''' </summary>
    Private _Name As String
    <Browsable(True)>
    <Category("Info")>
    <Description("(Set|Get) The Name as String.")>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Countries is Nothing when the three-argument constructor gets a code of two characters or
    ''' fewer; otherwise it is a list, which is empty if no country carries this ID. The setter
    ''' stores the given list reference itself, so later changes to that list show through this
    ''' property.
    ''' </summary>
    Private _Countries As List(Of Country)
    <Browsable(True)>
    <Category("Info")>
    <Description("(Set|Get) The Countries as List(Of Country).")>
    Public Property Countries() As List(Of Country)
        Get
            Return _Countries
        End Get
        Set(value As List(Of Country))
            _Countries = value
        End Set
    End Property

    ''' <summary>
    ''' Shared fields are initialized in declaration order, and each of these 155 entries calls the
    ''' three-argument constructor with a code of at least three characters, so building the table
    ''' walks Country.GetAllCountries() once per entry.
    ''' </summary>
    Public Shared AED As New Currency(1, "UAE dirham", "AED")
    Public Shared AFN As New Currency(2, "Afghan afghani", "AFN")
    Public Shared ALL As New Currency(3, "Albanian lek", "ALL")
    Public Shared AMD As New Currency(4, "Armenian dram", "AMD")
    Public Shared ANG As New Currency(5, "Netherlands Antillean guilder", "ANG")
    Public Shared AOA As New Currency(6, "Angolan kwanza", "AOA")
    Public Shared ARS As New Currency(7, "Argentine peso", "ARS")
    Public Shared AUD As New Currency(8, "Australian dollar", "AUD")
    Public Shared AWG As New Currency(9, "Aruban florin", "AWG")
    Public Shared AZN As New Currency(10, "Azerbaijan manat", "AZN")
    Public Shared BAM As New Currency(11, "Bosnia and Herzegovina convertible mark", "BAM")
    Public Shared BBD As New Currency(12, "Barbadian dollar", "BBD")
    Public Shared BDT As New Currency(13, "Bangladeshi taka", "BDT")
    Public Shared BGN As New Currency(14, "Bulgarian lev", "BGN")
    Public Shared BHD As New Currency(15, "Bahraini dinar", "BHD")
    Public Shared BIF As New Currency(16, "Burundi franc", "BIF")
    Public Shared BMD As New Currency(17, "Bermudian dollar", "BMD")
    Public Shared BND As New Currency(18, "Brunei dollar", "BND")
    Public Shared BOB As New Currency(19, "Bolivian boliviano", "BOB")
    Public Shared BRL As New Currency(20, "Brazilian real", "BRL")
    Public Shared BSD As New Currency(21, "Bahamian dollar", "BSD")
    Public Shared BTN As New Currency(22, "Bhutanese ngultrum", "BTN")
    Public Shared BWP As New Currency(23, "Botswana pula", "BWP")
    Public Shared BYN As New Currency(24, "Belarusian ruble", "BYN")
    Public Shared BZD As New Currency(25, "Belize dollar", "BZD")
    Public Shared CAD As New Currency(26, "Canadian dollar", "CAD")
    Public Shared CDF As New Currency(27, "Congolese Franc", "CDF")
    Public Shared CHF As New Currency(28, "Swiss franc", "CHF")
    Public Shared CLP As New Currency(29, "Chilean peso", "CLP")
    Public Shared CNY As New Currency(30, "Chinese Yuan Renminbi", "CNY")
    Public Shared COP As New Currency(31, "Colombian peso", "COP")
    Public Shared CRC As New Currency(32, "Costa Rican colon", "CRC")
    Public Shared CUP As New Currency(33, "Cuban peso", "CUP")
    Public Shared CVE As New Currency(34, "Cabo Verdean escudo", "CVE")
    Public Shared CZK As New Currency(35, "Czech koruna", "CZK")
    Public Shared DJF As New Currency(36, "Djiboutian franc", "DJF")
    Public Shared DKK As New Currency(37, "Danish krone", "DKK")
    Public Shared DOP As New Currency(38, "Dominican peso", "DOP")
    Public Shared DZD As New Currency(39, "Algerian dinar", "DZD")
    Public Shared EGP As New Currency(40, "Egyptian pound", "EGP")
    Public Shared ERN As New Currency(41, "Eritrean nakfa", "ERN")
    Public Shared ETB As New Currency(42, "Ethiopian birr", "ETB")
    Public Shared EUR As New Currency(43, "European euro", "EUR")
    Public Shared FJD As New Currency(44, "Fijian dollar", "FJD")
    Public Shared FKP As New Currency(45, "Falkland Islands pound", "FKP")
    Public Shared GBP As New Currency(46, "Pound sterling", "GBP")
    Public Shared GEL As New Currency(47, "Georgian lari", "GEL")
    Public Shared GHS As New Currency(48, "Ghanaian cedi", "GHS")
    Public Shared GIP As New Currency(49, "Gibraltar pound", "GIP")
    Public Shared GMD As New Currency(50, "Gambian dalasi", "GMD")
    Public Shared GNF As New Currency(51, "Guinean franc", "GNF")
    Public Shared GTQ As New Currency(52, "Guatemalan quetzal", "GTQ")
    Public Shared GYD As New Currency(53, "Guyanese dollar", "GYD")
    Public Shared HKD As New Currency(54, "Hong Kong dollar", "HKD")
    Public Shared HNL As New Currency(55, "Honduran lempira", "HNL")
    Public Shared HRK As New Currency(56, "Croatian kuna", "HRK")
    Public Shared HTG As New Currency(57, "Haitian gourde", "HTG")
    Public Shared HUF As New Currency(58, "Hungarian forint", "HUF")
    Public Shared IDR As New Currency(59, "Indonesian rupiah", "IDR")
    Public Shared ILS As New Currency(60, "Israeli new shekel", "ILS")
    Public Shared IMP As New Currency(61, "Manx pound", "IMP")
    Public Shared INR As New Currency(62, "Indian rupee", "INR")
    Public Shared IQD As New Currency(63, "Iraqi dinar", "IQD")
    Public Shared IRR As New Currency(64, "Iranian rial", "IRR")
    Public Shared ISK As New Currency(65, "Icelandic krona", "ISK")
    Public Shared JMD As New Currency(66, "Jamaican dollar", "JMD")
    Public Shared JOD As New Currency(67, "Jordanian dinar", "JOD")
    Public Shared JPY As New Currency(68, "Japanese yen", "JPY")
    Public Shared KES As New Currency(69, "Kenyan shilling", "KES")
    Public Shared KGS As New Currency(70, "Kyrgyzstani som", "KGS")
    Public Shared KHR As New Currency(71, "Cambodian riel", "KHR")
    Public Shared KMF As New Currency(72, "Comorian franc", "KMF")
    Public Shared KPW As New Currency(73, "North Korean won", "KPW")
    Public Shared KRW As New Currency(74, "South Korean won", "KRW")
    Public Shared KWD As New Currency(75, "Kuwaiti dinar", "KWD")
    Public Shared KYD As New Currency(76, "Cayman Islands dollar", "KYD")
    Public Shared KZT As New Currency(77, "Kazakhstani tenge", "KZT")
    Public Shared LAK As New Currency(78, "Lao kip", "LAK")
    Public Shared LBP As New Currency(79, "Lebanese pound", "LBP")
    Public Shared LKR As New Currency(80, "Sri Lankan rupee", "LKR")
    Public Shared LRD As New Currency(81, "Liberian dollar", "LRD")
    Public Shared LSL As New Currency(82, "Lesotho loti", "LSL")
    Public Shared LYD As New Currency(83, "Libyan dinar", "LYD")
    Public Shared MAD As New Currency(84, "Moroccan dirham", "MAD")
    Public Shared MDL As New Currency(85, "Moldovan leu", "MDL")
    Public Shared MGA As New Currency(86, "Malagasy ariary", "MGA")
    Public Shared MKD As New Currency(87, "Macedonian denar", "MKD")
    Public Shared MMK As New Currency(88, "Myanmar kyat", "MMK")
    Public Shared MNT As New Currency(89, "Mongolian tugrik", "MNT")
    Public Shared MOP As New Currency(90, "Macanese pataca", "MOP")
    Public Shared MRU As New Currency(91, "Mauritanian ouguiya", "MRU")
    Public Shared MUR As New Currency(92, "Mauritian rupee", "MUR")
    Public Shared MVR As New Currency(93, "Maldivian rufiyaa", "MVR")
    Public Shared MWK As New Currency(94, "Malawian kwacha", "MWK")
    Public Shared MXN As New Currency(95, "Mexican peso", "MXN")
    Public Shared MYR As New Currency(96, "Malaysian ringgit", "MYR")
    Public Shared MZN As New Currency(97, "Mozambican metical", "MZN")
    Public Shared NAD As New Currency(98, "Namibian dollar", "NAD")
    Public Shared NGN As New Currency(99, "Nigerian naira", "NGN")
    Public Shared NIO As New Currency(100, "Nicaraguan cordoba", "NIO")
    Public Shared NOK As New Currency(101, "Norwegian krone", "NOK")
    ''' <summary>
    ''' Both this entry and the next use the literal "none" as their Code, and the field name noneX
    ''' only keeps the second identifier distinct. "none" has length 4, so both still pass the
    ''' length check and get country lists matched on IDs 102 and 103.
    ''' </summary>
    Public Shared none As New Currency(102, "Cook Islands dollar", "none")
    Public Shared noneX As New Currency(103, "Faroese krona", "none")
    Public Shared NPR As New Currency(104, "Nepalese rupee", "NPR")
    Public Shared NZD As New Currency(105, "New Zealand dollar", "NZD")
    Public Shared OMR As New Currency(106, "Omani rial", "OMR")
    Public Shared PEN As New Currency(107, "Peruvian sol", "PEN")
    Public Shared PGK As New Currency(108, "Papua New Guinean kina", "PGK")
    Public Shared PHP As New Currency(109, "Philippine peso", "PHP")
    Public Shared PKR As New Currency(110, "Pakistani rupee", "PKR")
    Public Shared PLN As New Currency(111, "Polish zloty", "PLN")
    Public Shared PYG As New Currency(112, "Paraguayan guarani", "PYG")
    Public Shared QAR As New Currency(113, "Qatari riyal", "QAR")
    Public Shared RON As New Currency(114, "Romanian leu", "RON")
    Public Shared RSD As New Currency(115, "Serbian dinar", "RSD")
    Public Shared RUB As New Currency(116, "Russian ruble", "RUB")
    Public Shared RWF As New Currency(117, "Rwandan franc", "RWF")
    Public Shared SAR As New Currency(118, "Saudi Arabian riyal", "SAR")
    Public Shared SBD As New Currency(119, "Solomon Islands dollar", "SBD")
    Public Shared SCR As New Currency(120, "Seychellois rupee", "SCR")
    Public Shared SDG As New Currency(121, "Sudanese pound", "SDG")
    Public Shared SEK As New Currency(122, "Swedish krona", "SEK")
    Public Shared SGD As New Currency(123, "Singapore dollar", "SGD")
    Public Shared SLL As New Currency(124, "Sierra Leonean leone", "SLL")
    Public Shared SOS As New Currency(125, "Somali shilling", "SOS")
    Public Shared SRD As New Currency(126, "Surinamese dollar", "SRD")
    Public Shared SSP As New Currency(127, "South Sudanese pound", "SSP")
    Public Shared STN As New Currency(128, "Sao Tome and Principe dobra", "STN")
    Public Shared SYP As New Currency(129, "Syrian pound", "SYP")
    Public Shared SZL As New Currency(130, "Swazi lilangeni", "SZL")
    Public Shared THB As New Currency(131, "Thai baht", "THB")
    Public Shared TJS As New Currency(132, "Tajikistani somoni", "TJS")
    Public Shared TMT As New Currency(133, "Turkmen manat", "TMT")
    Public Shared TND As New Currency(134, "Tunisian dinar", "TND")
    Public Shared TOP As New Currency(135, "Tongan pa’anga", "TOP")
    ''' <summary>
    ''' TRY is a Visual Basic keyword, so the brackets are needed to declare it as a field name.
    ''' </summary>
    Public Shared [TRY] As New Currency(136, "Turkish lira", "TRY")
    Public Shared TTD As New Currency(137, "Trinidad and Tobago dollar", "TTD")
    Public Shared TWD As New Currency(138, "New Taiwan dollar", "TWD")
    Public Shared TZS As New Currency(139, "Tanzanian shilling", "TZS")
    Public Shared UAH As New Currency(140, "Ukrainian hryvnia", "UAH")
    Public Shared UGX As New Currency(141, "Ugandan shilling", "UGX")
    Public Shared USD As New Currency(142, "United States dollar", "USD")
    Public Shared UYU As New Currency(143, "Uruguayan peso", "UYU")
    Public Shared UZS As New Currency(144, "Uzbekistani som", "UZS")
    Public Shared VES As New Currency(145, "Venezuelan bolivar", "VES")
    Public Shared VND As New Currency(146, "Vietnamese dong", "VND")
    Public Shared VUV As New Currency(147, "Vanuatu vatu", "VUV")
    Public Shared WST As New Currency(148, "Samoan tala", "WST")
    Public Shared XAF As New Currency(149, "Central African CFA franc", "XAF")
    Public Shared XCD As New Currency(150, "East Caribbean dollar", "XCD")
    Public Shared XOF As New Currency(151, "West African CFA franc", "XOF")
    Public Shared XPF As New Currency(152, "CFP franc", "XPF")
    Public Shared YER As New Currency(153, "Yemeni rial", "YER")
    Public Shared ZAR As New Currency(154, "South African rand", "ZAR")
    Public Shared ZMW As New Currency(155, "Zambian kwacha", "ZMW")

    ''' <summary>
    ''' Builds a placeholder. ID -1 matches no table entry, Code is empty, and Countries is a new
    ''' empty list, so callers can add to it without a null check, unlike the three-argument path
    ''' with a short code.
    ''' </summary>
    Public Sub New()
        Code = ""
        Countries = New List(Of Country)
        ID = -1
        Name = "Currency1"
    End Sub

    ''' <summary>
    ''' Builds a table entry by assigning through the properties. The parameters share the property
    ''' names, so Me. is needed to reach the properties, and the bare ID in the loop below refers to
    ''' the parameter, which holds the same value.
    ''' </summary>
    Public Sub New(ID As Integer, Name As String, Code As String)
        Me.ID = ID
        Me.Name = Name
        Me.Code = Code
        ' Only codes longer than two characters get a country list. With "USD" (length 3) the list
        ' is built, while with "" or a two-letter code Countries stays Nothing. A Code of Nothing
        ' raises a NullReferenceException here because Length is read on it.
        If Me.Code.Length > 2 Then
            Countries = New List(Of Country)
            ' Each call scans every country, and the order of Countries follows the order
            ' GetAllCountries returns them in.
            For Each c As Country In Country.GetAllCountries()
                ' Matching is by integer. For EUR (ID 43), every country whose Curency equals 43
                ' is added. Because IDs are unique across the shared table, such a country appears
                ' in EUR's list and in no other shared entry's list.
                If c.Curency = ID Then
                    Countries.Add(c)
                End If
            Next
        End If
    End Sub

End Class
