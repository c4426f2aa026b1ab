' Holds one visual theme as a serializable set of fonts, colors, gradient angles, corner types and
' button color tables, and applies it to DotNetBar and WinForms controls. Twenty-five shared
' presets are built through the long constructor. Assigning SelectedTheme points the shared
' Current at one of them, and SetStyle copies the matching values onto a control chosen by its
' run-time type and a Part. Styles are stored as BinaryFormatter files in Dir, named after Name
' plus Extension. Save deletes and rewrites a file, Deserialize reads one back through StyleBinder
' and copies the values onto the calling instance, and List loads every file in the folder.
' CreateThemes seeds the folder with the presets when it holds fewer than two style files.
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.ComponentModel
Imports DevComponents.DotNetBar
<Serializable()> _
Public Class Style
    ''' <summary>
    ''' Instance fields like these are what BinaryFormatter writes and reads back by field name, so
    ''' renaming or retyping a private field changes how existing .Style files map onto the class.
    ''' The Shared fields further down are not part of any saved file.
    ''' </summary>
    Private _Name As String
    Private _Enable As Boolean
    Private _IconSize As Info.SizeView
    Private _Panel_Color1 As Color
    Private _Panel_Color2 As Color
    Private _Panel_Font As Font
    Private _Panel_FontColor As Color
    Private _Panel_CornerType As Info.PanelStyle
    Private _Panel_GradientAngle As Integer
    Private _Theme_ID As Initalthemes
    ''' <summary>
    ''' Fixed absolute folder used by CreateDir, CreateThemes, List, Save and the long constructor.
    ''' Every style file is expected directly inside it, because List scans only this top level.
    ''' </summary>
    Public Const Dir As String = "C:\EVRALIX\Cerebro\File\Styles"
    ''' <summary>
    ''' Appended to Name to form the file name and used as the *.Style filter in List. For example,
    ''' the preset named Office 2007 Blue is stored as Office 2007 Blue.Style in Dir.
    ''' </summary>
    Public Const Extension As String = ".Style"
    ''' <summary>
    ''' SetStyle applies the Bar_* values when Part.Bar is passed. A PanelEx gets the two colors,
    ''' the angle and the corner, a label gets the font and font color, and a button gets
    ''' Bar_Button_ColorTable, which the Title part also uses for buttons.
    ''' </summary>
    Private _Bar_Color1 As Color
    Private _Bar_Color2 As Color
    Private _Bar_Font As Font
    Private _Bar_FontColor As Color
    Private _Bar_CornerType As Info.PanelStyle
    Private _Bar_GradientAngle As Integer
    Private _Bar_Button_ColorTable As ButtonStyle
    ''' <summary>
    ''' Arguments follow the long constructor's order: name; panel colors, font, font color, corner
    ''' and angle; icon size; the same six for the bar plus its button table; DotNetBar theme and
    ''' tint; button font and table; text box corner, font, font color and back color; title colors,
    ''' font, font color and angle; then the label, H1, H2, H3, paragraph and error color/font
    ''' pairs, Enable and the theme id. This preset, for example, gives text boxes black text on
    ''' white and the title a DarkBlue-to-Black gradient at 100 degrees.
    ''' </summary>
    Public Shared DarkBlue As New Style("DarkBlue", System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Dark, System.Drawing.Color.DarkBlue, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.DarkBlue)
    Public Shared DarkGray As New Style("DarkGray", System.Drawing.Color.DarkGray, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DarkGray, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Dark, System.Drawing.Color.DarkGray, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.DarkGray, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.DarkGray)
    Public Shared DarkGreen As New Style("DarkGreen", System.Drawing.Color.DarkGreen, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DarkGreen, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Dark, System.Drawing.Color.DarkGreen, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.DarkGreen, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.DarkGreen)
    Public Shared DarkOrange As New Style("DarkOrange", System.Drawing.Color.DarkOrange, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DarkOrange, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Dark, System.Drawing.Color.DarkOrange, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.DarkOrange, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.DarkOrange)
    Public Shared Office2007Blue As New Style("Office 2007 Blue", System.Drawing.Color.Blue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Blue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2007Blue, System.Drawing.Color.Blue, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Blue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2007Blue)
    Public Shared Office2007Silver As New Style("Office 2007 Silver", System.Drawing.Color.Silver, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Silver, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2007Silver, System.Drawing.Color.Silver, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Silver, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2007Silver)
    Public Shared Office2007Black As New Style("Office 2007 Black", System.Drawing.Color.Black, System.Drawing.Color.Silver, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Silver, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2007Black, System.Drawing.Color.Black, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Black, System.Drawing.Color.Silver, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2010Black)
    Public Shared Office2007VistaGlass As New Style("Office 2007 VistaGlass", System.Drawing.Color.Black, System.Drawing.Color.DarkBlue, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2007VistaGlass, System.Drawing.Color.DarkBlue, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Black, System.Drawing.Color.DarkBlue, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2007VistaGlass)
    Public Shared Office2010Silver As New Style("Office 2010 Silver", System.Drawing.Color.Silver, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Silver, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2010Silver, System.Drawing.Color.Silver, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Silver, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2010Black)
    Public Shared Office2010Blue As New Style("Office2010Blue", System.Drawing.Color.Blue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Blue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2010Blue, System.Drawing.Color.Blue, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Blue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2010Blue)
    Public Shared Office2010Black As New Style("Office 2010 Black", System.Drawing.Color.Black, System.Drawing.Color.Silver, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Silver, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2010Black, System.Drawing.Color.Black, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Black, System.Drawing.Color.Silver, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2010Silver)
    Public Shared Windows7Blue As New Style("Windows 7 Blue", System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Windows7Blue, System.Drawing.Color.DarkBlue, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Windows7Blue)
    Public Shared VisualStudio2010Blue As New Style("Visual Studio 2010 Blue", System.Drawing.Color.DodgerBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DodgerBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2010Blue, System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.DodgerBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.VisualStudio2010Blue)
    Public Shared Office2013 As New Style("Office2013", System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2013, System.Drawing.Color.DarkBlue, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.DarkBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2013)
    Public Shared VisualStudio2012Light As New Style("Visual Studio 2012 Light", System.Drawing.Color.DodgerBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DodgerBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Light, System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 10), ButtonStyle.BlueWithBackground, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.DodgerBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.VisualStudio2012Light)

    ''' <summary>
    ''' The Light presets reverse the dark text scheme for panels and bars. LightBlue, for instance,
    ''' fades from DodgerBlue to White with Black text, yet keeps LightBlue as ThemeColor and as the
    ''' title's first color, and keeps White label and heading text like the dark presets.
    ''' </summary>
    Public Shared LightBlue As New Style("LightBlue", System.Drawing.Color.DodgerBlue, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DodgerBlue, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Light, System.Drawing.Color.LightBlue, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.LightBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.LightBlue)
    Public Shared LightGreen As New Style("LightGreen", System.Drawing.Color.Teal, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Teal, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Light, System.Drawing.Color.LightGreen, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.LightGreen, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.LightGreen)
    Public Shared LightGray As New Style("LightGray", System.Drawing.Color.DodgerBlue, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DodgerBlue, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Light, System.Drawing.Color.LightGray, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.LightGray, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.LightGray)
    Public Shared LightOrange As New Style("LightOrange", System.Drawing.Color.Orange, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Orange, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Light, System.Drawing.Color.Orange, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Orange, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.LightOrange)
    Public Shared LightRed As New Style("LightRed", System.Drawing.Color.Red, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Red, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.Black, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2012Light, System.Drawing.Color.Red, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Red, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.LightRed)

    Public Shared Navy As New Style("Navy", System.Drawing.Color.Navy, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Navy, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.VisualStudio2010Blue, System.Drawing.Color.Navy, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.White, System.Drawing.Color.White, System.Drawing.Color.Navy, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Navy)
    Public Shared SteelBlue As New Style("SteelBlue", System.Drawing.Color.SteelBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.SteelBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2007Silver, System.Drawing.Color.SteelBlue, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.SteelBlue, System.Drawing.Color.White, System.Drawing.Color.SteelBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.SteelBlue)
    ''' <summary>
    ''' Suisse combines a DarkRed-to-Black panel with a Red-to-Black bar, DarkRed text on a Red text
    ''' box and a White-to-Black title, on the OfficeMobile2014 DotNetBar theme.
    ''' </summary>
    Public Shared Suisse As New Style("Suisse", System.Drawing.Color.DarkRed, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Red, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.OfficeMobile2014, System.Drawing.Color.Red, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.DarkRed, System.Drawing.Color.Red, System.Drawing.Color.White, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Suisse)
    Public Shared Office2016 As New Style("Office2016", System.Drawing.Color.DodgerBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.DodgerBlue, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2016, System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.DodgerBlue, System.Drawing.Color.DodgerBlue, System.Drawing.Color.White, System.Drawing.Color.Black, New Font("Century Gothic", 10), System.Drawing.Color.White, 100, System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 16), System.Drawing.Color.White, New Font("Century Gothic", 14), System.Drawing.Color.White, New Font("Century Gothic", 12), System.Drawing.Color.White, New Font("Century Gothic", 10), System.Drawing.Color.White, New Font("Century Gothic", 10), True, Initalthemes.Office2016)
    ''' <summary>
    ''' Both gradient ends of the panel and the bar are Color.Transparent here, and every text color
    ''' becomes DodgerBlue. Text boxes get DodgerBlue on Gainsboro, and the title runs from White to
    ''' Transparent.
    ''' </summary>
    Public Shared Transparent As New Style("Transparent", System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, New Font("Century Gothic", 10), System.Drawing.Color.DodgerBlue, Info.PanelStyle.Diagonal, 100, Info.SizeView.Icon_32, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, New Font("Century Gothic", 10), System.Drawing.Color.DodgerBlue, Info.PanelStyle.Square, 100, ButtonStyle.Flat, eStyle.Office2007Silver, System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 10), ButtonStyle.BlueOrb, Info.PanelStyle.Square, New Font("Century Gothic", 10), System.Drawing.Color.DodgerBlue, System.Drawing.Color.Gainsboro, System.Drawing.Color.White, System.Drawing.Color.Transparent, New Font("Century Gothic", 10), System.Drawing.Color.DodgerBlue, 100, System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 10), System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 16), System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 14), System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 12), System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 10), System.Drawing.Color.DodgerBlue, New Font("Century Gothic", 10), True, Initalthemes.Transparent)
    ''' <summary>
    ''' One member for each shared preset, matching the cases SelectedTheme switches over, plus
    ''' Nothing as the last member, which SelectedTheme treats as no change. Values are positional,
    ''' from DarkBlue at 0 to Nothing at 25, and a saved Theme_ID is stored as that number.
    ''' Inserting a member in the middle therefore shifts the meaning of ids already written to
    ''' files.
    ''' </summary>
    Public Enum Initalthemes
        DarkBlue
        DarkGray
        DarkGreen
        DarkOrange
        LightBlue
        LightGray
        LightGreen
        LightOrange
        LightRed
        Office2007Black
        Office2007Blue
        Office2007Silver
        Office2007VistaGlass
        Office2010Black
        Office2010Blue
        Office2010Silver
        Office2013
        Office2016
        Navy
        SteelBlue
        Suisse
        Transparent
        VisualStudio2010Blue
        VisualStudio2012Light
        Windows7Blue
        [Nothing]
    End Enum
    ''' <summary>
    ''' Values run from 0 for Blue to 8 for Flat in declaration order. SetStyle assigns them to a
    ''' button's ColorTable through late binding, so the value reaches the control through a
    ''' run-time conversion of its underlying number.
    ''' </summary>
    Public Enum ButtonStyle
        Blue
        BlueWithBackground
        Orange
        OrangeWithBackground
        Magenta
        MagentaWithBackground
        Office2007WithBackground
        BlueOrb
        Flat
    End Enum
    ''' <summary>
    ''' Besides the heading, paragraph, error and label pairs read by SetStyle's label branch, this
    ''' block holds the DotNetBar theme and tint sent to a StyleManager. It also holds
    ''' SerializeFile, the path that ends up stored inside each saved file.
    ''' </summary>
    Private _Error_Font As Font
    Private _Error_FontColor As Color
    Private _H1_Font As Font
    Private _H2_Font As Font
    Private _H3_Font As Font
    Private _H1_FontColor As Color
    Private _H2_FontColor As Color
    Private _H3_FontColor As Color
    Private _Label_Color As Color
    Private _Label_Font As Font
    Private _SerializeFile As String
    Private _Theme As eStyle
    Private _ThemeColor As Color
    Private _Paragraph_Font As Font
    Private _Paragraph_FontColor As Color
    Private _Button_Font As Font
    Private _Button_ColorTable As ButtonStyle
    ''' <summary>
    ''' Name is the text ToString returns and also the file name stem used by Save and the long
    ''' constructor, so a change here is a change of storage location. For example, Name Navy maps
    ''' to Navy.Style inside Dir.
    ''' </summary>
    <Browsable(True)>
    <Category("Info")>
    <Description("(Set|Get) The Name as String.")>
    Public Property Name As String
        Get
            Return Me._Name
        End Get
        Set(value As String)
            Me._Name = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Info")>
    <Description("(Set|Get) The Enable as Boolean.")>
    Public Property Enable As Boolean
        Get
            Return Me._Enable
        End Get
        Set(value As Boolean)
            Me._Enable = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Info")>
    <Description("(Set|Get) The IconSize as SizeView.")>
    Public Property IconSize As Info.SizeView
        Get
            Return Me._IconSize
        End Get
        Set(value As Info.SizeView)
            Me._IconSize = value
        End Set
    End Property
    ''' <summary>
    ''' Panel_Color1 and Panel_Color2 are the two ends of the PanelEx gradient that SetStyle paints
    ''' for Part.Body and for any Part other than Bar and Title.
    ''' </summary>
    <Browsable(True)>
    <Category("Panel")>
    <Description("(Set|Get) The Panel_Color1 as System.Drawing.Color.")>
    Public Property Panel_Color1 As Color
        Get
            Return Me._Panel_Color1
        End Get
        Set(value As Color)
            Me._Panel_Color1 = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Panel")>
    <Description("(Set|Get) The Panel_Color2 as System.Drawing.Color.")>
    Public Property Panel_Color2 As Color
        Get
            Return Me._Panel_Color2
        End Get
        Set(value As Color)
            Me._Panel_Color2 = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Panel")>
    <Description("(Set|Get) The Panel_Font as System.Drawing.Font.")>
    Public Property Panel_Font As Font
        Get
            Return Me._Panel_Font
        End Get
        Set(value As Font)
            Me._Panel_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Panel")>
    <Description("(Set|Get) The Panel_FontColor as System.Drawing.Color.")>
    Public Property Panel_FontColor As Color
        Get
            Return Me._Panel_FontColor
        End Get
        Set(value As Color)
            Me._Panel_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Panel")>
    <Description("(Set|Get) The Panel_CornerType as PanelStyle.")>
    Public Property Panel_CornerType As Info.PanelStyle
        Get
            Return Me._Panel_CornerType
        End Get
        Set(value As Info.PanelStyle)
            Me._Panel_CornerType = value
        End Set
    End Property
    ''' <summary>
    ''' Passed straight to a PanelEx's GradientAngle for body panels. The presets use 100, while
    ''' Clear uses 90.
    ''' </summary>
    <Browsable(True)>
    <Category("Panel")>
    <Description("(Set|Get) The Panel_GradientAngle as Integer.")>
    Public Property Panel_GradientAngle As Integer
        Get
            Return Me._Panel_GradientAngle
        End Get
        Set(value As Integer)
            Me._Panel_GradientAngle = value
        End Set
    End Property
    ''' <summary>
    ''' DefaultValue only marks Nothing as the default for designers and property grids; it does not
    ''' initialize the field. An instance from the parameterless constructor therefore holds 0,
    ''' which is DarkBlue. Within this class only the long constructor assigns Theme_ID, and
    ''' Deserialize does not copy it across.
    ''' </summary>
    <Browsable(True)>
    <Category("Input")>
    <Description("(Set|Get) The Theme_ID as Initalthemes.")>
    <DefaultValue(Initalthemes.Nothing)>
    Public Property Theme_ID As Initalthemes
        Get
            Return Me._Theme_ID
        End Get
        Set(value As Initalthemes)
            Me._Theme_ID = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Bar")>
    <Description("(Set|Get) The Bar_Color1 as System.Drawing.Color.")>
    Public Property Bar_Color1 As Color
        Get
            Return Me._Bar_Color1
        End Get
        Set(value As Color)
            Me._Bar_Color1 = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Bar")>
    <Description("(Set|Get) The Bar_Color2 as System.Drawing.Color.")>
    Public Property Bar_Color2 As Color
        Get
            Return Me._Bar_Color2
        End Get
        Set(value As Color)
            Me._Bar_Color2 = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Bar")>
    <Description("(Set|Get) The Bar_Font as System.Drawing.Font.")>
    Public Property Bar_Font As Font
        Get
            Return Me._Bar_Font
        End Get
        Set(value As Font)
            Me._Bar_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Bar")>
    <Description("(Set|Get) The Bar_FontColor as System.Drawing.Color.")>
    Public Property Bar_FontColor As Color
        Get
            Return Me._Bar_FontColor
        End Get
        Set(value As Color)
            Me._Bar_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Bar")>
    <Description("(Set|Get) The Bar_CornerType as PanelStyle.")>
    Public Property Bar_CornerType As Info.PanelStyle
        Get
            Return Me._Bar_CornerType
        End Get
        Set(value As Info.PanelStyle)
            Me._Bar_CornerType = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Bar")>
    <Description("(Set|Get) The Bar_GradientAngle as Integer.")>
    Public Property Bar_GradientAngle As Integer
        Get
            Return Me._Bar_GradientAngle
        End Get
        Set(value As Integer)
            Me._Bar_GradientAngle = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Bar")>
    <Description("(Set|Get) The Bar_Button_ColorTable as ButtonStyle.")>
    Public Property Bar_Button_ColorTable As ButtonStyle
        Get
            Return Me._Bar_Button_ColorTable
        End Get
        Set(value As ButtonStyle)
            Me._Bar_Button_ColorTable = value
        End Set
    End Property
    ''' <summary>
    ''' SetStyle sends this unchanged to a StyleManager's ManagerStyle, together with ThemeColor as
    ''' the tint. Clear resets it to Office2007Black.
    ''' </summary>
    <Browsable(True)>
    <Category("Apparence")>
    <Description("(Set|Get) The Theme as DevComponents.DotNetBar.eStyle.")>
    Public Property Theme As eStyle
        Get
            Return Me._Theme
        End Get
        Set(value As eStyle)
            Me._Theme = value
        End Set
    End Property
    ''' <summary>
    ''' The presets set this to their main color, for example DarkBlue for the DarkBlue preset.
    ''' Clear assigns Nothing, which for a Color is Color.Empty.
    ''' </summary>
    <Browsable(True)>
    <Category("Apparence")>
    <Description("(Set|Get) The ThemeColor as System.Drawing.Color.")>
    Public Property ThemeColor As Color
        Get
            Return Me._ThemeColor
        End Get
        Set(value As Color)
            Me._ThemeColor = value
        End Set
    End Property
    ''' <summary>
    ''' The Title_* values reach a PanelEx when Part.Title is passed, with the corner type shifted
    ''' by one like the other panel corners. Labels use only Title_Font and Title_FontColor.
    ''' </summary>
    Private _Title_BackColor1 As Color
    Private _Title_BackColor2 As Color
    Private _Title_Font As Font
    Private _Title_FontColor As Color
    Private _Title_GradientAngle As Integer
    Private _Title_CornerType As Info.PanelStyle
    <Browsable(True)>
    <Category("Title")>
    <Description("(Set|Get) The Title_BackColor1 as System.Drawing.Color.")>
    Public Property Title_BackColor1 As Color
        Get
            Return Me._Title_BackColor1
        End Get
        Set(value As Color)
            Me._Title_BackColor1 = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title")>
    <Description("(Set|Get) The Title_BackColor2 as System.Drawing.Color.")>
    Public Property Title_BackColor2 As Color
        Get
            Return Me._Title_BackColor2
        End Get
        Set(value As Color)
            Me._Title_BackColor2 = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title")>
    <Description("(Set|Get) The Title_Font as System.Drawing.Font.")>
    Public Property Title_Font As Font
        Get
            Return Me._Title_Font
        End Get
        Set(value As Font)
            Me._Title_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title")>
    <Description("(Set|Get) The Title_FontColor as System.Drawing.Color.")>
    Public Property Title_FontColor As Color
        Get
            Return Me._Title_FontColor
        End Get
        Set(value As Color)
            Me._Title_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title")>
    <Description("(Set|Get) The Title_GradientAngle as Integer.")>
    Public Property Title_GradientAngle As Integer
        Get
            Return Me._Title_GradientAngle
        End Get
        Set(value As Integer)
            Me._Title_GradientAngle = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title")>
    <Description("(Set|Get) The Title_CornerType as PanelStyle.")>
    Public Property Title_CornerType As Info.PanelStyle
        Get
            Return Me._Title_CornerType
        End Get
        Set(value As Info.PanelStyle)
            Me._Title_CornerType = value
        End Set
    End Property
    ''' <summary>
    ''' Besides being the Body color for labels, this is the only value sent to a ComboBoxItem, as
    ''' its label color.
    ''' </summary>
    <Browsable(True)>
    <Category("Label")>
    <Description("(Set|Get) The Label_Color as System.Drawing.Color.")>
    Public Property Label_Color As Color
        Get
            Return Me._Label_Color
        End Get
        Set(value As Color)
            Me._Label_Color = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Label")>
    <Description("(Set|Get) The Label_Font as System.Drawing.Font.")>
    Public Property Label_Font As Font
        Get
            Return Me._Label_Font
        End Get
        Set(value As Font)
            Me._Label_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Button")>
    <Description("(Set|Get) The Button_ColorTable as ButtonStyle.")>
    Public Property Button_ColorTable As ButtonStyle
        Get
            Return Me._Button_ColorTable
        End Get
        Set(value As ButtonStyle)
            Me._Button_ColorTable = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Button")>
    <Description("(Set|Get) The Button_Font as System.Drawing.Font.")>
    Public Property Button_Font As Font
        Get
            Return Me._Button_Font
        End Get
        Set(value As Font)
            Me._Button_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title H1")>
    <Description("(Set|Get) The H1_FontColor as System.Drawing.Color.")>
    Public Property H1_FontColor As Color
        Get
            Return Me._H1_FontColor
        End Get
        Set(value As Color)
            Me._H1_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title H1")>
    <Description("(Set|Get) The H1_Font as System.Drawing.Font.")>
    Public Property H1_Font As Font
        Get
            Return Me._H1_Font
        End Get
        Set(value As Font)
            Me._H1_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title H2")>
    <Description("(Set|Get) The H2_FontColor as System.Drawing.Color.")>
    Public Property H2_FontColor As Color
        Get
            Return Me._H2_FontColor
        End Get
        Set(value As Color)
            Me._H2_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title H2")>
    <Description("(Set|Get) The H2_Font as System.Drawing.Font.")>
    Public Property H2_Font As Font
        Get
            Return Me._H2_Font
        End Get
        Set(value As Font)
            Me._H2_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title H3")>
    <Description("(Set|Get) The H3_FontColor as System.Drawing.Color.")>
    Public Property H3_FontColor As Color
        Get
            Return Me._H3_FontColor
        End Get
        Set(value As Color)
            Me._H3_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title H3")>
    <Description("(Set|Get) The H3_Font as System.Drawing.Font.")>
    Public Property H3_Font As Font
        Get
            Return Me._H3_Font
        End Get
        Set(value As Font)
            Me._H3_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Paragraph")>
    <Description("(Set|Get) The Paragraph_FontColor as System.Drawing.Color.")>
    Public Property Paragraph_FontColor As Color
        Get
            Return Me._Paragraph_FontColor
        End Get
        Set(value As Color)
            Me._Paragraph_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Title H1")>
    <Description("(Set|Get) The Paragraph_Font as System.Drawing.Font.")>
    Public Property Paragraph_Font As Font
        Get
            Return Me._Paragraph_Font
        End Get
        Set(value As Font)
            Me._Paragraph_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Error")>
    <Description("(Set|Get) The Error_FontColor as System.Drawing.Color.")>
    Public Property Error_FontColor As Color
        Get
            Return Me._Error_FontColor
        End Get
        Set(value As Color)
            Me._Error_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Error")>
    <Description("(Set|Get) The Error_Font as System.Drawing.Font.")>
    Public Property Error_Font As Font
        Get
            Return Me._Error_Font
        End Get
        Set(value As Font)
            Me._Error_Font = value
        End Set
    End Property
    ''' <summary>
    ''' The long constructor and Save set this from Name, and Serialize overwrites it with the
    ''' FileInfo's full path just before writing, so that path travels inside the saved file.
    ''' Deserialize copies it back. A file copied or renamed on disk therefore still points at the
    ''' path it was saved to, and a later Delete removes that path rather than the copy.
    ''' </summary>
    <Browsable(True)>
    <Category("Serializable")>
    <Description("(Set|Get) The SerializeFile as String.")>
    Public Property SerializeFile As String
        Get
            Return Me._SerializeFile
        End Get
        Set(value As String)
            Me._SerializeFile = value
        End Set
    End Property
    ''' <summary>
    ''' Shared state common to every instance and not written to any file. _Current holds Nothing
    ''' until it is assigned. _SelectedTheme starts at 0, which is DarkBlue, even though Current is
    ''' not pointed at DarkBlue until SelectedTheme is actually assigned.
    ''' </summary>
    Private Shared _Current As Style
    Private Shared _SelectedTheme As Initalthemes
    <Browsable(True)>
    <Category("Shared")>
    <Description("(Set|Get) The Current as Style.")>
    Public Shared Property Current As Style
        Get
            Return Style._Current
        End Get
        Set(value As Style)
            Style._Current = value
        End Set
    End Property
    <Browsable(True)>
    <Category("Shared")>
    <Description("(Set|Get) The SelectedTheme as InitialThemes.")>
    Public Shared Property SelectedTheme() As Initalthemes
        Get
            Return _SelectedTheme
        End Get
        Set(ByVal value As Initalthemes)
            _SelectedTheme = value
            Select Case value
                ' This case has no body, so Current keeps its previous object, which is Nothing if
                ' no theme was ever chosen.
                Case Initalthemes.Nothing

                Case Initalthemes.DarkBlue
                    Current = DarkBlue
                Case Initalthemes.DarkGray
                    Current = DarkGray
                Case Initalthemes.DarkGreen
                    Current = DarkGreen
                Case Initalthemes.DarkOrange
                    Current = DarkOrange
                Case Initalthemes.LightBlue
                    Current = LightBlue
                Case Initalthemes.LightGray
                    Current = LightGray
                Case Initalthemes.LightGreen
                    Current = LightGreen
                Case Initalthemes.LightOrange
                    Current = LightOrange
                Case Initalthemes.LightRed
                    Current = LightRed
                Case Initalthemes.Navy
                    Current = Navy
                Case Initalthemes.Office2007Black
                    Current = Office2007Black
                Case Initalthemes.Office2007Blue
                    Current = Office2007Blue
                Case Initalthemes.Office2007Silver
                    Current = Office2007Silver
                Case Initalthemes.Office2007VistaGlass
                    Current = Office2007VistaGlass
                Case Initalthemes.Office2010Black
                    Current = Office2010Black
                Case Initalthemes.Office2010Blue
                    Current = Office2010Blue
                Case Initalthemes.Office2010Silver
                    Current = Office2010Silver
                Case Initalthemes.Office2013
                    Current = Office2013
                Case Initalthemes.Office2016
                    Current = Office2016
                Case Initalthemes.SteelBlue
                    Current = SteelBlue
                Case Initalthemes.Suisse
                    Current = Suisse
                Case Initalthemes.Transparent
                    Current = Transparent
                Case Initalthemes.VisualStudio2010Blue
                    Current = VisualStudio2010Blue
                Case Initalthemes.VisualStudio2012Light
                    Current = VisualStudio2012Light
                Case Initalthemes.Windows7Blue
                    Current = Windows7Blue

            End Select
        End Set
    End Property
    ''' <summary>
    ''' Neither Clear nor the parameterless constructor touches the text box settings. An instance
    ''' built either way has a Nothing font, Color.Empty colors and corner type 0 until a preset, a
    ''' setter or Deserialize fills them. SetStyle reads them for text boxes, the property grid,
    ''' numeric inputs and combo items.
    ''' </summary>
    Private _TextBox_Font As Font
    Private _TextBox_FontColor As Color
    Private _TextBox_CornerType As Info.PanelStyle
    Private _TextBox_BackColor As Color
    <Browsable(True)>
    <Category("TextBox")>
    <Description("(Set|Get) The TextBox_Font as System.Drawing.Font.")>
    Public Property TextBox_Font As Font
        Get
            Return Me._TextBox_Font
        End Get
        Set(value As Font)
            Me._TextBox_Font = value
        End Set
    End Property
    <Browsable(True)>
    <Category("TextBox")>
    <Description("(Set|Get) The TextBox_FontColor as System.Drawing.Color.")>
    Public Property TextBox_FontColor As Color
        Get
            Return Me._TextBox_FontColor
        End Get
        Set(value As Color)
            Me._TextBox_FontColor = value
        End Set
    End Property
    <Browsable(True)>
    <Category("TextBox")>
    <Description("(Set|Get) The TextBox_CornerType as PanelStyle.")>
    Public Property TextBox_CornerType As Info.PanelStyle
        Get
            Return Me._TextBox_CornerType
        End Get
        Set(value As Info.PanelStyle)
            Me._TextBox_CornerType = value
        End Set
    End Property
    <Browsable(True)>
    <Category("TextBox")>
    <Description("(Set|Get) The TextBox_BackColor as System.Drawing.Color.")>
    Public Property TextBox_BackColor As Color
        Get
            Return Me._TextBox_BackColor
        End Get
        Set(value As Color)
            Me._TextBox_BackColor = value
        End Set
    End Property
    ''' <summary>
    ''' Creates Dir when it is missing; CreateDirectory also builds any missing parent folders. The
    ''' long constructor calls this, so the folder appears on disk as soon as the shared presets are
    ''' initialized, before any Save.
    ''' </summary>
    Public Sub CreateDir()
        Dim Directory As String = Style.Dir
        If Not IO.Directory.Exists(Directory) Then
            IO.Directory.CreateDirectory(Directory)
        End If
    End Sub
    ''' <summary>
    ''' Resets most values to a neutral state. Colors become Color.Empty, and fonts become fresh
    ''' Century Gothic instances: 10 point, 14 for the title, and 16, 14 and 12 for H1 to H3. Angles
    ''' become 90, corners Square, and Name and SerializeFile Nothing. IconSize, Theme_ID,
    ''' Bar_CornerType and the TextBox_* values keep whatever they held.
    ''' </summary>
    Public Sub Clear()
        Name = Nothing
        Enable = True
        ' With SerializeFile at Nothing, Delete finds nothing to remove, because File.Exists
        ' returns False for Nothing, until Save or the long constructor computes a path again.
        SerializeFile = Nothing
        Bar_Color1 = Nothing
        Bar_Color2 = Nothing
        Bar_Font = New Font("Century Gothic", 10)
        Bar_FontColor = Nothing
        Bar_GradientAngle = 90
        Bar_Button_ColorTable = Style.ButtonStyle.BlueWithBackground
        Panel_Font = New Font("Century Gothic", 10)
        Panel_FontColor = Nothing
        Panel_Color1 = Nothing
        Panel_Color2 = Nothing
        Panel_CornerType = Info.PanelStyle.Square
        Panel_GradientAngle = 90
        Title_BackColor1 = Nothing
        Title_BackColor2 = Nothing
        Title_Font = New Font("Century Gothic", 14)
        Title_FontColor = Nothing
        Title_GradientAngle = 90
        Title_CornerType = Info.PanelStyle.Square
        Label_Color = Nothing
        Label_Font = New Font("Century Gothic", 10)
        Button_ColorTable = ButtonStyle.BlueWithBackground
        Button_Font = New Font("Century Gothic", 10)
        Error_Font = New Font("Century Gothic", 10)
        Error_FontColor = Nothing
        H1_Font = New Font("Century Gothic", 16)
        H2_Font = New Font("Century Gothic", 14)
        H3_Font = New Font("Century Gothic", 12)
        H1_FontColor = Nothing
        H2_FontColor = Nothing
        H3_FontColor = Nothing
        Paragraph_Font = New Font("Century Gothic", 10)
        Paragraph_FontColor = Nothing
        Theme = eStyle.Office2007Black
        ThemeColor = Nothing
    End Sub
    ''' <summary>
    ''' Save recomputes the path from the current Name, so saving after a rename writes a new file
    ''' and leaves the old one in place. Delete must run first because Serialize is called without
    ''' Overwrite and will not write over an existing file. Two styles with the same Name share one
    ''' file, and the later Save replaces the earlier. The old file comes back when the new one
    ''' cannot be written, and the result tells whether it was.
    ''' </summary>
    Public Function Save() As Boolean
        ' The path is rebuilt from Dir and the current Name on every call. Serialize later
        ' replaces it with FileInfo.FullName, its normalized full form.
        SerializeFile = Style.Dir & "\" & Name & Style.Extension
        Return Serialization.Rewrite(SerializeFile, Function()
                                                        ' Delete runs inside the lambda, so the existing
                                                        ' file disappears only when Rewrite invokes it. The
                                                        ' FileInfo is built after Delete, so the Exists
                                                        ' check in Serialize sees the file already gone and
                                                        ' takes the create branch.
                                                        Delete()
                                                        Return Me.Serialize(New IO.FileInfo(SerializeFile))
                                                    End Function)
    End Function
    ''' <summary>
    ''' Removes only the file named by SerializeFile. After Deserialize that is the path recorded
    ''' inside the file, which is not necessarily the file just read.
    ''' </summary>
    Public Sub Delete()
        If IO.File.Exists(SerializeFile) Then IO.File.Delete(SerializeFile)
    End Sub
    ''' <summary>
    ''' Seeds Dir with the preset files. It first loads every existing style through List, which
    ''' deserializes each file only so that they can be counted.
    ''' </summary>
    Public Shared Sub CreateThemes()
        Dim Directory As String = Style.Dir
        Dim Di As New IO.DirectoryInfo(Directory)
        Di.Create()
        ' List() here is the shared Style.List, not a generic list constructor. The empty list
        ' created on the left is replaced at once by the loaded styles.
        Dim Styles As New List(Of Style) : Styles = List()
        ' Count - 1 > 0 is true only with two or more files. With 0 files it reads -1 > 0 and with
        ' 1 file it reads 0 > 0, both False, so the presets are written. With 2 files it reads 1 >
        ' 0 and nothing is written. Files that failed to load still count, since List adds an item
        ' for every file.
        If (Styles.Count - 1 > 0) Then

        Else
            ' Each Save replaces a file of the same name. If the single existing file were
            ' DarkBlue.Style, the preset would overwrite it.
            Style.DarkBlue.Save()
            Style.DarkGray.Save()
            Style.DarkGreen.Save()
            Style.DarkOrange.Save()
            Style.LightBlue.Save()
            Style.LightGray.Save()
            Style.LightGreen.Save()
            Style.LightOrange.Save()
            Style.LightRed.Save()
            Style.Office2007Black.Save()
            Style.Office2007Blue.Save()
            Style.Office2007Silver.Save()
            Style.Office2007VistaGlass.Save()
            Style.Office2010Black.Save()
            Style.Office2010Blue.Save()
            Style.Office2010Silver.Save()
            Style.Office2013.Save()
            Style.Office2016.Save()
            Style.Navy.Save()
            Style.SteelBlue.Save()
            Style.Suisse.Save()
            Style.Transparent.Save()
            Style.VisualStudio2010Blue.Save()
            Style.VisualStudio2012Light.Save()
            Style.Windows7Blue.Save()
        End If

    End Sub
    ''' <summary>
    ''' Chooses which group of values SetStyle applies. Labels honor every member. Buttons take the
    ''' bar table for Bar and Title and the button table otherwise. Panels distinguish Bar, Body and
    ''' Title and treat the rest like Body. Every other control type ignores Part.
    ''' </summary>
    Public Enum Part
        Bar
        Body
        [Error]
        H1
        H2
        H3
        Paragraph
        Title
    End Enum
    ''' <summary>
    ''' Applies this style to one object chosen by its run-time type. Every property access on Obj
    ''' is late-bound, which needs Option Strict Off and turns a missing member into a run-time
    ''' error. TypeOf also matches derived types, so a LinkLabel, being a Label, goes through the
    ''' label branch. Nothing and unlisted types are left unchanged, and Obj is never reassigned
    ''' even though it is passed ByRef.
    ''' </summary>
    Public Sub SetStyle(ByRef Obj As Object, ByVal Part As Part)
        If Not IsNothing(Obj) Then
            ' For labels each Part picks one color and one font. Body uses the Label_* pair, so
            ' Label_Color and Label_Font act as the general text settings.
            If TypeOf Obj Is DevComponents.DotNetBar.LabelX Or TypeOf Obj Is DevComponents.DotNetBar.LabelItem Or TypeOf Obj Is System.Windows.Forms.Label Then
                Select Case Part
                    Case JaltaNix.SmartTools.Style.Part.Bar
                        Obj.ForeColor = Bar_FontColor
                        Obj.Font = Bar_Font
                    Case JaltaNix.SmartTools.Style.Part.Body
                        Obj.ForeColor = Label_Color
                        Obj.Font = Label_Font
                    Case JaltaNix.SmartTools.Style.Part.Error
                        Obj.ForeColor = Error_FontColor
                        Obj.Font = Error_Font
                    Case JaltaNix.SmartTools.Style.Part.H1
                        Obj.ForeColor = H1_FontColor
                        Obj.Font = H1_Font
                    Case JaltaNix.SmartTools.Style.Part.H2
                        Obj.ForeColor = H2_FontColor
                        Obj.Font = H2_Font
                    Case JaltaNix.SmartTools.Style.Part.H3
                        Obj.ForeColor = H3_FontColor
                        Obj.Font = H3_Font
                    Case JaltaNix.SmartTools.Style.Part.Paragraph
                        Obj.ForeColor = Paragraph_FontColor
                        Obj.Font = Paragraph_Font
                    Case JaltaNix.SmartTools.Style.Part.Title
                        Obj.ForeColor = Title_FontColor
                        Obj.Font = Title_Font
                End Select
            ElseIf TypeOf Obj Is DevComponents.DotNetBar.ButtonItem Or TypeOf Obj Is DevComponents.DotNetBar.ButtonX Then

                ' Buttons receive only a color table. Bar and Title take Bar_Button_ColorTable,
                ' and every other Part, H1 included, takes Button_ColorTable.
                Select Case Part
                    Case JaltaNix.SmartTools.Style.Part.Bar
                        Obj.ColorTable = Bar_Button_ColorTable
                    Case JaltaNix.SmartTools.Style.Part.Body
                        Obj.ColorTable = Button_ColorTable
                    Case JaltaNix.SmartTools.Style.Part.Title
                        Obj.ColorTable = Bar_Button_ColorTable
                    Case Else
                        Obj.ColorTable = Button_ColorTable

                End Select
            ElseIf TypeOf Obj Is DevComponents.DotNetBar.TextBoxItem Or TypeOf Obj Is DevComponents.DotNetBar.Controls.TextBoxX Or TypeOf Obj Is DevComponents.DotNetBar.Controls.RichTextBoxEx Then

                ' Text boxes ignore Part entirely and always get the TextBox_* values.
                Obj.Font = TextBox_Font
                Obj.ForeColor = TextBox_FontColor
                Obj.BackColor = TextBox_BackColor
                ' The corner type is passed without the +1 offset used for panels. The same
                ' Info.PanelStyle value therefore lands on a number one lower here than it does on
                ' a PanelEx.
                Obj.Border.CornerType = TextBox_CornerType

            ElseIf TypeOf Obj Is DevComponents.DotNetBar.PanelEx Then
                Select Case Part

                    Case JaltaNix.SmartTools.Style.Part.Bar
                        Obj.Style.Backcolor1.Color = Bar_Color1
                        Obj.Style.Backcolor2.Color = Bar_Color2
                        Obj.Style.GradientAngle = Bar_GradientAngle
                        ' Info.PanelStyle is offset by one on the way in: a member whose value is
                        ' 0 arrives as corner type 1. Reordering Info.PanelStyle therefore changes
                        ' every panel's corner. Backcolor1 and Backcolor2 are the gradient ends
                        ' drawn at the given angle, 100 degrees in the presets.
                        Obj.Style.CornerType = Bar_CornerType + 1

                    Case JaltaNix.SmartTools.Style.Part.Body
                        Obj.Style.Backcolor1.Color = Panel_Color1
                        Obj.Style.Backcolor2.Color = Panel_Color2
                        Obj.Style.GradientAngle = Panel_GradientAngle
                        Obj.Style.CornerType = Panel_CornerType + 1
                    Case JaltaNix.SmartTools.Style.Part.Title
                        Obj.Style.Backcolor1.Color = Title_BackColor1
                        Obj.Style.Backcolor2.Color = Title_BackColor2
                        Obj.Style.GradientAngle = Title_GradientAngle
                        Obj.Style.CornerType = Title_CornerType + 1
                    ' Any other Part, such as H1 or Paragraph, paints the panel with the Body
                    ' values.
                    Case Else
                        Obj.Style.Backcolor1.Color = Panel_Color1
                        Obj.Style.Backcolor2.Color = Panel_Color2
                        Obj.Style.GradientAngle = Panel_GradientAngle
                        Obj.Style.CornerType = Panel_CornerType + 1
                End Select
                'Style Manager-----------------------------------------------------------
            ElseIf TypeOf Obj Is DevComponents.DotNetBar.StyleManager Then
                ' StyleManager receives the DotNetBar theme and the tint. After Clear the tint is
                ' Color.Empty, because ThemeColor is reset to Nothing.
                Obj.ManagerStyle = Theme
                Obj.ManagerColorTint = ThemeColor
            ElseIf TypeOf Obj Is DevComponents.DotNetBar.SuperTabControl Then
                ' A SuperTabControl always gets the same fixed tab style; no value from this
                ' instance is used.
                Obj.TabStyle = eSuperTabStyle.Office2010BackstageBlue
            ElseIf TypeOf Obj Is DevComponents.DotNetBar.AdvPropertyGrid Then
                ' The grid and its inner property tree both take the text box font and colors, and
                ' the toolbar is forced visible on every call.
                Obj.Font = TextBox_Font
                Obj.ForeColor = TextBox_FontColor
                Obj.BackColor = TextBox_BackColor
                Obj.PropertyTree.Font = TextBox_Font
                Obj.PropertyTree.ForeColor = TextBox_FontColor
                Obj.PropertyTree.BackColor = TextBox_BackColor
                Obj.ToolbarVisible = True
            ElseIf TypeOf Obj Is DevComponents.Editors.IntegerInput Then
                ' Numeric editors, like text boxes, ignore Part and take the TextBox_* font and
                ' colors, but no corner type.
                Obj.Font = TextBox_Font
                Obj.BackColor = TextBox_BackColor
                Obj.ForeColor = TextBox_FontColor
            ElseIf TypeOf Obj Is DevComponents.Editors.ComboItem Then

                ' A ComboItem gets colors but no font, while the ComboBoxItem branch below sets
                ' only the label color.
                Obj.ForeColor = TextBox_FontColor
                Obj.BackColor = TextBox_BackColor
            ElseIf TypeOf Obj Is DevComponents.DotNetBar.ComboBoxItem Then
                Obj.LabelForeColor = Label_Color
            ElseIf TypeOf Obj Is DevComponents.Editors.DoubleInput Then

                Obj.BackColor = TextBox_BackColor
                Obj.Font = TextBox_Font
                Obj.ForeColor = TextBox_FontColor

            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns the direct children of F's Controls collection in collection order, without
    ''' descending into containers, so controls placed inside a panel are not included. A Nothing
    ''' argument yields an empty list. Each item can be passed to SetStyle, which leaves types it
    ''' does not know unchanged.
    ''' </summary>
    Public Shared Function CollectObjFrom_Form(ByRef F As UserControl) As List(Of Object)
        Dim ListOfItem As New List(Of Object)
        If Not IsNothing(F) Then
            For Each A As Object In F.Controls
                If Not IsNothing(A) Then
                    ListOfItem.Add(A)
                End If
            Next
        End If
        Return ListOfItem
    End Function
    ''' <summary>
    ''' Writes this instance with BinaryFormatter and reports success. It returns False for a
    ''' Nothing path, for an existing file when Overwrite is False, and when serialization throws.
    ''' An exception from File.Create itself, such as access denied to the folder, is outside the
    ''' Try and reaches the caller.
    ''' </summary>
    Public Function Serialize(FilePath As IO.FileInfo, Optional Overwrite As Boolean = False) As Boolean
        Dim Ret As Boolean = False
        If Not IsNothing(FilePath) Then
            ' FilePath.Directory is the file's parent folder, and CreateDirectory also creates any
            ' missing folders above it.
            IO.Directory.CreateDirectory(FilePath.Directory.FullName) ' Se già esistente non crea la directory
            ' Assigned before writing so that the written data carries its own path. This happens
            ' even when the method then returns False because the file already exists.
            SerializeFile = FilePath.FullName
            ' FileInfo.Exists reflects the file's state when the FileInfo first looked it up,
            ' which is why Save builds the FileInfo only after Delete has run.
            If Not FilePath.Exists Then ' File Inesistente
                ' File.Create creates or truncates the file. If formatter.Serialize fails partway,
                ' the partial file stays on disk and the result is False.
                Dim o As IO.FileStream = IO.File.Create(FilePath.FullName)
                Dim formatter As New BinaryFormatter
                Try
                    formatter.Serialize(o, Me) : Ret = True ' Serializzo
                Catch ex As Exception
                    Ret = False
                Finally
                    ' Finally closes the stream whether the write succeeded or failed, so a failed
                    ' write does not leave the file open.
                    o.Close()
                End Try

            Else ' File Esistente
                If Overwrite Then ' Se true lo Sovrascrive
                    ' The same write as above, but File.Create first empties the existing file. A
                    ' failed serialization therefore leaves the file truncated rather than as it
                    ' was.
                    Dim o As IO.FileStream = IO.File.Create(FilePath.FullName)
                    Dim formatter As New BinaryFormatter
                    Try
                        formatter.Serialize(o, Me) : Ret = True ' Serializzo
                    Catch ex As Exception
                        Ret = False
                    Finally
                        o.Close()
                    End Try
                Else ' Se false noo lo Sovrascrive
                    Ret = False
                End If
            End If
        End If
        Return Ret
    End Function
    ''' <summary>
    ''' Reads a style file, returns the deserialized object and also copies its values onto Me, so
    ''' callers may use either. The formatter builds the object without running any constructor, so
    ''' only the stored fields get values. It returns Nothing for a Nothing or missing path and when
    ''' the read fails. File.OpenRead is outside the Try, so a failure to open the file reaches the
    ''' caller.
    ''' </summary>
    Public Function Deserialize(FilePath As IO.FileInfo) As Style
        Dim Ret As Style = Nothing
        If Not IsNothing(FilePath) Then
            If FilePath.Exists Then
                Dim o As IO.FileStream = IO.File.OpenRead(FilePath.FullName)
                Dim formatter As New BinaryFormatter
                ' The binder limits which types the stream may name. Any other type makes
                ' BindToType throw, the Catch below swallows that exception, and Ret stays
                ' Nothing.
                formatter.Binder = New StyleBinder()
                Try
                    ' The Object result is converted to Style implicitly. A stream whose root is
                    ' another type fails that conversion inside the Try and also leaves Ret
                    ' Nothing.
                    Ret = formatter.Deserialize(o)
                Catch ex As Exception
                Finally
                    o.Close()
                End Try
                ' Copies every property except Theme_ID. Fonts and other reference values are
                ' shared with Ret, not cloned, so disposing a font through one object affects the
                ' other.
                If Not IsNothing(Ret) Then
                    Me.Bar_Button_ColorTable = Ret.Bar_Button_ColorTable
                    Me.Bar_Color1 = Ret.Bar_Color1
                    Me.Bar_Color2 = Ret.Bar_Color2
                    Me.Bar_CornerType = Ret.Bar_CornerType
                    Me.Bar_Font = Ret.Bar_Font
                    Me.Bar_FontColor = Ret.Bar_FontColor
                    Me.Bar_GradientAngle = Ret.Bar_GradientAngle

                    Me.Button_ColorTable = Ret.Button_ColorTable
                    Me.Button_Font = Ret.Button_Font

                    Me.Enable = Ret.Enable

                    Me.Error_Font = Ret.Error_Font
                    Me.Error_FontColor = Ret.Error_FontColor
                    Me.H1_Font = Ret.H1_Font
                    Me.H1_FontColor = Ret.H1_FontColor
                    Me.H2_Font = Ret.H2_Font
                    Me.H2_FontColor = Ret.H2_FontColor
                    Me.H3_Font = Ret.H3_Font
                    Me.H3_FontColor = Ret.H3_FontColor

                    Me.IconSize = Ret.IconSize

                    Me.Label_Color = Ret.Label_Color
                    Me.Label_Font = Ret.Label_Font

                    Me.Name = Ret.Name

                    Me.Panel_Color1 = Ret.Panel_Color1
                    Me.Panel_Color2 = Ret.Panel_Color2
                    Me.Panel_CornerType = Ret.Panel_CornerType
                    Me.Panel_Font = Ret.Panel_Font
                    Me.Panel_FontColor = Ret.Panel_FontColor
                    Me.Panel_GradientAngle = Ret.Panel_GradientAngle

                    Me.Paragraph_Font = Ret.Paragraph_Font
                    Me.Paragraph_FontColor = Ret.Paragraph_FontColor

                    Me.SerializeFile = Ret.SerializeFile

                    Me.TextBox_CornerType = Ret.TextBox_CornerType
                    Me.TextBox_Font = Ret.TextBox_Font
                    Me.TextBox_FontColor = Ret.TextBox_FontColor
                    Me.TextBox_BackColor = Ret.TextBox_BackColor

                    Me.Theme = Ret.Theme
                    Me.ThemeColor = Ret.ThemeColor

                    Me.Title_BackColor1 = Ret.Title_BackColor1
                    Me.Title_BackColor2 = Ret.Title_BackColor2
                    Me.Title_CornerType = Ret.Title_CornerType
                    Me.Title_Font = Ret.Title_Font
                    Me.Title_FontColor = Ret.Title_FontColor
                    Me.Title_GradientAngle = Ret.Title_GradientAngle
                End If
            End If
        End If
        ' Me already holds Ret's values, so callers such as List can ignore the returned object.
        Return Ret
    End Function
    ''' <summary>
    ''' Allow-list binder for Deserialize. A type named in the stream is resolved only if it lives
    ''' in this class's assembly or is Font, Color, any enum, any primitive or String.
    ''' </summary>
    Private Class StyleBinder
        Inherits SerializationBinder
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            ' Type.GetType with an assembly-qualified name returns Nothing when the type cannot be
            ' loaded, and that case falls through to the exception below.
            Dim T As Type = Type.GetType(typeName & ", " & assemblyName)
            ' Any enum passes, including DotNetBar's eStyle used by Theme. A type outside these
            ' groups, such as a List(Of String), is rejected.
            If T IsNot Nothing AndAlso (T.Assembly Is GetType(Style).Assembly OrElse T Is GetType(Font) OrElse T Is GetType(Color) OrElse T.IsEnum OrElse T.IsPrimitive OrElse T Is GetType(String)) Then
                Return T
            End If
            ' The message names the rejected type. Deserialize catches this exception, so its
            ' caller only sees a Nothing result.
            Throw New SerializationException("Type not allowed: " & typeName)
        End Function
    End Class
    ''' <summary>
    ''' Loads every *.Style file in Dir, creating the folder first if needed. Each file becomes a
    ''' new Style built with the parameterless constructor and then filled by Deserialize.
    ''' </summary>
    Public Shared Function List() As List(Of Style)
        Dim Ret As New List(Of Style)
        Dim Directory As String = Style.Dir
        Dim Di As New IO.DirectoryInfo(Directory)
        ' DirectoryInfo.Create does nothing when the folder already exists, so List can run before
        ' CreateThemes or CreateDir.
        Di.Create()
        If Not IsNothing(Di) Then
            If Di.Exists Then
                ' EnumerateFiles with a pattern searches only the top level of Dir and yields
                ' files in no guaranteed order, so style files in subfolders are not listed.
                For Each F As IO.FileInfo In Di.EnumerateFiles("*" & Style.Extension)
                    ' A file that fails to load still adds an entry. Deserialize leaves this new
                    ' instance as the parameterless constructor left it, with Name Nothing and
                    ' Clear's values.
                    Dim Item As New Style
                    Item.Deserialize(F)
                    If Not IsNothing(Item) Then Ret.Add(Item)
                Next
            End If
        End If
        Return Ret
    End Function
    ''' <summary>
    ''' Lets lists, combo boxes and property grids show the style by Name, for example Office 2007
    ''' Blue. It returns Nothing for a cleared style.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function
    ''' <summary>
    ''' The parameterless constructor, used by List before Deserialize. TextBox_*, IconSize and
    ''' Theme_ID are set neither here nor in Clear, so they stay at their type defaults.
    ''' </summary>
    Public Sub New()
        Bar_Color1 = System.Drawing.Color.DarkRed
        Bar_Color2 = System.Drawing.Color.Black
        Bar_Font = New Font("Century Gothic", 10)
        Bar_FontColor = System.Drawing.Color.White
        Bar_GradientAngle = 90
        Bar_Button_ColorTable = ButtonStyle.BlueWithBackground
        Panel_CornerType = Info.PanelStyle.Diagonal
        Enable = True
        Error_Font = New Font("Century Gothic", 10)
        Error_FontColor = System.Drawing.Color.White
        H1_Font = New Font("Century Gothic", 16)
        H2_Font = New Font("Century Gothic", 14)
        H3_Font = New Font("Century Gothic", 12)
        H1_FontColor = System.Drawing.Color.White
        H2_FontColor = System.Drawing.Color.White
        H3_FontColor = System.Drawing.Color.White
        Label_Color = System.Drawing.Color.White
        Label_Font = New Font("Century Gothic", 10)
        Name = ""
        Panel_Color1 = System.Drawing.Color.DarkRed
        Panel_Color2 = System.Drawing.Color.Black
        Panel_GradientAngle = 90
        Panel_Font = New Font("Century Gothic", 10)
        Panel_FontColor = System.Drawing.Color.White
        Paragraph_Font = New Font("Century Gothic", 10)
        Paragraph_FontColor = System.Drawing.Color.White
        SerializeFile = ""
        Theme = eStyle.Office2007Black
        ThemeColor = Nothing
        Title_BackColor1 = System.Drawing.Color.DarkRed
        Title_BackColor2 = System.Drawing.Color.Black
        Title_Font = New Font("Century Gothic", 14)
        Title_FontColor = System.Drawing.Color.White
        Title_GradientAngle = 90
        ' Clear runs last and reassigns every property set above, so the instance ends with
        ' Clear's values. For example, Bar_Color1 ends as Color.Empty rather than DarkRed, and
        ' Panel_CornerType as Square rather than Diagonal.
        Clear()
    End Sub
    ''' <summary>
    ''' Fills the instance from File when it exists. Otherwise every field keeps its type default
    ''' (Nothing fonts, Color.Empty colors, zero enums), because neither Clear nor the parameterless
    ''' constructor runs. A Nothing File throws on the Exists access.
    ''' </summary>
    Public Sub New(File As IO.FileInfo)
        If File.Exists Then
            Deserialize(File)
        End If
    End Sub
    ''' <summary>
    ''' Builds a fully specified style, the form every shared preset uses. It also creates Dir and
    ''' precomputes SerializeFile, so a preset can be deleted or saved without further setup.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal Panel_Color1 As Color, ByVal Panel_Color2 As Color, ByVal Panel_Font As Font, ByVal Panel_FontColor As Color, ByVal Panel_CornerType As Info.PanelStyle, ByVal Panel_Gradient As Integer, ByVal IconSize As Info.SizeView, ByVal Bar_Color1 As Color, ByVal Bar_Color2 As Color, ByVal Bar_Font As Font, ByVal Bar_FontColor As Color, ByVal Bar_CornerType As Info.PanelStyle, ByVal Bar_Gradient As Integer, Bar_Button As ButtonStyle, ByVal Theme As eStyle, ByVal ThemeColor As Color, ByVal Button_Font As Font, Button_ColorTable As ButtonStyle, ByVal TextBox_CornerType As Info.PanelStyle, ByVal TextBox_Font As Font, ByVal TextBox_FontColor As Color, ByVal TextBox_BackColor As Color, ByVal Title_BackColor1 As Color, ByVal Title_BackColor2 As Color, ByVal Title_Font As Font, ByVal Title_FontColor As Color, Title_Gradient As Integer, Label_Color As Color, Label_Font As Font, H1_FontColor As Color, H1_Font As Font, H2_FontColor As Color, H2_Font As Font, H3_FontColor As Color, H3_Font As Font, Paragraph_FontColor As Color, Paragraph_Font As Font, Error_FontColor As Color, Error_Font As Font, Optional Enable As Boolean = True, Optional ThemeId As Initalthemes = Initalthemes.Nothing)
        Me.Name = Name
        Me.Enable = Enable
        Me.Bar_Color1 = Bar_Color1
        Me.Bar_Color2 = Bar_Color2
        Me.Bar_Font = Bar_Font
        Me.Bar_FontColor = Bar_FontColor
        Me.Bar_CornerType = Bar_CornerType
        Me.Bar_GradientAngle = Bar_Gradient
        Me.Bar_Button_ColorTable = Bar_Button

        Me.Error_Font = Error_Font
        Me.Error_FontColor = Error_FontColor

        Me.Button_ColorTable = Button_ColorTable
        Me.Button_Font = Button_Font

        Me.H1_Font = H1_Font
        Me.H1_FontColor = H1_FontColor
        Me.H2_Font = H2_Font
        Me.H2_FontColor = H2_FontColor
        Me.H3_Font = H3_Font
        Me.H3_FontColor = H3_FontColor

        Me.Label_Color = Label_Color
        Me.Label_Font = Label_Font

        Me.IconSize = IconSize
        Me.Name = Name
        Me.Panel_Color1 = Panel_Color1
        Me.Panel_Color2 = Panel_Color2
        Me.Panel_Font = Panel_Font
        Me.Panel_FontColor = Panel_FontColor
        Me.Panel_CornerType = Panel_CornerType
        Me.Panel_GradientAngle = Panel_Gradient

        Me.Paragraph_Font = Paragraph_Font
        Me.Paragraph_FontColor = Paragraph_FontColor

        Me.Theme = Theme
        Me.ThemeColor = ThemeColor

        Me.TextBox_BackColor = TextBox_BackColor
        Me.TextBox_CornerType = TextBox_CornerType
        Me.TextBox_Font = TextBox_Font
        Me.TextBox_FontColor = TextBox_FontColor

        Me.Title_BackColor1 = Title_BackColor1
        Me.Title_BackColor2 = Title_BackColor2
        Me.Title_Font = Title_Font
        Me.Title_FontColor = Title_FontColor
        Me.Title_GradientAngle = Title_Gradient
        ' ThemeId defaults to Nothing when omitted; every shared preset passes one explicitly.
        Me.Theme_ID = ThemeId
        CreateDir()
        Dim Directory As String = Style.Dir
        ' Same formula as Save, so the path matches the file Save would write for this Name. For
        ' the Windows7Blue preset it is Dir\Windows 7 Blue.Style.
        Me.SerializeFile = Directory & "\" & Me.Name & Extension

    End Sub
End Class
