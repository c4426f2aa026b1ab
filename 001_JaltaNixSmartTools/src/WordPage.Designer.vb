<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WordPage
    Inherits System.Windows.Forms.UserControl

    'UserControl reeplace la methode pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WordPage))
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite()
        Me.Bar2 = New DevComponents.DotNetBar.Bar()
        Me.Slide_Zoom = New DevComponents.DotNetBar.SliderItem()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.L_Status = New DevComponents.DotNetBar.LabelItem()
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite()
        Me.Menu = New DevComponents.DotNetBar.Bar()
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.CMB_Context = New DevComponents.DotNetBar.ContextMenuBar()
        Me.Btni_Option = New DevComponents.DotNetBar.ButtonItem()
        Me.Li_Clipboard = New DevComponents.DotNetBar.LabelItem()
        Me.Btni_Copy = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Cut = New DevComponents.DotNetBar.ButtonItem()
        Me.Btni_Paste = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.ComboBoxItem1 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.Btni_TextColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.ComboBoxItem2 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.Li_Format = New DevComponents.DotNetBar.LabelItem()
        Me.Btni_Bold = New DevComponents.DotNetBar.ButtonItem()
        Me.Btni_Italic = New DevComponents.DotNetBar.ButtonItem()
        Me.Btni_Underline = New DevComponents.DotNetBar.ButtonItem()
        Me.Btni_Strikeout = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Btn_Check_English = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Check_French = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar4 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer8 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer9 = New DevComponents.DotNetBar.ItemContainer()
        Me.buttonAlignLeft = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonAlignCenter = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonAlignRight = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonAlignJustify = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer10 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer11 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer6 = New DevComponents.DotNetBar.ItemContainer()
        Me.comboFont = New DevComponents.DotNetBar.ComboBoxItem()
        Me.comboFontSize = New DevComponents.DotNetBar.ComboBoxItem()
        Me.comboItem1 = New DevComponents.Editors.ComboItem()
        Me.comboItem2 = New DevComponents.Editors.ComboItem()
        Me.comboItem3 = New DevComponents.Editors.ComboItem()
        Me.comboItem4 = New DevComponents.Editors.ComboItem()
        Me.comboItem5 = New DevComponents.Editors.ComboItem()
        Me.comboItem6 = New DevComponents.Editors.ComboItem()
        Me.comboItem7 = New DevComponents.Editors.ComboItem()
        Me.comboItem8 = New DevComponents.Editors.ComboItem()
        Me.comboItem9 = New DevComponents.Editors.ComboItem()
        Me.ItemContainer7 = New DevComponents.DotNetBar.ItemContainer()
        Me.buttonFontBold = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonFontItalic = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonFontUnderline = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonFontStrike = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonTextColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar()
        Me.buttonPaste = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer()
        Me.buttonCut = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonCopy = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.Btn_Undo = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Redo = New DevComponents.DotNetBar.ButtonItem()
        Me.PanelDockContainer2 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem2 = New DevComponents.DotNetBar.DockContainerItem()
        Me.IL_Font = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.WordDictionary_English = New NetSpell.SpellChecker.Dictionary.WordDictionary(Me.components)
        Me.WordDictionary_French = New NetSpell.SpellChecker.Dictionary.WordDictionary(Me.components)
        Me.Spelling_English = New NetSpell.SpellChecker.Spelling(Me.components)
        Me.Spelling_French = New NetSpell.SpellChecker.Spelling(Me.components)
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.Content = New System.Windows.Forms.RichTextBox()
        Me.RibbonBar5 = New DevComponents.DotNetBar.RibbonBar()
        Me.Btn_SendToWord = New DevComponents.DotNetBar.ButtonItem()
        Me.DockSite8.SuspendLayout()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockSite3.SuspendLayout()
        CType(Me.Menu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu.SuspendLayout()
        Me.PanelDockContainer1.SuspendLayout()
        CType(Me.CMB_Context, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        Me.SuspendLayout()
        '
        'DotNetBarManager1
        '
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlY)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Del)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Ins)
        Me.DotNetBarManager1.BottomDockSite = Me.DockSite4
        Me.DotNetBarManager1.EnableFullSizeDock = False
        Me.DotNetBarManager1.LeftDockSite = Me.DockSite1
        Me.DotNetBarManager1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.DotNetBarManager1.ParentForm = Nothing
        Me.DotNetBarManager1.ParentUserControl = Me
        Me.DotNetBarManager1.RightDockSite = Me.DockSite2
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.DotNetBarManager1.ToolbarBottomDockSite = Me.DockSite8
        Me.DotNetBarManager1.ToolbarLeftDockSite = Me.DockSite5
        Me.DotNetBarManager1.ToolbarRightDockSite = Me.DockSite6
        Me.DotNetBarManager1.ToolbarTopDockSite = Me.DockSite7
        Me.DotNetBarManager1.TopDockSite = Me.DockSite3
        '
        'DockSite4
        '
        Me.DockSite4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite4.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite4.Location = New System.Drawing.Point(0, 706)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(1004, 0)
        Me.DockSite4.TabIndex = 3
        Me.DockSite4.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite1.Location = New System.Drawing.Point(0, 146)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(0, 560)
        Me.DockSite1.TabIndex = 0
        Me.DockSite1.TabStop = False
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite2.Location = New System.Drawing.Point(1004, 146)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 560)
        Me.DockSite2.TabIndex = 1
        Me.DockSite2.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Controls.Add(Me.Bar2)
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 706)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(1004, 21)
        Me.DockSite8.TabIndex = 7
        Me.DockSite8.TabStop = False
        '
        'Bar2
        '
        Me.Bar2.AccessibleDescription = "DotNetBar Bar (Bar2)"
        Me.Bar2.AccessibleName = "DotNetBar Bar"
        Me.Bar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar2.DockSide = DevComponents.DotNetBar.eDockSide.Bottom
        Me.Bar2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar2.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.Bar2.IsMaximized = False
        Me.Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Slide_Zoom, Me.LabelItem4, Me.L_Status})
        Me.Bar2.Location = New System.Drawing.Point(0, 0)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Size = New System.Drawing.Size(287, 21)
        Me.Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Bar2.TabIndex = 0
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "Bar2"
        '
        'Slide_Zoom
        '
        Me.Slide_Zoom.Maximum = 200
        Me.Slide_Zoom.Minimum = -200
        Me.Slide_Zoom.Name = "Slide_Zoom"
        Me.Slide_Zoom.Text = "Zoom"
        Me.Slide_Zoom.Value = 0
        '
        'LabelItem4
        '
        Me.LabelItem4.ForeColor = System.Drawing.Color.White
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.Text = "Number of words"
        '
        'L_Status
        '
        Me.L_Status.Name = "L_Status"
        Me.L_Status.Text = "0"
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 706)
        Me.DockSite5.TabIndex = 4
        Me.DockSite5.TabStop = False
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(1004, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 706)
        Me.DockSite6.TabIndex = 5
        Me.DockSite6.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(1004, 0)
        Me.DockSite7.TabIndex = 6
        Me.DockSite7.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Controls.Add(Me.Menu)
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.Menu, 1004, 143)}, DevComponents.DotNetBar.eOrientation.Vertical)
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(1004, 146)
        Me.DockSite3.TabIndex = 2
        Me.DockSite3.TabStop = False
        '
        'Menu
        '
        Me.Menu.AccessibleDescription = "DotNetBar Bar (Menu)"
        Me.Menu.AccessibleName = "DotNetBar Bar"
        Me.Menu.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Menu.AutoSyncBarCaption = True
        Me.Menu.CloseSingleTab = True
        Me.Menu.Controls.Add(Me.PanelDockContainer1)
        Me.Menu.Controls.Add(Me.PanelDockContainer2)
        Me.Menu.DockTabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.Menu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.Caption
        Me.Menu.IsMaximized = False
        Me.Menu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem1, Me.DockContainerItem2})
        Me.Menu.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Menu.Location = New System.Drawing.Point(0, 0)
        Me.Menu.Name = "Menu"
        Me.Menu.SelectedDockTab = 0
        Me.Menu.Size = New System.Drawing.Size(1004, 143)
        Me.Menu.Stretch = True
        Me.Menu.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Menu.TabIndex = 0
        Me.Menu.TabStop = False
        Me.Menu.Text = "Edit"
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelDockContainer1.Controls.Add(Me.RibbonBar5)
        Me.PanelDockContainer1.Controls.Add(Me.CMB_Context)
        Me.PanelDockContainer1.Controls.Add(Me.RibbonBar1)
        Me.PanelDockContainer1.Controls.Add(Me.RibbonBar4)
        Me.PanelDockContainer1.Controls.Add(Me.RibbonBar3)
        Me.PanelDockContainer1.Controls.Add(Me.RibbonBar2)
        Me.PanelDockContainer1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer1.Location = New System.Drawing.Point(3, 48)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Size = New System.Drawing.Size(998, 92)
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        '
        'CMB_Context
        '
        Me.CMB_Context.AntiAlias = True
        Me.CMB_Context.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CMB_Context.IsMaximized = False
        Me.CMB_Context.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Btni_Option})
        Me.CMB_Context.Location = New System.Drawing.Point(785, 32)
        Me.CMB_Context.Name = "CMB_Context"
        Me.CMB_Context.Size = New System.Drawing.Size(172, 25)
        Me.CMB_Context.Stretch = True
        Me.CMB_Context.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CMB_Context.TabIndex = 7
        Me.CMB_Context.TabStop = False
        Me.CMB_Context.Text = "ContextMenuBar1"
        '
        'Btni_Option
        '
        Me.Btni_Option.AutoExpandOnClick = True
        Me.Btni_Option.Name = "Btni_Option"
        Me.Btni_Option.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Li_Clipboard, Me.Btni_Copy, Me.Btn_Cut, Me.Btni_Paste, Me.LabelItem1, Me.ComboBoxItem1, Me.Btni_TextColor, Me.LabelItem2, Me.ComboBoxItem2, Me.Li_Format, Me.Btni_Bold, Me.Btni_Italic, Me.Btni_Underline, Me.Btni_Strikeout})
        Me.Btni_Option.Text = "Option"
        '
        'Li_Clipboard
        '
        Me.Li_Clipboard.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Li_Clipboard.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.Li_Clipboard.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Li_Clipboard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.Li_Clipboard.Name = "Li_Clipboard"
        Me.Li_Clipboard.PaddingBottom = 1
        Me.Li_Clipboard.PaddingLeft = 10
        Me.Li_Clipboard.PaddingTop = 1
        Me.Li_Clipboard.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Li_Clipboard.Text = "Clipboard"
        '
        'Btni_Copy
        '
        Me.Btni_Copy.Name = "Btni_Copy"
        Me.Btni_Copy.Text = "Copy"
        '
        'Btn_Cut
        '
        Me.Btn_Cut.Name = "Btn_Cut"
        Me.Btn_Cut.Text = "Cut"
        '
        'Btni_Paste
        '
        Me.Btni_Paste.Name = "Btni_Paste"
        Me.Btni_Paste.Text = "Paste"
        '
        'LabelItem1
        '
        Me.LabelItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem1.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem1.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.PaddingBottom = 1
        Me.LabelItem1.PaddingLeft = 10
        Me.LabelItem1.PaddingTop = 1
        Me.LabelItem1.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem1.Text = "Font"
        '
        'ComboBoxItem1
        '
        Me.ComboBoxItem1.ComboWidth = 96
        Me.ComboBoxItem1.DropDownHeight = 106
        Me.ComboBoxItem1.DropDownWidth = 242
        Me.ComboBoxItem1.Enabled = False
        Me.ComboBoxItem1.FontCombo = True
        Me.ComboBoxItem1.Name = "ComboBoxItem1"
        '
        'Btni_TextColor
        '
        Me.Btni_TextColor.Image = CType(resources.GetObject("Btni_TextColor.Image"), System.Drawing.Image)
        Me.Btni_TextColor.Name = "Btni_TextColor"
        Me.Btni_TextColor.SelectedColorImageRectangle = New System.Drawing.Rectangle(0, 13, 16, 3)
        Me.Btni_TextColor.Text = "Text &Color"
        '
        'LabelItem2
        '
        Me.LabelItem2.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem2.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem2.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.PaddingBottom = 1
        Me.LabelItem2.PaddingLeft = 10
        Me.LabelItem2.PaddingTop = 1
        Me.LabelItem2.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem2.Text = "Size"
        '
        'ComboBoxItem2
        '
        Me.ComboBoxItem2.ComboWidth = 40
        Me.ComboBoxItem2.DropDownHeight = 106
        Me.ComboBoxItem2.Enabled = False
        Me.ComboBoxItem2.Items.AddRange(New Object() {Me.ComboItem10, Me.ComboItem11, Me.ComboItem12, Me.ComboItem13, Me.ComboItem14, Me.ComboItem15, Me.ComboItem16, Me.ComboItem17, Me.ComboItem18})
        Me.ComboBoxItem2.Name = "ComboBoxItem2"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "6"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "7"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "8"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "9"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "10"
        '
        'ComboItem15
        '
        Me.ComboItem15.Text = "11"
        '
        'ComboItem16
        '
        Me.ComboItem16.Text = "12"
        '
        'ComboItem17
        '
        Me.ComboItem17.Text = "13"
        '
        'ComboItem18
        '
        Me.ComboItem18.Text = "14"
        '
        'Li_Format
        '
        Me.Li_Format.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Li_Format.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.Li_Format.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Li_Format.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.Li_Format.Name = "Li_Format"
        Me.Li_Format.PaddingBottom = 1
        Me.Li_Format.PaddingLeft = 10
        Me.Li_Format.PaddingTop = 1
        Me.Li_Format.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Li_Format.Text = "Format"
        '
        'Btni_Bold
        '
        Me.Btni_Bold.FontBold = True
        Me.Btni_Bold.Name = "Btni_Bold"
        Me.Btni_Bold.Text = "Bold"
        '
        'Btni_Italic
        '
        Me.Btni_Italic.FontItalic = True
        Me.Btni_Italic.Name = "Btni_Italic"
        Me.Btni_Italic.Text = "Italic"
        '
        'Btni_Underline
        '
        Me.Btni_Underline.FontUnderline = True
        Me.Btni_Underline.Name = "Btni_Underline"
        Me.Btni_Underline.Text = "Underline"
        '
        'Btni_Strikeout
        '
        Me.Btni_Strikeout.Name = "Btni_Strikeout"
        Me.Btni_Strikeout.Text = "Strike"
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AutoOverflowEnabled = True
        Me.RibbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.ContainerControlProcessDialogKey = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar1.DragDropSupport = True
        Me.RibbonBar1.Images = Me.ImageList1
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Btn_Check_English, Me.Btn_Check_French})
        Me.RibbonBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar1.Location = New System.Drawing.Point(449, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(124, 92)
        Me.RibbonBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.RibbonBar1.TabIndex = 6
        Me.RibbonBar1.Text = "Spelling"
        Me.RibbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add.png")
        Me.ImageList1.Images.SetKeyName(1, "administrator.png")
        Me.ImageList1.Images.SetKeyName(2, "attachment.png")
        Me.ImageList1.Images.SetKeyName(3, "back.png")
        Me.ImageList1.Images.SetKeyName(4, "binoculars.png")
        Me.ImageList1.Images.SetKeyName(5, "book.png")
        Me.ImageList1.Images.SetKeyName(6, "briefcase.png")
        Me.ImageList1.Images.SetKeyName(7, "brush.png")
        Me.ImageList1.Images.SetKeyName(8, "calculator.png")
        Me.ImageList1.Images.SetKeyName(9, "calendar.png")
        Me.ImageList1.Images.SetKeyName(10, "camera.png")
        Me.ImageList1.Images.SetKeyName(11, "cancel.png")
        Me.ImageList1.Images.SetKeyName(12, "chat.png")
        Me.ImageList1.Images.SetKeyName(13, "check_mark.png")
        Me.ImageList1.Images.SetKeyName(14, "clients.png")
        Me.ImageList1.Images.SetKeyName(15, "clip.png")
        Me.ImageList1.Images.SetKeyName(16, "clipboard.png")
        Me.ImageList1.Images.SetKeyName(17, "clock.png")
        Me.ImageList1.Images.SetKeyName(18, "close.png")
        Me.ImageList1.Images.SetKeyName(19, "copy.png")
        Me.ImageList1.Images.SetKeyName(20, "cross.png")
        Me.ImageList1.Images.SetKeyName(21, "delete.png")
        Me.ImageList1.Images.SetKeyName(22, "diskette.png")
        Me.ImageList1.Images.SetKeyName(23, "document.png")
        Me.ImageList1.Images.SetKeyName(24, "door.png")
        Me.ImageList1.Images.SetKeyName(25, "down.png")
        Me.ImageList1.Images.SetKeyName(26, "edit.png")
        Me.ImageList1.Images.SetKeyName(27, "fast_forward.png")
        Me.ImageList1.Images.SetKeyName(28, "file.png")
        Me.ImageList1.Images.SetKeyName(29, "first.png")
        Me.ImageList1.Images.SetKeyName(30, "folder.png")
        Me.ImageList1.Images.SetKeyName(31, "games.png")
        Me.ImageList1.Images.SetKeyName(32, "gear.png")
        Me.ImageList1.Images.SetKeyName(33, "group.png")
        Me.ImageList1.Images.SetKeyName(34, "hand.png")
        Me.ImageList1.Images.SetKeyName(35, "help.png")
        Me.ImageList1.Images.SetKeyName(36, "home.png")
        Me.ImageList1.Images.SetKeyName(37, "hourglass.png")
        Me.ImageList1.Images.SetKeyName(38, "info.png")
        Me.ImageList1.Images.SetKeyName(39, "last.png")
        Me.ImageList1.Images.SetKeyName(40, "light_bulb.png")
        Me.ImageList1.Images.SetKeyName(41, "lock.png")
        Me.ImageList1.Images.SetKeyName(42, "mail.png")
        Me.ImageList1.Images.SetKeyName(43, "mailbox.png")
        Me.ImageList1.Images.SetKeyName(44, "microphone.png")
        Me.ImageList1.Images.SetKeyName(45, "monitor.png")
        Me.ImageList1.Images.SetKeyName(46, "music.png")
        Me.ImageList1.Images.SetKeyName(47, "network.png")
        Me.ImageList1.Images.SetKeyName(48, "next.png")
        Me.ImageList1.Images.SetKeyName(49, "paste.png")
        Me.ImageList1.Images.SetKeyName(50, "pause.png")
        Me.ImageList1.Images.SetKeyName(51, "pen.png")
        Me.ImageList1.Images.SetKeyName(52, "phone.png")
        Me.ImageList1.Images.SetKeyName(53, "play.png")
        Me.ImageList1.Images.SetKeyName(54, "preview.png")
        Me.ImageList1.Images.SetKeyName(55, "printer.png")
        Me.ImageList1.Images.SetKeyName(56, "pyramid.png")
        Me.ImageList1.Images.SetKeyName(57, "recycle_bin.png")
        Me.ImageList1.Images.SetKeyName(58, "refresh.png")
        Me.ImageList1.Images.SetKeyName(59, "reload.png")
        Me.ImageList1.Images.SetKeyName(60, "rewind.png")
        Me.ImageList1.Images.SetKeyName(61, "scissors.png")
        Me.ImageList1.Images.SetKeyName(62, "shopping_cart.png")
        Me.ImageList1.Images.SetKeyName(63, "speech_balloon.png")
        Me.ImageList1.Images.SetKeyName(64, "sphere.png")
        Me.ImageList1.Images.SetKeyName(65, "square.png")
        Me.ImageList1.Images.SetKeyName(66, "star.png")
        Me.ImageList1.Images.SetKeyName(67, "stats.png")
        Me.ImageList1.Images.SetKeyName(68, "stop.png")
        Me.ImageList1.Images.SetKeyName(69, "system.png")
        Me.ImageList1.Images.SetKeyName(70, "unlock.png")
        Me.ImageList1.Images.SetKeyName(71, "up.png")
        Me.ImageList1.Images.SetKeyName(72, "user.png")
        Me.ImageList1.Images.SetKeyName(73, "warning.png")
        Me.ImageList1.Images.SetKeyName(74, "webcam.png")
        Me.ImageList1.Images.SetKeyName(75, "window.png")
        Me.ImageList1.Images.SetKeyName(76, "windows.png")
        Me.ImageList1.Images.SetKeyName(77, "windows_restore.png")
        Me.ImageList1.Images.SetKeyName(78, "wizard.png")
        Me.ImageList1.Images.SetKeyName(79, "world.png")
        Me.ImageList1.Images.SetKeyName(80, "world_upload.png")
        Me.ImageList1.Images.SetKeyName(81, "zoom.png")
        '
        'Btn_Check_English
        '
        Me.Btn_Check_English.ImageIndex = 12
        Me.Btn_Check_English.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Btn_Check_English.Name = "Btn_Check_English"
        Me.Btn_Check_English.SubItemsExpandWidth = 14
        Me.Btn_Check_English.Text = "Check English"
        '
        'Btn_Check_French
        '
        Me.Btn_Check_French.ImageIndex = 12
        Me.Btn_Check_French.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Btn_Check_French.Name = "Btn_Check_French"
        Me.Btn_Check_French.SubItemsExpandWidth = 14
        Me.Btn_Check_French.Text = "Corrigé Français"
        '
        'RibbonBar4
        '
        Me.RibbonBar4.AutoOverflowEnabled = True
        Me.RibbonBar4.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.ContainerControlProcessDialogKey = True
        Me.RibbonBar4.DialogLauncherVisible = True
        Me.RibbonBar4.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar4.DragDropSupport = True
        Me.RibbonBar4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer8, Me.ItemContainer11})
        Me.RibbonBar4.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar4.Location = New System.Drawing.Point(265, 0)
        Me.RibbonBar4.Name = "RibbonBar4"
        Me.RibbonBar4.Size = New System.Drawing.Size(184, 92)
        Me.RibbonBar4.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.RibbonBar4.TabIndex = 5
        Me.RibbonBar4.Text = "&Paragraph"
        Me.RibbonBar4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'ItemContainer8
        '
        Me.ItemContainer8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer8.ItemSpacing = 3
        Me.ItemContainer8.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer8.Name = "ItemContainer8"
        Me.ItemContainer8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer9, Me.ItemContainer10})
        Me.ItemContainer8.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer9
        '
        Me.ItemContainer9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer9.BeginGroup = True
        Me.ItemContainer9.Name = "ItemContainer9"
        Me.ItemContainer9.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonAlignLeft, Me.buttonAlignCenter, Me.buttonAlignRight, Me.buttonAlignJustify})
        Me.ItemContainer9.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonAlignLeft
        '
        Me.buttonAlignLeft.Enabled = False
        Me.buttonAlignLeft.Image = CType(resources.GetObject("buttonAlignLeft.Image"), System.Drawing.Image)
        Me.buttonAlignLeft.Name = "buttonAlignLeft"
        Me.buttonAlignLeft.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlL)
        Me.buttonAlignLeft.Text = "Align &Left"
        '
        'buttonAlignCenter
        '
        Me.buttonAlignCenter.Enabled = False
        Me.buttonAlignCenter.Image = CType(resources.GetObject("buttonAlignCenter.Image"), System.Drawing.Image)
        Me.buttonAlignCenter.Name = "buttonAlignCenter"
        Me.buttonAlignCenter.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlE)
        Me.buttonAlignCenter.Text = "Align &Center"
        '
        'buttonAlignRight
        '
        Me.buttonAlignRight.Enabled = False
        Me.buttonAlignRight.Image = CType(resources.GetObject("buttonAlignRight.Image"), System.Drawing.Image)
        Me.buttonAlignRight.Name = "buttonAlignRight"
        Me.buttonAlignRight.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlR)
        Me.buttonAlignRight.Text = "Align &Right"
        '
        'buttonAlignJustify
        '
        Me.buttonAlignJustify.Enabled = False
        Me.buttonAlignJustify.Image = CType(resources.GetObject("buttonAlignJustify.Image"), System.Drawing.Image)
        Me.buttonAlignJustify.Name = "buttonAlignJustify"
        Me.buttonAlignJustify.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlJ)
        Me.buttonAlignJustify.Text = "&Justify"
        '
        'ItemContainer10
        '
        Me.ItemContainer10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer10.BeginGroup = True
        Me.ItemContainer10.Name = "ItemContainer10"
        Me.ItemContainer10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem14, Me.ButtonItem15, Me.ButtonItem16, Me.ButtonItem17})
        Me.ItemContainer10.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItem14
        '
        Me.ButtonItem14.Image = CType(resources.GetObject("ButtonItem14.Image"), System.Drawing.Image)
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.Text = "&Numbered Bullets"
        '
        'ButtonItem15
        '
        Me.ButtonItem15.Image = CType(resources.GetObject("ButtonItem15.Image"), System.Drawing.Image)
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.Text = "&Bullets"
        '
        'ButtonItem16
        '
        Me.ButtonItem16.Image = CType(resources.GetObject("ButtonItem16.Image"), System.Drawing.Image)
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.Text = "&Indent"
        '
        'ButtonItem17
        '
        Me.ButtonItem17.Image = CType(resources.GetObject("ButtonItem17.Image"), System.Drawing.Image)
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.Text = "&Outdent"
        '
        'ItemContainer11
        '
        Me.ItemContainer11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer11.ItemSpacing = 3
        Me.ItemContainer11.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer11.Name = "ItemContainer11"
        Me.ItemContainer11.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem18, Me.ButtonItem19})
        Me.ItemContainer11.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItem18
        '
        Me.ButtonItem18.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem18.Image = CType(resources.GetObject("ButtonItem18.Image"), System.Drawing.Image)
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.Text = "&Borders"
        '
        'ButtonItem19
        '
        Me.ButtonItem19.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem19.Image = CType(resources.GetObject("ButtonItem19.Image"), System.Drawing.Image)
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.Text = "&Shading"
        '
        'RibbonBar3
        '
        Me.RibbonBar3.AutoOverflowEnabled = True
        Me.RibbonBar3.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.ContainerControlProcessDialogKey = True
        Me.RibbonBar3.DialogLauncherVisible = True
        Me.RibbonBar3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar3.DragDropSupport = True
        Me.RibbonBar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer6, Me.ItemContainer7})
        Me.RibbonBar3.ItemSpacing = 5
        Me.RibbonBar3.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.RibbonBar3.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar3.Location = New System.Drawing.Point(110, 0)
        Me.RibbonBar3.Name = "RibbonBar3"
        Me.RibbonBar3.ResizeItemsToFit = False
        Me.RibbonBar3.Size = New System.Drawing.Size(155, 92)
        Me.RibbonBar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.RibbonBar3.TabIndex = 4
        Me.RibbonBar3.Text = "F&ont"
        Me.RibbonBar3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'ItemContainer6
        '
        Me.ItemContainer6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.Name = "ItemContainer6"
        Me.ItemContainer6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.comboFont, Me.comboFontSize})
        Me.ItemContainer6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'comboFont
        '
        Me.comboFont.ComboWidth = 96
        Me.comboFont.DropDownHeight = 106
        Me.comboFont.DropDownWidth = 242
        Me.comboFont.Enabled = False
        Me.comboFont.FontCombo = True
        Me.comboFont.ItemHeight = 17
        Me.comboFont.Name = "comboFont"
        '
        'comboFontSize
        '
        Me.comboFontSize.ComboWidth = 40
        Me.comboFontSize.DropDownHeight = 106
        Me.comboFontSize.Enabled = False
        Me.comboFontSize.ItemHeight = 17
        Me.comboFontSize.Items.AddRange(New Object() {Me.comboItem1, Me.comboItem2, Me.comboItem3, Me.comboItem4, Me.comboItem5, Me.comboItem6, Me.comboItem7, Me.comboItem8, Me.comboItem9})
        Me.comboFontSize.Name = "comboFontSize"
        '
        'comboItem1
        '
        Me.comboItem1.Text = "6"
        '
        'comboItem2
        '
        Me.comboItem2.Text = "7"
        '
        'comboItem3
        '
        Me.comboItem3.Text = "8"
        '
        'comboItem4
        '
        Me.comboItem4.Text = "9"
        '
        'comboItem5
        '
        Me.comboItem5.Text = "10"
        '
        'comboItem6
        '
        Me.comboItem6.Text = "11"
        '
        'comboItem7
        '
        Me.comboItem7.Text = "12"
        '
        'comboItem8
        '
        Me.comboItem8.Text = "13"
        '
        'comboItem9
        '
        Me.comboItem9.Text = "14"
        '
        'ItemContainer7
        '
        Me.ItemContainer7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer7.BeginGroup = True
        Me.ItemContainer7.Name = "ItemContainer7"
        Me.ItemContainer7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonFontBold, Me.buttonFontItalic, Me.buttonFontUnderline, Me.buttonFontStrike, Me.buttonTextColor})
        Me.ItemContainer7.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonFontBold
        '
        Me.buttonFontBold.Enabled = False
        Me.buttonFontBold.Image = CType(resources.GetObject("buttonFontBold.Image"), System.Drawing.Image)
        Me.buttonFontBold.Name = "buttonFontBold"
        Me.buttonFontBold.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlB)
        Me.buttonFontBold.Text = "&Bold"
        '
        'buttonFontItalic
        '
        Me.buttonFontItalic.Enabled = False
        Me.buttonFontItalic.Image = CType(resources.GetObject("buttonFontItalic.Image"), System.Drawing.Image)
        Me.buttonFontItalic.Name = "buttonFontItalic"
        Me.buttonFontItalic.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlI)
        Me.buttonFontItalic.Text = "&Italic"
        '
        'buttonFontUnderline
        '
        Me.buttonFontUnderline.Enabled = False
        Me.buttonFontUnderline.Image = CType(resources.GetObject("buttonFontUnderline.Image"), System.Drawing.Image)
        Me.buttonFontUnderline.Name = "buttonFontUnderline"
        Me.buttonFontUnderline.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlU)
        Me.buttonFontUnderline.Text = "&Underline"
        '
        'buttonFontStrike
        '
        Me.buttonFontStrike.Enabled = False
        Me.buttonFontStrike.Image = CType(resources.GetObject("buttonFontStrike.Image"), System.Drawing.Image)
        Me.buttonFontStrike.Name = "buttonFontStrike"
        Me.buttonFontStrike.Text = "&Strike"
        '
        'buttonTextColor
        '
        Me.buttonTextColor.Enabled = False
        Me.buttonTextColor.Image = CType(resources.GetObject("buttonTextColor.Image"), System.Drawing.Image)
        Me.buttonTextColor.Name = "buttonTextColor"
        Me.buttonTextColor.SelectedColorImageRectangle = New System.Drawing.Rectangle(0, 13, 16, 3)
        Me.buttonTextColor.Text = "Text &Color"
        '
        'RibbonBar2
        '
        Me.RibbonBar2.AutoOverflowEnabled = True
        Me.RibbonBar2.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.ContainerControlProcessDialogKey = True
        Me.RibbonBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar2.DragDropSupport = True
        Me.RibbonBar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonPaste, Me.ItemContainer5, Me.ItemContainer1})
        Me.RibbonBar2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar2.Location = New System.Drawing.Point(0, 0)
        Me.RibbonBar2.Name = "RibbonBar2"
        Me.RibbonBar2.Size = New System.Drawing.Size(110, 92)
        Me.RibbonBar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.RibbonBar2.TabIndex = 2
        Me.RibbonBar2.Text = "Clipboard"
        Me.RibbonBar2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonPaste
        '
        Me.buttonPaste.Image = CType(resources.GetObject("buttonPaste.Image"), System.Drawing.Image)
        Me.buttonPaste.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.buttonPaste.Name = "buttonPaste"
        Me.buttonPaste.SplitButton = True
        Me.buttonPaste.Text = "&Paste"
        '
        'ItemContainer5
        '
        Me.ItemContainer5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.ItemSpacing = 0
        Me.ItemContainer5.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer5.Name = "ItemContainer5"
        Me.ItemContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonCut, Me.buttonCopy})
        Me.ItemContainer5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonCut
        '
        Me.buttonCut.Enabled = False
        Me.buttonCut.Image = CType(resources.GetObject("buttonCut.Image"), System.Drawing.Image)
        Me.buttonCut.Name = "buttonCut"
        Me.buttonCut.Text = "Cu&t"
        '
        'buttonCopy
        '
        Me.buttonCopy.Enabled = False
        Me.buttonCopy.Image = CType(resources.GetObject("buttonCopy.Image"), System.Drawing.Image)
        Me.buttonCopy.Name = "buttonCopy"
        Me.buttonCopy.Text = "&Copy"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Btn_Undo, Me.Btn_Redo})
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'Btn_Undo
        '
        Me.Btn_Undo.Name = "Btn_Undo"
        Me.Btn_Undo.Symbol = "57702"
        Me.Btn_Undo.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.Btn_Undo.Tooltip = "Retour en arrière"
        '
        'Btn_Redo
        '
        Me.Btn_Redo.Name = "Btn_Redo"
        Me.Btn_Redo.Symbol = "57690"
        Me.Btn_Redo.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        '
        'PanelDockContainer2
        '
        Me.PanelDockContainer2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelDockContainer2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer2.Location = New System.Drawing.Point(3, 48)
        Me.PanelDockContainer2.Name = "PanelDockContainer2"
        Me.PanelDockContainer2.Size = New System.Drawing.Size(998, 92)
        Me.PanelDockContainer2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelDockContainer2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer2.Style.GradientAngle = 90
        Me.PanelDockContainer2.TabIndex = 5
        '
        'DockContainerItem1
        '
        Me.DockContainerItem1.Control = Me.PanelDockContainer1
        Me.DockContainerItem1.Name = "DockContainerItem1"
        Me.DockContainerItem1.Text = "Edit"
        '
        'DockContainerItem2
        '
        Me.DockContainerItem2.Control = Me.PanelDockContainer2
        Me.DockContainerItem2.Name = "DockContainerItem2"
        Me.DockContainerItem2.Text = "DockContainerItem2"
        '
        'IL_Font
        '
        Me.IL_Font.ImageStream = CType(resources.GetObject("IL_Font.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Font.TransparentColor = System.Drawing.Color.Transparent
        Me.IL_Font.Images.SetKeyName(0, "bold_b.png")
        Me.IL_Font.Images.SetKeyName(1, "clipart.png")
        Me.IL_Font.Images.SetKeyName(2, "color_fill.png")
        Me.IL_Font.Images.SetKeyName(3, "decrease_indent.png")
        Me.IL_Font.Images.SetKeyName(4, "increase_indent.png")
        Me.IL_Font.Images.SetKeyName(5, "italic_b.png")
        Me.IL_Font.Images.SetKeyName(6, "strikethrough_d.png")
        Me.IL_Font.Images.SetKeyName(7, "thesaurus_b.png")
        Me.IL_Font.Images.SetKeyName(8, "underline_b.png")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'WordDictionary_English
        '
        Me.WordDictionary_English.DictionaryFile = "en-GB.dic"
        Me.WordDictionary_English.DictionaryFolder = "F:\Laboratoire\Light Version\LangueDll\bin\Debug\Resources"
        '
        'WordDictionary_French
        '
        Me.WordDictionary_French.DictionaryFile = "fr-FR.dic"
        Me.WordDictionary_French.DictionaryFolder = "F:\Laboratoire\Light Version\LangueDll\bin\Debug\Resources"
        '
        'Spelling_English
        '
        Me.Spelling_English.Dictionary = Me.WordDictionary_English
        '
        'Spelling_French
        '
        Me.Spelling_French.Dictionary = Me.WordDictionary_French
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx3.Controls.Add(Me.PanelEx4)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(0, 146)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(1004, 560)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.DimGray
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 11
        Me.PanelEx3.Text = " "
        '
        'PanelEx4
        '
        Me.PanelEx4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx4.Controls.Add(Me.Content)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Location = New System.Drawing.Point(13, 6)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(977, 542)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 6
        Me.PanelEx4.Text = "PanelEx4"
        '
        'Content
        '
        Me.Content.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Content.Location = New System.Drawing.Point(0, 0)
        Me.Content.Name = "Content"
        Me.Content.Size = New System.Drawing.Size(977, 542)
        Me.Content.TabIndex = 2
        Me.Content.Text = ""
        '
        'RibbonBar5
        '
        Me.RibbonBar5.AutoOverflowEnabled = True
        Me.RibbonBar5.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.ContainerControlProcessDialogKey = True
        Me.RibbonBar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar5.DragDropSupport = True
        Me.RibbonBar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Btn_SendToWord})
        Me.RibbonBar5.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar5.Location = New System.Drawing.Point(573, 0)
        Me.RibbonBar5.Name = "RibbonBar5"
        Me.RibbonBar5.Size = New System.Drawing.Size(159, 92)
        Me.RibbonBar5.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.RibbonBar5.TabIndex = 8
        Me.RibbonBar5.Text = "RibbonBar5"
        Me.RibbonBar5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'Btn_SendToWord
        '
        Me.Btn_SendToWord.Name = "Btn_SendToWord"
        Me.Btn_SendToWord.SubItemsExpandWidth = 14
        Me.Btn_SendToWord.Text = "Microsoft Office Word"
        '
        'WordPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "WordPage"
        Me.Size = New System.Drawing.Size(1004, 727)
        Me.DockSite8.ResumeLayout(False)
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockSite3.ResumeLayout(False)
        CType(Me.Menu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu.ResumeLayout(False)
        Me.PanelDockContainer1.ResumeLayout(False)
        CType(Me.CMB_Context, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DotNetBarManager1 As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents DockSite4 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite1 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite2 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite3 As DevComponents.DotNetBar.DockSite
    Friend WithEvents Menu As DevComponents.DotNetBar.Bar
    Friend WithEvents PanelDockContainer1 As DevComponents.DotNetBar.PanelDockContainer
    Private WithEvents RibbonBar4 As DevComponents.DotNetBar.RibbonBar
    Private WithEvents ItemContainer8 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ItemContainer9 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents buttonAlignLeft As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonAlignCenter As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonAlignRight As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonAlignJustify As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ItemContainer10 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ButtonItem14 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem15 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem16 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem17 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ItemContainer11 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ButtonItem18 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem19 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents RibbonBar3 As DevComponents.DotNetBar.RibbonBar
    Private WithEvents ItemContainer6 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents comboFont As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents comboFontSize As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents comboItem1 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem2 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem3 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem4 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem5 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem6 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem7 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem8 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem9 As DevComponents.Editors.ComboItem
    Private WithEvents ItemContainer7 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents buttonFontBold As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonFontItalic As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonFontUnderline As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonFontStrike As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonTextColor As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents RibbonBar2 As DevComponents.DotNetBar.RibbonBar
    Private WithEvents buttonPaste As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ItemContainer5 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents buttonCut As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonCopy As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents Btn_Undo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_Redo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PanelDockContainer2 As DevComponents.DotNetBar.PanelDockContainer
    Friend WithEvents DockContainerItem1 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockContainerItem2 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockSite5 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite6 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite7 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite8 As DevComponents.DotNetBar.DockSite
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents IL_Font As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Public WithEvents Content As System.Windows.Forms.RichTextBox
    Friend WithEvents CMB_Context As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents Btni_Option As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Li_Clipboard As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Btni_Copy As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_Cut As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btni_Paste As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Private WithEvents ComboBoxItem1 As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents Btni_TextColor As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Private WithEvents ComboBoxItem2 As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem16 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem17 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem18 As DevComponents.Editors.ComboItem
    Friend WithEvents Li_Format As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Btni_Bold As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btni_Italic As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btni_Underline As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btni_Strikeout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents Btn_Check_English As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_Check_French As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Bar2 As DevComponents.DotNetBar.Bar
    Friend WithEvents Slide_Zoom As DevComponents.DotNetBar.SliderItem
    Friend WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents L_Status As DevComponents.DotNetBar.LabelItem
    Friend WithEvents WordDictionary_English As NetSpell.SpellChecker.Dictionary.WordDictionary
    Friend WithEvents WordDictionary_French As NetSpell.SpellChecker.Dictionary.WordDictionary
    Friend WithEvents Spelling_English As NetSpell.SpellChecker.Spelling
    Friend WithEvents Spelling_French As NetSpell.SpellChecker.Spelling
    Friend WithEvents RibbonBar5 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents Btn_SendToWord As DevComponents.DotNetBar.ButtonItem
End Class
