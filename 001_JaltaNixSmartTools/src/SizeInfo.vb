Imports System.ComponentModel.Design
Imports System.ComponentModel




''' <summary>
''' Used to provide the read only properties Bytes (plus kilobyte, megabyte, gigabyte and terabyte), as well as a string displaying the size in both bytes and mega bytes.
''' </summary>
<Serializable, System.Runtime.InteropServices.ComVisible(True)>
Public Class SizeInfo

#Region "Fields"

    Private _Raw As ULong

    Private _Scale As Scales
#End Region

#Region "Enumerations"

    ''' <summary>
    ''' Represent the different scale for the units.
    ''' </summary>
    Public Enum Scales
        ''' <summary>
        ''' An Unit of Quantity Of  memory
        ''' </summary>
        Bytes

        ''' <summary>
        ''' A Kilobyte is equal to 1,024 bytes
        ''' </summary>
        Kilobyte

        ''' <summary>
        ''' A Megabyte is equal to 1,048,576 bytes
        ''' </summary>
        Megabyte

        ''' <summary>
        ''' A Gigabyte is equal to 1,073,741,824 bytes
        ''' </summary>
        Gigabyte

        ''' <summary>
        ''' A Terabyte is equal to 1,099,511,627,776 bytes
        ''' </summary>
        Terabyte
    End Enum
#End Region

#Region "Constants"

    ''' <summary>
    ''' Sizes bigger than 1,099,511,627,776 bytes will be returned in Terabytes Value and displayed in Terabytes.
    ''' </summary>
    Public Const Tera_Scale As ULong = 1099511627776UL

    ''' <summary>
    ''' Sizes between 1,073,741,824 an 1,099,511,627,775 bytes will be returned in Gigabytes Value and displayed in Gigabytes.
    ''' </summary>
    Public Const Giga_Scale As ULong = 1073741824UL

    ''' <summary>
    ''' Sizes between 1,048,576 an 1,073,741,823 bytes will be returned in Megabytes Value and displayed in Megabytes.
    ''' </summary>
    Public Const Mega_Scale As ULong = 1048576UL

    ''' <summary>
    ''' Sizes between 1,024 an 1,048,575 bytes will be returned in Kilobytes Value and displayed in Kilobytes.
    ''' </summary>
    Public Const Kilo_Scale As ULong = 1024UL

    ''' <summary>
    ''' Sizes between 1 an 1,023 bytes will be returned in Octa Value and displayed in bytes.
    ''' </summary>
    Public Const Octa_Scale As ULong = 1UL
#End Region

