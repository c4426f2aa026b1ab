' Stand-in for DevComponents DotNetBar: the items of bars, ribbon bars and menus, each shown through a
' Windows Forms ToolStrip item.
Imports System.Collections.ObjectModel

Namespace DevComponents.DotNetBar
    ''' <summary>
    ''' Shown is the ToolStrip item the user sees, clicks, types in or picks from.
    ''' </summary>
    Public Class BaseItem
        Public ReadOnly Shown As ToolStripItem

        Public Event Click As EventHandler

        Protected Sub New(Shown As ToolStripItem)
            Me.Shown = Shown
            Shown.AutoToolTip = True ' an item shown by its image alone tells its text on hover
            AddHandler Shown.Click, Sub(sender, e) RaiseEvent Click(Me, e)
        End Sub

        Public Property Name As String

        Public Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Public Overridable Property Text As String
            Get
                Return Shown.Text
            End Get
            Set(value As String)
                Shown.Text = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return Shown.Enabled
            End Get
            Set(value As Boolean)
                Shown.Enabled = value
            End Set
        End Property

        ''' <summary>
        ''' Available, as the ToolStrip item's Visible also tells whether its strip is on screen.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return Shown.Available
            End Get
            Set(value As Boolean)
                Shown.Available = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return Shown.BackColor
            End Get
            Set(value As Color)
                Shown.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Shown.ForeColor
            End Get
            Set(value As Color)
                Shown.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return Shown.Font
            End Get
            Set(value As Font)
                Shown.Font = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Items in order; each one added is shown in the ToolStrip items given.
    ''' </summary>
    Public Class ItemCollection
        Inherits Collection(Of BaseItem)

        Private ReadOnly Target As ToolStripItemCollection

        Friend Sub New(Target As ToolStripItemCollection)
            Me.Target = Target
        End Sub

        Public Sub AddRange(Items As BaseItem())
            For Each Item As BaseItem In Items
                Add(Item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            Target.Insert(index, item.Shown)
        End Sub
    End Class

    ''' <summary>
    ''' A menu item, so that its sub items open as its menu.
    ''' </summary>
    Public Class ButtonItem
        Inherits BaseItem

        Private _Symbol As String

        Public Sub New()
            MyBase.New(New ToolStripMenuItem)
            AddHandler Shown.OwnerChanged, Sub() ShowImage()
        End Sub

        Public ReadOnly Property SubItems As New ItemCollection(DirectCast(Shown, ToolStripMenuItem).DropDownItems)
        Public Property AutoExpandOnClick As Boolean
        Public Property ButtonStyle As eButtonStyle
        ''' <summary>
        ''' Only held, so the item keeps the ToolStrip's colours rather than the colour table
        ''' DotNetBar paints it with.
        ''' </summary>
        Public Property ColorTable As eButtonColor
        ''' <summary>
        ''' Only held: the shown menu item gets no ShortcutKeys, so these keys do nothing here,
        ''' while in DotNetBar they can trigger the item.
        ''' </summary>
        Public Property Shortcuts As New List(Of eShortcut)
        ''' <summary>
        ''' Ignored, so no separate arrow part is drawn, as DotNetBar draws for a split button.
        ''' </summary>
        Public Property SplitButton As Boolean
        Public Property SubItemsExpandWidth As Integer
        Public Property SymbolSet As eSymbolSet

        Public Property Image As Image
            Get
                Return Shown.Image
            End Get
            Set(value As Image)
                Shown.Image = value
                ShowImage()
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return Shown.ImageIndex
            End Get
            Set(value As Integer)
                Shown.ImageIndex = value
                ShowImage()
            End Set
        End Property

        ''' <summary>
        ''' Top (the only position set) puts the image above the text.
        ''' </summary>
        Public Property ImagePosition As eImagePosition
            Get
                Return eImagePosition.Top
            End Get
            Set(value As eImagePosition)
                Shown.TextImageRelation = TextImageRelation.ImageAboveText
                ShowImage()
            End Set
        End Property

        Public Property Tooltip As String
            Get
                Return Shown.ToolTipText
            End Get
            Set(value As String)
                Shown.ToolTipText = value
            End Set
        End Property

        Public Property Symbol As String
            Get
                Return _Symbol
            End Get
            Set(value As String)
                _Symbol = value
                Shown.Text = ChrW(CInt(value))
                Shown.Font = SymbolFont
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return Shown.Font.Bold
            End Get
            Set(value As Boolean)
                SetFontStyle(FontStyle.Bold, value)
            End Set
        End Property

        Public Property FontItalic As Boolean
            Get
                Return Shown.Font.Italic
            End Get
            Set(value As Boolean)
                SetFontStyle(FontStyle.Italic, value)
            End Set
        End Property

        Public Property FontUnderline As Boolean
            Get
                Return Shown.Font.Underline
            End Get
            Set(value As Boolean)
                SetFontStyle(FontStyle.Underline, value)
            End Set
        End Property

        ''' <summary>
        ''' On a bar, a button with an image shows it alone, unless it is ImageAndText or has the image
        ''' above the text; in a menu it shows its text too.
        ''' </summary>
        Private Sub ShowImage()
            Dim ImageOnly As Boolean = (Shown.Image IsNot Nothing OrElse Shown.ImageIndex >= 0) AndAlso ButtonStyle = eButtonStyle.Default AndAlso
                Shown.TextImageRelation <> TextImageRelation.ImageAboveText AndAlso Not TypeOf Shown.Owner Is ToolStripDropDown
            Shown.DisplayStyle = If(ImageOnly, ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.ImageAndText)
        End Sub

        Private Sub SetFontStyle(Style As FontStyle, IsOn As Boolean)
            Shown.Font = New Font(Shown.Font, If(IsOn, Shown.Font.Style Or Style, Shown.Font.Style And Not Style))
        End Sub
    End Class

    ''' <summary>
    ''' A click lets the user pick a colour, then SelectedColorChanged is raised with SelectedColor set.
    ''' </summary>
    Public Class ColorPickerDropDown
        Inherits ButtonItem

        Public Event SelectedColorChanged As EventHandler

        Public Sub New()
            AddHandler Click, AddressOf PickColor
        End Sub

        Public Property SelectedColor As Color
        ''' <summary>
        ''' Only held: DotNetBar paints SelectedColor into this part of the button's image, but here
        ''' the image never changes with the picked colour.
        ''' </summary>
        Public Property SelectedColorImageRectangle As Rectangle

        Private Sub PickColor(sender As Object, e As EventArgs)
            Using Dialog As New ColorDialog With {.Color = SelectedColor}
                If Dialog.ShowDialog() = DialogResult.OK Then
                    SelectedColor = Dialog.Color
                    RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
                End If
            End Using
        End Sub
    End Class

    Public Class LabelItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ToolStripLabel)
        End Sub

        ''' <summary>
        ''' Border side, type, padding and line colour are all only held, so no line is drawn under
        ''' the label as DotNetBar draws one.
        ''' </summary>
        Public Property BorderSide As eBorderSide
        Public Property BorderType As eBorderType
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingTop As Integer
        Public Property SingleLineColor As Color
    End Class

    Public Class TextBoxItem
        Inherits BaseItem

        Public Event TextChanged As EventHandler

        Public Sub New()
            MyBase.New(New ToolStripTextBox)
            AddHandler Box.TextChanged, Sub(sender, e) RaiseEvent TextChanged(Me, e)
        End Sub

        Private ReadOnly Property Box As TextBox
            Get
                Return DirectCast(Shown, ToolStripTextBox).TextBox
            End Get
        End Property

        Public Property Border As New ElementStyle
        ''' <summary>
        ''' Only held, and no watermark text is shown in the empty box as it is in DotNetBar.
        ''' </summary>
        Public Property WatermarkColor As Color

        Public Property TextAlign As HorizontalAlignment
            Get
                Return Box.TextAlign
            End Get
            Set(value As HorizontalAlignment)
                Box.TextAlign = value
            End Set
        End Property

        Public Property TextBoxWidth As Integer
            Get
                Return Shown.Width
            End Get
            Set(value As Integer)
                Box.MinimumSize = New Size(value, 0)
                Shown.Width = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' With FontCombo set, lists the names of the installed font families.
    ''' </summary>
    Public Class ComboBoxItem
        Inherits BaseItem

        Private _FontCombo As Boolean

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            MyBase.New(New ToolStripComboBox)
            AddHandler Combo.SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        Private ReadOnly Property Combo As ComboBox
            Get
                Return DirectCast(Shown, ToolStripComboBox).ComboBox
            End Get
        End Property

        ''' <summary>
        ''' These three are only held and never reach the combo box, whose drop-down height, width
        ''' and item height stay as Windows Forms sets them, unlike DotNetBar, which applies them.
        ''' </summary>
        Public Property DropDownHeight As Integer
        Public Property DropDownWidth As Integer
        Public Property ItemHeight As Integer
        Public Property LabelForeColor As Color

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return Combo.Items
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return Combo.SelectedIndex
            End Get
            Set(value As Integer)
                Combo.SelectedIndex = value
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Return Combo.SelectedItem
            End Get
            Set(value As Object)
                Combo.SelectedItem = value
            End Set
        End Property

        Public Property DropDownStyle As ComboBoxStyle
            Get
                Return Combo.DropDownStyle
            End Get
            Set(value As ComboBoxStyle)
                Combo.DropDownStyle = value
            End Set
        End Property

        Public Property ComboWidth As Integer
            Get
                Return Shown.Width
            End Get
            Set(value As Integer)
                Combo.MinimumSize = New Size(value, 0)
                Shown.Width = value
            End Set
        End Property

        Public Property FontCombo As Boolean
            Get
                Return _FontCombo
            End Get
            Set(value As Boolean)
                _FontCombo = value
                If value Then Items.AddRange(FontFamily.Families.Select(Function(F) F.Name).ToArray())
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A button that stays pressed or not on a click, showing Text with OnText or OffText.
    ''' </summary>
    Public Class SwitchButtonItem
        Inherits BaseItem

        Private _Text, _OnText, _OffText As String

        Public Sub New()
            MyBase.New(New ToolStripButton With {.CheckOnClick = True})
            AddHandler DirectCast(Shown, ToolStripButton).CheckedChanged, Sub() ShowText()
        End Sub

        Public Overrides Property Text As String
            Get
                Return _Text
            End Get
            Set(value As String)
                _Text = value
                ShowText()
            End Set
        End Property

        Public Property OnText As String
            Get
                Return _OnText
            End Get
            Set(value As String)
                _OnText = value
                ShowText()
            End Set
        End Property

        Public Property OffText As String
            Get
                Return _OffText
            End Get
            Set(value As String)
                _OffText = value
                ShowText()
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Private Sub ShowText()
            Shown.Text = _Text & ": " & If(DirectCast(Shown, ToolStripButton).Checked, _OnText, _OffText)
        End Sub
    End Class

    ''' <summary>
    ''' Text beside a track bar.
    ''' </summary>
    Public Class SliderItem
        Inherits BaseItem

        Private ReadOnly Caption As New Label With {.AutoSize = True, .Dock = DockStyle.Left, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly Track As New TrackBar With {.AutoSize = False, .Dock = DockStyle.Fill, .TickStyle = TickStyle.None}

        Public Sub New()
            MyBase.New(New ToolStripControlHost(New Panel With {.MinimumSize = New Size(150, 20)}))
            DirectCast(Shown, ToolStripControlHost).Control.Controls.AddRange({Track, Caption})
        End Sub

        Public Overrides Property Text As String
            Get
                Return Caption.Text
            End Get
            Set(value As String)
                Caption.Text = value
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return Track.Minimum
            End Get
            Set(value As Integer)
                Track.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return Track.Maximum
            End Get
            Set(value As Integer)
                Track.Maximum = value
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return Track.Value
            End Get
            Set(value As Integer)
                Track.Value = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Shows its sub items side by side, or one under the other when LayoutOrientation is Vertical.
    ''' </summary>
    Public Class ItemContainer
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ToolStripControlHost(New ItemStrip With {.CanOverflow = False}))
            AddHandler Strip.Layout, Sub() Shown.Size = Strip.PreferredSize
        End Sub

        Private ReadOnly Property Strip As ToolStrip
            Get
                Return DirectCast(DirectCast(Shown, ToolStripControlHost).Control, ToolStrip)
            End Get
        End Property

        Public ReadOnly Property SubItems As New ItemCollection(Strip.Items)
        Public Property BackgroundStyle As New ElementStyle
        ''' <summary>
        ''' Only held: no separator is drawn before the container, though DotNetBar draws one where
        ''' BeginGroup is set.
        ''' </summary>
        Public Property BeginGroup As Boolean
        ''' <summary>
        ''' Only held, so the strip keeps its own gaps between items instead of this spacing.
        ''' </summary>
        Public Property ItemSpacing As Integer
        Public Property TitleStyle As New ElementStyle

        Public Property LayoutOrientation As eOrientation
            Get
                Return If(Strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow, eOrientation.Vertical, eOrientation.Horizontal)
            End Get
            Set(value As eOrientation)
                Strip.LayoutStyle = LayoutStyle(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The tab of a dock container bar: a click shows its Control in the bar.
    ''' </summary>
    Public Class DockContainerItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ToolStripButton)
            AddHandler Click, Sub() DirectCast(Shown.Owner.Parent, Bar).SelectedDockTab = Shown.Owner.Items.IndexOf(Shown)
        End Sub

        Public Property Control As Control
    End Class
End Namespace
