' Stand-in for DevComponents DotNetBar: the bars, which show their items in a Windows Forms ToolStrip, and
' the containers that tell a dock site how to lay its bars out.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar
    ''' <summary>
    ''' Shows its items. A bar of DockContainerItems shows the Control of the selected one, with the items
    ''' as tabs under it where there are several.
    ''' </summary>
    Public Class Bar
        Inherits Control
        Implements ISupportInitialize

        Private _SelectedDockTab As Integer
        Protected ReadOnly Strip As New ItemStrip With {.Dock = DockStyle.Fill}

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(Strip)
        End Sub

        Public ReadOnly Property Items As New ItemCollection(Strip.Items)
        Public Property AlwaysDisplayDockTab As Boolean
        ''' <summary>
        ''' From AntiAlias to TabNavigation, these properties only store their value in this stub,
        ''' so setting them changes nothing on screen. DotNetBar uses them for drawing, docking,
        ''' auto-hiding and closing the bar.
        ''' </summary>
        Public Property AntiAlias As Boolean
        Public Property AutoHide As Boolean
        Public Property AutoSyncBarCaption As Boolean
        Public Property CanCustomize As Boolean
        Public Property CanDockBottom As Boolean
        Public Property CanDockDocument As Boolean
        Public Property CanDockLeft As Boolean
        Public Property CanDockRight As Boolean
        Public Property CanDockTop As Boolean
        Public Property CanHide As Boolean
        Public Property CanUndock As Boolean
        Public Property CloseSingleTab As Boolean
        Public Property DockSide As eDockSide
        Public Property DockTabAlignment As eTabStripAlignment
        Public Property GrabHandleStyle As eGrabHandleStyle
        Public Property IsMaximized As Boolean
        Public Property LayoutType As eLayoutType
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property TabNavigation As Boolean

        Public Property Images As ImageList
            Get
                Return Strip.ImageList
            End Get
            Set(value As ImageList)
                Strip.ImageList = value
                Strip.ImageScalingSize = value.ImageSize
            End Set
        End Property

        Public Property SelectedDockTab As Integer
            Get
                Return _SelectedDockTab
            End Get
            Set(value As Integer)
                _SelectedDockTab = value
                ShowDockTab()
            End Set
        End Property

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Strip.Font = Font
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowDockTab()
        End Sub

        Private Sub ShowDockTab()
            Dim Tabs As List(Of DockContainerItem) = Items.OfType(Of DockContainerItem)().ToList()
            If Tabs.Count = 0 Then Return
            Strip.Dock = DockStyle.Bottom
            Strip.Visible = Tabs.Count > 1 OrElse AlwaysDisplayDockTab
            For i As Integer = 0 To Tabs.Count - 1
                DirectCast(Tabs(i).Shown, ToolStripButton).Checked = (i = SelectedDockTab)
                If Tabs(i).Control IsNot Nothing Then
                    Tabs(i).Control.Dock = DockStyle.Fill
                    Tabs(i).Control.Visible = (i = SelectedDockTab)
                    If i = SelectedDockTab Then Tabs(i).Control.BringToFront()
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' A bar with its Text as a title under the items.
    ''' </summary>
    Public Class RibbonBar
        Inherits Bar

        Private ReadOnly Title As New Label With {.Dock = DockStyle.Bottom, .Height = 17, .TextAlign = ContentAlignment.MiddleCenter}

        Public Sub New()
            Controls.Add(Title)
            Strip.CanOverflow = False
        End Sub

        ''' <summary>
        ''' These properties, from AutoOverflowEnabled to VerticalItemAlignment, are also only
        ''' stored here. DotNetBar's RibbonBar uses the ElementStyle ones, such as BackgroundStyle
        ''' and TitleStyle, to paint the bar and its title.
        ''' </summary>
        Public Property AutoOverflowEnabled As Boolean
        Public Property BackgroundMouseOverStyle As New ElementStyle
        Public Property BackgroundStyle As New ElementStyle
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DialogLauncherVisible As Boolean
        Public Property DragDropSupport As Boolean
        Public Property ItemSpacing As Integer
        Public Property LicenseKey As String
        Public Property ResizeItemsToFit As Boolean
        Public Property TitleStyle As New ElementStyle
        Public Property TitleStyleMouseOver As New ElementStyle
        Public Property VerticalItemAlignment As eVerticalItemsAlignment

        Public Property LayoutOrientation As eOrientation
            Get
                Return If(Strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow, eOrientation.Vertical, eOrientation.Horizontal)
            End Get
            Set(value As eOrientation)
                Strip.LayoutStyle = LayoutStyle(value)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Title.Text = Text
        End Sub

        ''' <summary>
        ''' Widens the bar, once laid out, to hold its items.
        ''' </summary>
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Width = Math.Max(Width, Items.Select(Function(I) I.Shown.Bounds.Right + I.Shown.Margin.Right).DefaultIfEmpty().Max() + Strip.Padding.Horizontal)
            Strip.PerformLayout()
        End Sub
    End Class

    ''' <summary>
    ''' Not shown itself: SetContextMenuEx gives a control the sub items of one of its items as context menu.
    ''' </summary>
    Public Class ContextMenuBar
        Inherits Bar

        Public Sub New()
            Visible = False
        End Sub

        Public Sub SetContextMenuEx(Control As Control, Item As ButtonItem)
            Dim Menu As New ContextMenuStrip
            ' Mono shows the items in the new menu only once they have left the item's own.
            DirectCast(Item.Shown, ToolStripMenuItem).DropDownItems.Clear()
            For Each SubItem As BaseItem In Item.SubItems
                Menu.Items.Add(SubItem.Shown)
            Next
            Control.ContextMenuStrip = Menu
        End Sub
    End Class

    ''' <summary>
    ''' The ToolStrip that shows items: it lets what lies behind it show through.
    ''' </summary>
    Public Class ItemStrip
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
            GripStyle = ToolStripGripStyle.Hidden
            RenderMode = ToolStripRenderMode.System
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            Dim State As Drawing2D.GraphicsState = e.Graphics.Save()
            e.Graphics.TranslateTransform(-Left, -Top)
            InvokePaintBackground(Parent, New PaintEventArgs(e.Graphics, Bounds))
            e.Graphics.Restore(State)
        End Sub
    End Class

    Public MustInherit Class DocumentBaseContainer
        Friend MustOverride ReadOnly Property Size As Size
        Friend MustOverride Sub Arrange(Bounds As Rectangle)
    End Class

    Public Class DocumentBarContainer
        Inherits DocumentBaseContainer

        Private ReadOnly Bar As Bar
        Private ReadOnly BarSize As Size

        Public Sub New(Bar As Bar, Width As Integer, Height As Integer)
            Me.Bar = Bar
            BarSize = New Size(Width, Height)
        End Sub

        Friend Overrides ReadOnly Property Size As Size
            Get
                Return BarSize
            End Get
        End Property

        Friend Overrides Sub Arrange(Bounds As Rectangle)
            Bar.Bounds = Bounds
        End Sub
    End Class

    ''' <summary>
    ''' Its documents side by side (Horizontal) or one under the other (Vertical), sharing the length in
    ''' proportion to their sizes, each taking the whole breadth.
    ''' </summary>
    Public Class DocumentDockContainer
        Inherits DocumentBaseContainer

        Private ReadOnly Documents As DocumentBaseContainer()
        Private ReadOnly Orientation As eOrientation

        Public Sub New()
            Me.New({}, eOrientation.Horizontal)
        End Sub

        Public Sub New(Documents As DocumentBaseContainer(), Orientation As eOrientation)
            Me.Documents = Documents
            Me.Orientation = Orientation
        End Sub

        Friend Overrides ReadOnly Property Size As Size
            Get
                Dim Widths = Documents.Select(Function(D) D.Size.Width), Heights = Documents.Select(Function(D) D.Size.Height)
                If Orientation = eOrientation.Horizontal Then Return New Size(Widths.Sum(), Heights.DefaultIfEmpty().Max())
                Return New Size(Widths.DefaultIfEmpty().Max(), Heights.Sum())
            End Get
        End Property

        Friend Overrides Sub Arrange(Bounds As Rectangle)
            Dim Across As Boolean = Orientation = eOrientation.Horizontal
            Dim Total As Integer = If(Across, Size.Width, Size.Height), Length As Integer = If(Across, Bounds.Width, Bounds.Height)
            Dim Done As Integer = 0, At As Integer = 0
            For Each Document As DocumentBaseContainer In Documents
                Done += If(Across, Document.Size.Width, Document.Size.Height)
                Dim Ends As Integer = If(Total = 0, Length, CInt(CLng(Length) * Done \ Total))
                Document.Arrange(If(Across, New Rectangle(Bounds.X + At, Bounds.Y, Ends - At, Bounds.Height), New Rectangle(Bounds.X, Bounds.Y + At, Bounds.Width, Ends - At)))
                At = Ends
            Next
        End Sub
    End Class
End Namespace