#Region "Properties"


    ''' <summary>
    ''' (Set|Get) The Raw as ULong.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Input"), Description("(Set|Get) The Raw as ULong.")>
    Public Property Raw As ULong
        Set(value As ULong)

            If Not IsNothing(value) Then

                If value > 0UL Then
                    Select Case value
                        Case Is >= Tera_Scale
                            Scale = Scales.Terabyte

                        Case Giga_Scale To Tera_Scale
                            Scale = Scales.Gigabyte

                        Case Mega_Scale To Giga_Scale
                            Scale = Scales.Megabyte

                        Case Kilo_Scale To Mega_Scale
                            Scale = Scales.Kilobyte

                        Case Octa_Scale To Kilo_Scale
                            Scale = Scales.Bytes
                    End Select
                End If

            End If

            _Raw = value

        End Set
        Get
            Return _Raw
        End Get
    End Property

    ''' <summary>
    ''' (Get) Return the value in bytes.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Get) Return the value in bytes.")>
    Public ReadOnly Property Bytes As Double
        Get
            Dim _Output As Double = 0
            If Not IsNothing(Raw) Then
                If Raw > 0UL Then _Output = Math.Round(Raw / CDbl(Octa_Scale), 2)
            End If
            Return _Output
        End Get
    End Property

    ''' <summary>
    ''' (Get) Return the value in kilobytes.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Get) Return the value in kilobytes.")>
    Public ReadOnly Property KiloBytes As Double
        Get
            Dim _Output As Double = 0
            If Not IsNothing(Raw) Then
                If Raw > 0UL Then _Output = Math.Round(Raw / CDbl(Kilo_Scale), 2)
            End If
            Return _Output
        End Get
    End Property

    ''' <summary>
    ''' (Get) Return the value in megabytes.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Get) Return the value in megabytes.")>
    Public ReadOnly Property MegaBytes As Double
        Get
            Dim _Output As Double = 0
            If Not IsNothing(Raw) Then
                If Raw > 0UL Then _Output = Math.Round(Raw / CDbl(Mega_Scale), 2)
            End If
            Return _Output
        End Get
    End Property

    ''' <summary>
    ''' (Get) Return the value in gigabytes.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Get) Return the value in gigabytes.")>
    Public ReadOnly Property GigaBytes As Double
        Get
            Dim _Output As Double = 0
            If Not IsNothing(Raw) Then
                If Raw > 0UL Then _Output = Math.Round(Raw / CDbl(Giga_Scale), 2)
            End If
            Return _Output
        End Get
    End Property


    ''' <summary>
    ''' (Get) Return the value in terabytes.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Get) Return the value in terabytes.")>
    Public ReadOnly Property TeraBytes As Double
        Get
            Dim _Output As Double = 0
            If Not IsNothing(Raw) Then
                If Raw > 0UL Then _Output = Math.Round(Raw / CDbl(Tera_Scale), 2)
            End If
            Return _Output
        End Get
    End Property

    ''' <summary>
    ''' (Set|Get) The Scale as Scales.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Set|Get) The Scale as Scales.")>
    Public Property Scale As Scales
        Set(value As Scales)
            _Scale = value
        End Set
        Get
            Return _Scale
        End Get

    End Property

    ''' <summary>
    ''' (Get) The ScaleString as String.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Get) The ScaleString as String.")>
    Public ReadOnly Property ScaleString As String
        Get
            Dim _output = ""
            Select Case Scale
                Case Scales.Bytes
                    _output = "byte"
                Case Scales.Kilobyte

                    _output = "kilobyte"
                Case Scales.Megabyte
                    _output = "Megabyte"
                Case Scales.Gigabyte
                    _output = "Gigabyte"
                Case Scales.Terabyte
                    _output = "Terabyte"
            End Select
            Return _output
        End Get

    End Property
    ''' <summary>
    ''' (Get) The Value as Double.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Get) The Value as Double.")>
    Public ReadOnly Property Value As Double
        Get
            Dim _Output As Double = 0
            Select Case Scale
                Case Scales.Bytes
                    _Output = Bytes
                Case Scales.Kilobyte
                    _Output = KiloBytes
                Case Scales.Megabyte
                    _Output = MegaBytes
                Case Scales.Gigabyte
                    _Output = GigaBytes
                Case Scales.Terabyte
                    _Output = TeraBytes
            End Select
            Return _Output
        End Get
    End Property

    ''' <summary>
    ''' (Get) The Display as String.
    ''' </summary>
    <Browsable(True), CategoryAttribute("Output"), Description("(Get) The Display as String.")>
    Public ReadOnly Property Display As String
        Get
            Dim _Output As String = Value & " "

            Select Case Scale
                Case Scales.Bytes
                    _Output &= "O"
                Case Scales.Kilobyte
                    _Output &= "Ko"
                Case Scales.Megabyte
                    _Output &= "Mo"
                Case Scales.Gigabyte
                    _Output &= "Go"
                Case Scales.Terabyte
                    _Output &= "To"
            End Select

            Return _Output
        End Get
    End Property

#End Region
    ''' <summary>
    ''' Return the SizeInfo display.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Display
    End Function
#Region "Shared Methods"
    ''' <summary>
    ''' Convert a raw ULong value to a SizeInfo object.
    ''' </summary>
    ''' <param name="Raw">The raw value to convert in bytes</param>
    ''' <param name="Format">The format used to return the size to you , bye default , it is in Megabytes format</param>
    ''' <returns>A SizeInfo object based on the given Raw value</returns>
    ''' <remarks>See the properties of SizeInfo to see all the diffrent values that can be return from this conversion process</remarks>
    Public Overloads Shared Function Convert_Size(ByVal Raw As ULong, Optional ByVal Format As Scales = Scales.Megabyte) As SizeInfo

        Dim _Value As SizeInfo = New SizeInfo(Raw)

        Dim _Converted As Double = -1

        Select Case Raw

            Case Is >= Tera_Scale
                _Value.Scale = Scales.Terabyte
                _Converted = Raw / CDbl(Tera_Scale)
            Case Giga_Scale To Tera_Scale - 1UL
                _Value.Scale = Scales.Gigabyte
                _Converted = Raw / CDbl(Giga_Scale)
            Case Mega_Scale To Giga_Scale - 1UL
                _Value.Scale = Scales.Megabyte
                _Converted = Raw / CDbl(Mega_Scale)
            Case Kilo_Scale To Mega_Scale - 1UL
                _Value.Scale = Scales.Kilobyte
                _Converted = Raw / CDbl(Kilo_Scale)
            Case Octa_Scale To Kilo_Scale - 1UL
                _Value.Scale = Scales.Bytes
                _Converted = Raw

        End Select

        If Not IsNothing(Format) Then

            If Format = Scales.Bytes Then
                _Value.Scale = Scales.Bytes
                _Converted = Raw
            ElseIf Format = Scales.Kilobyte Then
                _Value.Scale = Scales.Kilobyte
                _Converted = Raw / CDbl(Kilo_Scale)
            ElseIf Format = Scales.Megabyte Then
                _Value.Scale = Scales.Megabyte
                _Converted = Raw / CDbl(Mega_Scale)
            ElseIf Format = Scales.Gigabyte Then
                _Value.Scale = Scales.Gigabyte
                _Converted = Raw / CDbl(Giga_Scale)
            ElseIf Format = Scales.Terabyte Then
                _Value.Scale = Scales.Terabyte
                _Converted = Raw / CDbl(Tera_Scale)
            End If

        End If


        Return _Value
    End Function
#End Region

    ''' <summary>
    ''' Initialise a new instance of SizeInfo.
    ''' </summary>
    Public Sub New()
        Raw = 0UL
        Scale = Scales.Bytes
    End Sub

    ''' <summary>
    ''' Initialise a new instance of SizeInfo based on an Extrat Type.
    ''' </summary>
    Public Sub New(ByVal Value As ULong)
        Raw = Value
        Select Case Value
            Case Is >= Tera_Scale
                Scale = Scales.Terabyte

            Case Giga_Scale To Tera_Scale
                Scale = Scales.Gigabyte

            Case Mega_Scale To Giga_Scale
                Scale = Scales.Megabyte

            Case Kilo_Scale To Mega_Scale
                Scale = Scales.Kilobyte

            Case Octa_Scale To Kilo_Scale
                Scale = Scales.Bytes
        End Select
    End Sub

End Class
