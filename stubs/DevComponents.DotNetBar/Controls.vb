' Stand-in for DevComponents DotNetBar: its controls, each the Windows Forms control of the same kind.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions

Namespace DevComponents.DotNetBar
    Public Class LabelX
        Inherits Label

        Private _TextAlignment As StringAlignment

        Public Sub New()
            BackColor = Color.Transparent
            TextAlign = ContentAlignment.MiddleLeft
        End Sub

        Public Property BackgroundStyle As New ElementStyle
        Public Property FontBold As Boolean

        Public Property TextAlignment As StringAlignment
            Get
                Return _TextAlignment
            End Get
            Set(value As StringAlignment)
                _TextAlignment = value
                TextAlign = {ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight}(value)
            End Set
        End Property

        ''' <summary>
        ''' FontBold makes bold the font the label has once it is placed. A text in markup is drawn without its
        ''' tags, bold where it has &lt;b&gt;, in the colour of its &lt;font color&gt;.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If FontBold AndAlso Not Font.Bold Then Font = New Font(Font, Font.Style Or FontStyle.Bold)
            If Not Text.StartsWith("<") Then MyBase.OnPaint(e) : Return
            ' Only the first colour and a bold over the whole text are taken from markup here,
            ' while DotNetBar's LabelX styles each tagged span where it stands.
            Dim Colour As Match = Regex.Match(Text, "color=""(#\w+)""")
            TextRenderer.DrawText(e.Graphics, Regex.Replace(Text, "<[^>]*>", ""), If(Text.Contains("<b>"), New Font(Font, FontStyle.Bold), Font), ClientRectangle,
                                  If(Colour.Success, ColorTranslator.FromHtml(Colour.Groups(1).Value), ForeColor), TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    Public Class ButtonX
        Inherits Button

        Private _Symbol As String

        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property SymbolSet As eSymbolSet

        Public Property Symbol As String
            Get
                Return _Symbol
            End Get
            Set(value As String)
                _Symbol = value
                Text = ChrW(CInt(value))
                Font = SymbolFont
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Paints Style.BackColor1.Color, as a gradient to Style.BackColor2.Color at Style.GradientAngle when
    ''' that is set too.
    ''' </summary>
    Public Class PanelEx
        Inherits Panel

        Public Sub New()
            ResizeRedraw = True
        End Sub

        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public Property Style As New ElementStyle

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Dim Color1 As Color = Style.BackColor1.Color
            If Color1.IsEmpty OrElse Width = 0 OrElse Height = 0 Then Return
            Using B As New LinearGradientBrush(ClientRectangle, Color1, If(Style.BackColor2.Color.IsEmpty, Color1, Style.BackColor2.Color), Style.GradientAngle)
                e.Graphics.FillRectangle(B, ClientRectangle)
            End Using
        End Sub
    End Class

    Public Class PanelDockContainer
        Inherits PanelEx
    End Class

    ''' <summary>
    ''' Lays its bars out as DocumentDockContainer says.
    ''' </summary>
    Public Class DockSite
        Inherits Panel

        Public Property DocumentDockContainer As DocumentDockContainer

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If DocumentDockContainer IsNot Nothing Then DocumentDockContainer.Arrange(ClientRectangle)
        End Sub
    End Class

    ''' <summary>
    ''' A plain form: DotNetBar's Office2007Form draws its own Office-styled caption and frame, and
    ''' none of that happens here.
    ''' </summary>
    Public Class Office2007Form
        Inherits Form
    End Class

    Public Class AdvPropertyGrid
        Inherits PropertyGrid

        ''' <summary>
        ''' Gives back the grid itself, where DotNetBar's AdvPropertyGrid gives a separate tree
        ''' control that shows the properties.
        ''' </summary>
        Public ReadOnly Property PropertyTree As PropertyGrid
            Get
                Return Me
            End Get
        End Property
    End Class

    Public Class SuperTabControl
        Inherits TabControl

        Public Property TabStyle As eSuperTabStyle
    End Class

    Public Class DotNetBarManager
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Every property here is only held: DotNetBar's manager lays bars out in these dock sites
        ''' and dispatches the AutoDispatchShortcuts keys, which this stub never does.
        ''' </summary>
        Public Property AutoDispatchShortcuts As New List(Of eShortcut)
        Public Property BottomDockSite As DockSite
        Public Property EnableFullSizeDock As Boolean
        Public Property FillDockSite As DockSite
        Public Property LeftDockSite As DockSite
        Public Property LicenseKey As String
        Public Property ParentForm As Form
        Public Property ParentUserControl As UserControl
        Public Property RightDockSite As DockSite
        Public Property Style As eDotNetBarStyle
        Public Property ToolbarBottomDockSite As DockSite
        Public Property ToolbarLeftDockSite As DockSite
        Public Property ToolbarRightDockSite As DockSite
        Public Property ToolbarTopDockSite As DockSite
        Public Property TopDockSite As DockSite
    End Class

    Public Class StyleManager
        Inherits Component

        ''' <summary>
        ''' Style and tint are only held, unlike DotNetBar's StyleManager, which repaints the
        ''' application's controls in them.
        ''' </summary>
        Public Property ManagerColorTint As Color
        Public Property ManagerStyle As eStyle
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxX
        Inherits TextBox

        Public Property Border As New ElementStyle
        ''' <summary>
        ''' Only held, so Enter in a single-line box still beeps as it does in a plain TextBox.
        ''' </summary>
        Public Property PreventEnterBeep As Boolean
    End Class

    Public Class RichTextBoxEx
        Inherits RichTextBox

        Public Property Border As New ElementStyle
    End Class

    ''' <summary>
    ''' DrawMode is only held: the combo box draws its items itself.
    ''' </summary>
    Public Class ComboBoxEx
        Inherits ComboBox

        Public Shadows Property DrawMode As DrawMode
        Public Property Style As eDotNetBarStyle
    End Class

    Public Class ProgressBarX
        Inherits ProgressBar

        Public Property BackgroundStyle As New ElementStyle
    End Class
End Namespace

Namespace DevComponents.Editors
    Public Class ComboItem
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Text As String

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class FreeTextButton
        Public Property Shortcut As DevComponents.DotNetBar.eShortcut
    End Class

    ''' <summary>
    ''' A number input with no bound until one is set.
    ''' </summary>
    Public Class NumberInput
        Inherits NumericUpDown

        Protected Sub New(Lowest As Decimal, Highest As Decimal)
            Minimum = Lowest
            Maximum = Highest
        End Sub

        Public Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property ButtonFreeText As New FreeTextButton
        ''' <summary>
        ''' Ignored, since NumericUpDown always shows its spin buttons, whereas DotNetBar hides them
        ''' while this is false.
        ''' </summary>
        Public Property ShowUpDown As Boolean
    End Class

    Public Class DoubleInput
        Inherits NumberInput

        Public Sub New()
            MyBase.New(Decimal.MinValue, Decimal.MaxValue)
            DecimalPlaces = 2
        End Sub

        Public Shadows Property Value As Double
            Get
                Return MyBase.Value
            End Get
            Set(value As Double)
                MyBase.Value = value
            End Set
        End Property
    End Class

    Public Class IntegerInput
        Inherits NumberInput

        Public Sub New()
            MyBase.New(Integer.MinValue, Integer.MaxValue)
        End Sub

        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(value As Integer)
                MyBase.Value = value
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return Maximum
            End Get
            Set(value As Integer)
                Maximum = value
            End Set
        End Property

        Public Property MinValue As Integer
            Get
                Return Minimum
            End Get
            Set(value As Integer)
                Minimum = value
            End Set
        End Property
    End Class
End Namespace
