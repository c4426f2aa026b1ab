Partial Class Country_Viewer
    Inherits Global.System.Windows.Forms.UserControl

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend7 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.NavBar1 = New JaltaNix.SmartTools.NavBar()
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite9 = New DevComponents.DotNetBar.DockSite()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Input_Indicatif = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.L_Indicatif = New DevComponents.DotNetBar.LabelX()
        Me.Input_Region = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.L_Region = New DevComponents.DotNetBar.LabelX()
        Me.Input_Currency = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.L_Currency = New DevComponents.DotNetBar.LabelX()
        Me.Input_Capital = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.L_Capital = New DevComponents.DotNetBar.LabelX()
        Me.Input_Name = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.L_Name = New DevComponents.DotNetBar.LabelX()
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer2 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.DockContainerItem2 = New DevComponents.DotNetBar.DockContainerItem()
        Me.Bar3 = New DevComponents.DotNetBar.Bar()
        Me.PanelDockContainer3 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.Input_Sustanibility = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.Input_DeathRate = New DevComponents.Editors.DoubleInput()
        Me.L_DeathRate = New DevComponents.DotNetBar.LabelX()
        Me.Input_BirthRate = New DevComponents.Editors.DoubleInput()
        Me.L_BirthRate = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Input_Phones = New DevComponents.Editors.DoubleInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Output_Literacy = New DevComponents.DotNetBar.LabelX()
        Me.PB_Literacy = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.L_Literacy = New DevComponents.DotNetBar.LabelX()
        Me.Input_GDP = New DevComponents.Editors.DoubleInput()
        Me.L_GDP = New DevComponents.DotNetBar.LabelX()
        Me.Input_Area = New DevComponents.Editors.DoubleInput()
        Me.L_Area = New DevComponents.DotNetBar.LabelX()
        Me.DockContainerItem3 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer4 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.Input_Season = New DevComponents.Editors.DoubleInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.Output_Services = New DevComponents.DotNetBar.LabelX()
        Me.Pb_Services = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.L_Services = New DevComponents.DotNetBar.LabelX()
        Me.Output_Industry = New DevComponents.DotNetBar.LabelX()
        Me.Pb_Industry = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.L_Industry = New DevComponents.DotNetBar.LabelX()
        Me.Output_Agriculture = New DevComponents.DotNetBar.LabelX()
        Me.Pb_Agriculture = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.L_Agriculture = New DevComponents.DotNetBar.LabelX()
        Me.Output_Others = New DevComponents.DotNetBar.LabelX()
        Me.Pb_Others = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.Output_Crops = New DevComponents.DotNetBar.LabelX()
        Me.Pb_Crops = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.Output_Arable = New DevComponents.DotNetBar.LabelX()
        Me.Pb_Arable = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.DockContainerItem4 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.Global_GDP = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.DockContainerItem5 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer5 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.DockContainerItem6 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer6 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.Bar6 = New DevComponents.DotNetBar.Bar()
        Me.Chart_Economic = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.DockContainerItem7 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer7 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.DockContainerItem8 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer8 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.DockContainerItem9 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer9 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.DockContainerItem10 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer10 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart6 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Bar5 = New DevComponents.DotNetBar.Bar()
        Me.Bar7 = New DevComponents.DotNetBar.Bar()
        Me.Bar8 = New DevComponents.DotNetBar.Bar()
        Me.Bar9 = New DevComponents.DotNetBar.Bar()
        Me.Bar10 = New DevComponents.DotNetBar.Bar()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.Reg_Area = New DevComponents.DotNetBar.LabelX()
        Me.Reg_GDP = New DevComponents.DotNetBar.LabelX()
        Me.Reg_Literacy = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.Reg_Arable = New DevComponents.DotNetBar.LabelX()
        Me.Reg_Crops = New DevComponents.DotNetBar.LabelX()
        Me.Reg_Others = New DevComponents.DotNetBar.LabelX()
        Me.Reg_Agriculture = New DevComponents.DotNetBar.LabelX()
        Me.Reg_Industry = New DevComponents.DotNetBar.LabelX()
        Me.Reg_Services = New DevComponents.DotNetBar.LabelX()
        Me.DockSite9.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar1.SuspendLayout()
        Me.PanelDockContainer1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.PanelDockContainer2.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar3.SuspendLayout()
        Me.PanelDockContainer3.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.Input_DeathRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input_BirthRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input_Phones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input_GDP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input_Area, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDockContainer4.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        CType(Me.Input_Season, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockSite1.SuspendLayout()
        Me.PanelDockContainer5.SuspendLayout()
        Me.PanelDockContainer6.SuspendLayout()
        CType(Me.Bar6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar6.SuspendLayout()
        CType(Me.Chart_Economic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDockContainer7.SuspendLayout()
        Me.PanelDockContainer8.SuspendLayout()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDockContainer9.SuspendLayout()
        Me.PanelDockContainer10.SuspendLayout()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar5.SuspendLayout()
        CType(Me.Bar7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar7.SuspendLayout()
        CType(Me.Bar8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar8.SuspendLayout()
        CType(Me.Bar9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar9.SuspendLayout()
        CType(Me.Bar10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar10.SuspendLayout()
        Me.SuspendLayout()
        '
        'NavBar1
        '
        Me.NavBar1.AddingNewItem = False
        Me.NavBar1.AutomaticRefresh = False
        Me.NavBar1.BackColor = System.Drawing.Color.Transparent
        Me.NavBar1.DataSource = Nothing
        Me.NavBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.NavBar1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBar1.HelpForm = Nothing
        Me.NavBar1.Location = New System.Drawing.Point(0, 0)
        Me.NavBar1.Margin = New System.Windows.Forms.Padding(2)
        Me.NavBar1.Name = "NavBar1"
        Me.NavBar1.PropertyObject = Nothing
        Me.NavBar1.SelectedIndex = 0
        Me.NavBar1.SelectedItem = Nothing
        Me.NavBar1.Size = New System.Drawing.Size(1444, 41)
        Me.NavBar1.TabIndex = 0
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
        Me.DotNetBarManager1.FillDockSite = Me.DockSite9
        Me.DotNetBarManager1.LeftDockSite = Me.DockSite1
        Me.DotNetBarManager1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.DotNetBarManager1.ParentForm = Nothing
        Me.DotNetBarManager1.ParentUserControl = Me
        Me.DotNetBarManager1.RightDockSite = Me.DockSite2
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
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
        Me.DockSite4.Location = New System.Drawing.Point(0, 721)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(1444, 0)
        Me.DockSite4.TabIndex = 4
        Me.DockSite4.TabStop = False
        '
        'DockSite9
        '
        Me.DockSite9.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite9.Controls.Add(Me.Bar1)
        Me.DockSite9.Controls.Add(Me.Bar3)
        Me.DockSite9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DockSite9.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar1, 594, 278), New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar3, 594, 279)}, DevComponents.DotNetBar.eOrientation.Vertical)
        Me.DockSite9.Location = New System.Drawing.Point(375, 41)
        Me.DockSite9.Name = "DockSite9"
        Me.DockSite9.Size = New System.Drawing.Size(1069, 680)
        Me.DockSite9.TabIndex = 9
        Me.DockSite9.TabStop = False
        '
        'Bar1
        '
        Me.Bar1.AccessibleDescription = "DotNetBar Bar (Bar1)"
        Me.Bar1.AccessibleName = "DotNetBar Bar"
        Me.Bar1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Bar1.AlwaysDisplayDockTab = True
        Me.Bar1.CanCustomize = False
        Me.Bar1.CanDockBottom = False
        Me.Bar1.CanDockDocument = True
        Me.Bar1.CanDockLeft = False
        Me.Bar1.CanDockRight = False
        Me.Bar1.CanDockTop = False
        Me.Bar1.CanHide = True
        Me.Bar1.CanUndock = False
        Me.Bar1.Controls.Add(Me.PanelDockContainer1)
        Me.Bar1.Controls.Add(Me.PanelDockContainer2)
        Me.Bar1.DockTabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Far
        Me.Bar1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar1.IsMaximized = False
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem1, Me.DockContainerItem2})
        Me.Bar1.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.SelectedDockTab = 0
        Me.Bar1.Size = New System.Drawing.Size(1069, 337)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabNavigation = True
        Me.Bar1.TabStop = False
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer1.Controls.Add(Me.PanelEx1)
        Me.PanelDockContainer1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer1.Location = New System.Drawing.Point(3, 28)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Size = New System.Drawing.Size(1063, 306)
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx1.Controls.Add(Me.Input_Indicatif)
        Me.PanelEx1.Controls.Add(Me.L_Indicatif)
        Me.PanelEx1.Controls.Add(Me.Input_Region)
        Me.PanelEx1.Controls.Add(Me.L_Region)
        Me.PanelEx1.Controls.Add(Me.Input_Currency)
        Me.PanelEx1.Controls.Add(Me.L_Currency)
        Me.PanelEx1.Controls.Add(Me.Input_Capital)
        Me.PanelEx1.Controls.Add(Me.L_Capital)
        Me.PanelEx1.Controls.Add(Me.Input_Name)
        Me.PanelEx1.Controls.Add(Me.L_Name)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1063, 306)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        Me.PanelEx1.Text = " "
        '
        'Input_Indicatif
        '
        Me.Input_Indicatif.Border.Class = "TextBoxBorder"
        Me.Input_Indicatif.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Indicatif.Location = New System.Drawing.Point(98, 157)
        Me.Input_Indicatif.Name = "Input_Indicatif"
        Me.Input_Indicatif.PreventEnterBeep = True
        Me.Input_Indicatif.Size = New System.Drawing.Size(68, 23)
        Me.Input_Indicatif.TabIndex = 9
        '
        'L_Indicatif
        '
        Me.L_Indicatif.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Indicatif.Location = New System.Drawing.Point(17, 157)
        Me.L_Indicatif.Name = "L_Indicatif"
        Me.L_Indicatif.Size = New System.Drawing.Size(75, 23)
        Me.L_Indicatif.TabIndex = 8
        Me.L_Indicatif.Text = "Indicatif"
        '
        'Input_Region
        '
        Me.Input_Region.DisplayMember = "Text"
        Me.Input_Region.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Input_Region.FormattingEnabled = True
        Me.Input_Region.ItemHeight = 18
        Me.Input_Region.Location = New System.Drawing.Point(98, 127)
        Me.Input_Region.Name = "Input_Region"
        Me.Input_Region.Size = New System.Drawing.Size(317, 24)
        Me.Input_Region.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Input_Region.TabIndex = 7
        '
        'L_Region
        '
        Me.L_Region.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Region.Location = New System.Drawing.Point(17, 128)
        Me.L_Region.Name = "L_Region"
        Me.L_Region.Size = New System.Drawing.Size(75, 23)
        Me.L_Region.TabIndex = 6
        Me.L_Region.Text = "Region"
        '
        'Input_Currency
        '
        Me.Input_Currency.DisplayMember = "Text"
        Me.Input_Currency.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Input_Currency.FormattingEnabled = True
        Me.Input_Currency.ItemHeight = 18
        Me.Input_Currency.Location = New System.Drawing.Point(98, 77)
        Me.Input_Currency.Name = "Input_Currency"
        Me.Input_Currency.Size = New System.Drawing.Size(317, 24)
        Me.Input_Currency.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Input_Currency.TabIndex = 5
        '
        'L_Currency
        '
        Me.L_Currency.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Currency.Location = New System.Drawing.Point(17, 77)
        Me.L_Currency.Name = "L_Currency"
        Me.L_Currency.Size = New System.Drawing.Size(75, 23)
        Me.L_Currency.TabIndex = 4
        Me.L_Currency.Text = "Currency"
        '
        'Input_Capital
        '
        Me.Input_Capital.Border.Class = "TextBoxBorder"
        Me.Input_Capital.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Capital.Location = New System.Drawing.Point(98, 48)
        Me.Input_Capital.Name = "Input_Capital"
        Me.Input_Capital.PreventEnterBeep = True
        Me.Input_Capital.Size = New System.Drawing.Size(317, 23)
        Me.Input_Capital.TabIndex = 3
        '
        'L_Capital
        '
        Me.L_Capital.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Capital.Location = New System.Drawing.Point(17, 48)
        Me.L_Capital.Name = "L_Capital"
        Me.L_Capital.Size = New System.Drawing.Size(75, 23)
        Me.L_Capital.TabIndex = 2
        Me.L_Capital.Text = "Capital"
        '
        'Input_Name
        '
        Me.Input_Name.Border.Class = "TextBoxBorder"
        Me.Input_Name.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Name.Location = New System.Drawing.Point(98, 19)
        Me.Input_Name.Name = "Input_Name"
        Me.Input_Name.PreventEnterBeep = True
        Me.Input_Name.Size = New System.Drawing.Size(317, 23)
        Me.Input_Name.TabIndex = 1
        '
        'L_Name
        '
        Me.L_Name.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Name.Location = New System.Drawing.Point(17, 19)
        Me.L_Name.Name = "L_Name"
        Me.L_Name.Size = New System.Drawing.Size(75, 23)
        Me.L_Name.TabIndex = 0
        Me.L_Name.Text = "Name "
        '
        'DockContainerItem1
        '
        Me.DockContainerItem1.Control = Me.PanelDockContainer1
        Me.DockContainerItem1.Name = "DockContainerItem1"
        Me.DockContainerItem1.Text = "Info"
        '
        'PanelDockContainer2
        '
        Me.PanelDockContainer2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer2.Controls.Add(Me.PanelEx2)
        Me.PanelDockContainer2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer2.Location = New System.Drawing.Point(3, 28)
        Me.PanelDockContainer2.Name = "PanelDockContainer2"
        Me.PanelDockContainer2.Size = New System.Drawing.Size(1063, 306)
        Me.PanelDockContainer2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer2.Style.GradientAngle = 90
        Me.PanelDockContainer2.TabIndex = 5
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx2.Controls.Add(Me.Chart1)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1063, 306)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 0
        Me.PanelEx2.Text = " "
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(1063, 306)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'DockContainerItem2
        '
        Me.DockContainerItem2.Control = Me.PanelDockContainer2
        Me.DockContainerItem2.Name = "DockContainerItem2"
        Me.DockContainerItem2.Text = "Population"
        '
        'Bar3
        '
        Me.Bar3.AccessibleDescription = "DotNetBar Bar (Bar3)"
        Me.Bar3.AccessibleName = "DotNetBar Bar"
        Me.Bar3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Bar3.AlwaysDisplayDockTab = True
        Me.Bar3.CanDockBottom = False
        Me.Bar3.CanDockDocument = True
        Me.Bar3.CanDockLeft = False
        Me.Bar3.CanDockRight = False
        Me.Bar3.CanDockTop = False
        Me.Bar3.CanHide = True
        Me.Bar3.CanUndock = False
        Me.Bar3.Controls.Add(Me.PanelDockContainer4)
        Me.Bar3.Controls.Add(Me.PanelDockContainer3)
        Me.Bar3.DockTabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Far
        Me.Bar3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar3.IsMaximized = False
        Me.Bar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem3, Me.DockContainerItem4})
        Me.Bar3.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar3.Location = New System.Drawing.Point(0, 340)
        Me.Bar3.Name = "Bar3"
        Me.Bar3.SelectedDockTab = 1
        Me.Bar3.Size = New System.Drawing.Size(1069, 340)
        Me.Bar3.Stretch = True
        Me.Bar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar3.TabIndex = 2
        Me.Bar3.TabNavigation = True
        Me.Bar3.TabStop = False
        '
        'PanelDockContainer3
        '
        Me.PanelDockContainer3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer3.Controls.Add(Me.PanelEx3)
        Me.PanelDockContainer3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer3.Location = New System.Drawing.Point(3, 28)
        Me.PanelDockContainer3.Name = "PanelDockContainer3"
        Me.PanelDockContainer3.Size = New System.Drawing.Size(1063, 309)
        Me.PanelDockContainer3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer3.Style.GradientAngle = 90
        Me.PanelDockContainer3.TabIndex = 10
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx3.Controls.Add(Me.Reg_Literacy)
        Me.PanelEx3.Controls.Add(Me.Reg_GDP)
        Me.PanelEx3.Controls.Add(Me.Reg_Area)
        Me.PanelEx3.Controls.Add(Me.LabelX18)
        Me.PanelEx3.Controls.Add(Me.LabelX11)
        Me.PanelEx3.Controls.Add(Me.LabelX10)
        Me.PanelEx3.Controls.Add(Me.Global_GDP)
        Me.PanelEx3.Controls.Add(Me.LabelX7)
        Me.PanelEx3.Controls.Add(Me.Input_Sustanibility)
        Me.PanelEx3.Controls.Add(Me.LabelX5)
        Me.PanelEx3.Controls.Add(Me.Input_DeathRate)
        Me.PanelEx3.Controls.Add(Me.L_DeathRate)
        Me.PanelEx3.Controls.Add(Me.Input_BirthRate)
        Me.PanelEx3.Controls.Add(Me.L_BirthRate)
        Me.PanelEx3.Controls.Add(Me.LabelX2)
        Me.PanelEx3.Controls.Add(Me.Input_Phones)
        Me.PanelEx3.Controls.Add(Me.LabelX1)
        Me.PanelEx3.Controls.Add(Me.Output_Literacy)
        Me.PanelEx3.Controls.Add(Me.PB_Literacy)
        Me.PanelEx3.Controls.Add(Me.L_Literacy)
        Me.PanelEx3.Controls.Add(Me.Input_GDP)
        Me.PanelEx3.Controls.Add(Me.L_GDP)
        Me.PanelEx3.Controls.Add(Me.Input_Area)
        Me.PanelEx3.Controls.Add(Me.L_Area)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(1063, 309)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 4
        Me.PanelEx3.Text = " "
        '
        'Input_Sustanibility
        '
        Me.Input_Sustanibility.DisplayMember = "Text"
        Me.Input_Sustanibility.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Input_Sustanibility.FormattingEnabled = True
        Me.Input_Sustanibility.ItemHeight = 18
        Me.Input_Sustanibility.Location = New System.Drawing.Point(298, 213)
        Me.Input_Sustanibility.Name = "Input_Sustanibility"
        Me.Input_Sustanibility.Size = New System.Drawing.Size(171, 24)
        Me.Input_Sustanibility.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Input_Sustanibility.TabIndex = 16
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(298, 184)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(171, 23)
        Me.LabelX5.TabIndex = 15
        Me.LabelX5.Text = "Sustanibility : "
        '
        'Input_DeathRate
        '
        '
        '
        '
        Me.Input_DeathRate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.Input_DeathRate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_DeathRate.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Input_DeathRate.Increment = 1.0R
        Me.Input_DeathRate.Location = New System.Drawing.Point(98, 213)
        Me.Input_DeathRate.Name = "Input_DeathRate"
        Me.Input_DeathRate.ShowUpDown = True
        Me.Input_DeathRate.Size = New System.Drawing.Size(194, 23)
        Me.Input_DeathRate.TabIndex = 14
        '
        'L_DeathRate
        '
        Me.L_DeathRate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_DeathRate.Location = New System.Drawing.Point(13, 213)
        Me.L_DeathRate.Name = "L_DeathRate"
        Me.L_DeathRate.Size = New System.Drawing.Size(75, 23)
        Me.L_DeathRate.TabIndex = 13
        Me.L_DeathRate.Text = "DeathRate"
        '
        'Input_BirthRate
        '
        '
        '
        '
        Me.Input_BirthRate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.Input_BirthRate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_BirthRate.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Input_BirthRate.Increment = 1.0R
        Me.Input_BirthRate.Location = New System.Drawing.Point(98, 184)
        Me.Input_BirthRate.Name = "Input_BirthRate"
        Me.Input_BirthRate.ShowUpDown = True
        Me.Input_BirthRate.Size = New System.Drawing.Size(194, 23)
        Me.Input_BirthRate.TabIndex = 12
        '
        'L_BirthRate
        '
        Me.L_BirthRate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_BirthRate.Location = New System.Drawing.Point(13, 184)
        Me.L_BirthRate.Name = "L_BirthRate"
        Me.L_BirthRate.Size = New System.Drawing.Size(75, 23)
        Me.L_BirthRate.TabIndex = 11
        Me.L_BirthRate.Text = "BirthRate "
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(294, 95)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(75, 23)
        Me.LabelX2.TabIndex = 10
        Me.LabelX2.Text = "per person"
        '
        'Input_Phones
        '
        '
        '
        '
        Me.Input_Phones.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.Input_Phones.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Phones.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Input_Phones.Increment = 1.0R
        Me.Input_Phones.Location = New System.Drawing.Point(98, 95)
        Me.Input_Phones.Name = "Input_Phones"
        Me.Input_Phones.ShowUpDown = True
        Me.Input_Phones.Size = New System.Drawing.Size(194, 23)
        Me.Input_Phones.TabIndex = 9
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(17, 95)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 8
        Me.LabelX1.Text = "Phones"
        '
        'Output_Literacy
        '
        Me.Output_Literacy.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Literacy.Location = New System.Drawing.Point(294, 144)
        Me.Output_Literacy.Name = "Output_Literacy"
        Me.Output_Literacy.Size = New System.Drawing.Size(75, 23)
        Me.Output_Literacy.TabIndex = 7
        Me.Output_Literacy.Text = "0 %"
        '
        'PB_Literacy
        '
        Me.PB_Literacy.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PB_Literacy.Location = New System.Drawing.Point(98, 141)
        Me.PB_Literacy.Name = "PB_Literacy"
        Me.PB_Literacy.Size = New System.Drawing.Size(190, 26)
        Me.PB_Literacy.TabIndex = 6
        Me.PB_Literacy.Text = "ProgressBarX1"
        '
        'L_Literacy
        '
        Me.L_Literacy.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Literacy.Location = New System.Drawing.Point(13, 141)
        Me.L_Literacy.Name = "L_Literacy"
        Me.L_Literacy.Size = New System.Drawing.Size(75, 23)
        Me.L_Literacy.TabIndex = 5
        Me.L_Literacy.Text = "Literacy"
        '
        'Input_GDP
        '
        '
        '
        '
        Me.Input_GDP.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.Input_GDP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_GDP.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Input_GDP.Increment = 1.0R
        Me.Input_GDP.Location = New System.Drawing.Point(98, 66)
        Me.Input_GDP.Name = "Input_GDP"
        Me.Input_GDP.ShowUpDown = True
        Me.Input_GDP.Size = New System.Drawing.Size(194, 23)
        Me.Input_GDP.TabIndex = 4
        '
        'L_GDP
        '
        Me.L_GDP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_GDP.Location = New System.Drawing.Point(17, 66)
        Me.L_GDP.Name = "L_GDP"
        Me.L_GDP.Size = New System.Drawing.Size(75, 23)
        Me.L_GDP.TabIndex = 3
        Me.L_GDP.Text = "GDP"
        '
        'Input_Area
        '
        '
        '
        '
        Me.Input_Area.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.Input_Area.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Area.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Input_Area.Increment = 1.0R
        Me.Input_Area.Location = New System.Drawing.Point(98, 37)
        Me.Input_Area.Name = "Input_Area"
        Me.Input_Area.ShowUpDown = True
        Me.Input_Area.Size = New System.Drawing.Size(194, 23)
        Me.Input_Area.TabIndex = 2
        '
        'L_Area
        '
        Me.L_Area.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Area.Location = New System.Drawing.Point(17, 37)
        Me.L_Area.Name = "L_Area"
        Me.L_Area.Size = New System.Drawing.Size(75, 23)
        Me.L_Area.TabIndex = 1
        Me.L_Area.Text = "Area"
        '
        'DockContainerItem3
        '
        Me.DockContainerItem3.Control = Me.PanelDockContainer3
        Me.DockContainerItem3.Name = "DockContainerItem3"
        Me.DockContainerItem3.Text = "Geography"
        '
        'PanelDockContainer4
        '
        Me.PanelDockContainer4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer4.Controls.Add(Me.PanelEx4)
        Me.PanelDockContainer4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer4.Location = New System.Drawing.Point(3, 28)
        Me.PanelDockContainer4.Name = "PanelDockContainer4"
        Me.PanelDockContainer4.Size = New System.Drawing.Size(1063, 309)
        Me.PanelDockContainer4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer4.Style.GradientAngle = 90
        Me.PanelDockContainer4.TabIndex = 15
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx4.Controls.Add(Me.Reg_Services)
        Me.PanelEx4.Controls.Add(Me.Reg_Industry)
        Me.PanelEx4.Controls.Add(Me.Reg_Agriculture)
        Me.PanelEx4.Controls.Add(Me.Reg_Others)
        Me.PanelEx4.Controls.Add(Me.Reg_Crops)
        Me.PanelEx4.Controls.Add(Me.Reg_Arable)
        Me.PanelEx4.Controls.Add(Me.LabelX19)
        Me.PanelEx4.Controls.Add(Me.LabelX17)
        Me.PanelEx4.Controls.Add(Me.LabelX16)
        Me.PanelEx4.Controls.Add(Me.LabelX15)
        Me.PanelEx4.Controls.Add(Me.LabelX14)
        Me.PanelEx4.Controls.Add(Me.LabelX13)
        Me.PanelEx4.Controls.Add(Me.LabelX12)
        Me.PanelEx4.Controls.Add(Me.LabelX9)
        Me.PanelEx4.Controls.Add(Me.Input_Season)
        Me.PanelEx4.Controls.Add(Me.LabelX3)
        Me.PanelEx4.Controls.Add(Me.Output_Services)
        Me.PanelEx4.Controls.Add(Me.Pb_Services)
        Me.PanelEx4.Controls.Add(Me.L_Services)
        Me.PanelEx4.Controls.Add(Me.Output_Industry)
        Me.PanelEx4.Controls.Add(Me.Pb_Industry)
        Me.PanelEx4.Controls.Add(Me.L_Industry)
        Me.PanelEx4.Controls.Add(Me.Output_Agriculture)
        Me.PanelEx4.Controls.Add(Me.Pb_Agriculture)
        Me.PanelEx4.Controls.Add(Me.L_Agriculture)
        Me.PanelEx4.Controls.Add(Me.Output_Others)
        Me.PanelEx4.Controls.Add(Me.Pb_Others)
        Me.PanelEx4.Controls.Add(Me.LabelX8)
        Me.PanelEx4.Controls.Add(Me.Output_Crops)
        Me.PanelEx4.Controls.Add(Me.Pb_Crops)
        Me.PanelEx4.Controls.Add(Me.LabelX6)
        Me.PanelEx4.Controls.Add(Me.Output_Arable)
        Me.PanelEx4.Controls.Add(Me.Pb_Arable)
        Me.PanelEx4.Controls.Add(Me.LabelX4)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(1063, 309)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 8
        Me.PanelEx4.Text = " "
        '
        'Input_Season
        '
        '
        '
        '
        Me.Input_Season.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.Input_Season.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Season.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Input_Season.Increment = 1.0R
        Me.Input_Season.Location = New System.Drawing.Point(105, 231)
        Me.Input_Season.Name = "Input_Season"
        Me.Input_Season.ShowUpDown = True
        Me.Input_Season.Size = New System.Drawing.Size(74, 23)
        Me.Input_Season.TabIndex = 27
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(24, 231)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(75, 23)
        Me.LabelX3.TabIndex = 26
        Me.LabelX3.Text = "Seasons : "
        '
        'Output_Services
        '
        Me.Output_Services.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Services.Location = New System.Drawing.Point(305, 202)
        Me.Output_Services.Name = "Output_Services"
        Me.Output_Services.Size = New System.Drawing.Size(75, 23)
        Me.Output_Services.TabIndex = 25
        Me.Output_Services.Text = "0 %"
        '
        'Pb_Services
        '
        Me.Pb_Services.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Pb_Services.Location = New System.Drawing.Point(105, 199)
        Me.Pb_Services.Name = "Pb_Services"
        Me.Pb_Services.Size = New System.Drawing.Size(194, 26)
        Me.Pb_Services.TabIndex = 24
        Me.Pb_Services.Text = "ProgressBarX2"
        '
        'L_Services
        '
        Me.L_Services.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Services.Location = New System.Drawing.Point(24, 199)
        Me.L_Services.Name = "L_Services"
        Me.L_Services.Size = New System.Drawing.Size(75, 23)
        Me.L_Services.TabIndex = 23
        Me.L_Services.Text = "Services"
        '
        'Output_Industry
        '
        Me.Output_Industry.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Industry.Location = New System.Drawing.Point(305, 173)
        Me.Output_Industry.Name = "Output_Industry"
        Me.Output_Industry.Size = New System.Drawing.Size(75, 23)
        Me.Output_Industry.TabIndex = 22
        Me.Output_Industry.Text = "0 %"
        '
        'Pb_Industry
        '
        Me.Pb_Industry.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Pb_Industry.Location = New System.Drawing.Point(105, 170)
        Me.Pb_Industry.Name = "Pb_Industry"
        Me.Pb_Industry.Size = New System.Drawing.Size(194, 26)
        Me.Pb_Industry.TabIndex = 21
        Me.Pb_Industry.Text = "ProgressBarX2"
        '
        'L_Industry
        '
        Me.L_Industry.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Industry.Location = New System.Drawing.Point(24, 170)
        Me.L_Industry.Name = "L_Industry"
        Me.L_Industry.Size = New System.Drawing.Size(75, 23)
        Me.L_Industry.TabIndex = 20
        Me.L_Industry.Text = "Industry"
        '
        'Output_Agriculture
        '
        Me.Output_Agriculture.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Agriculture.Location = New System.Drawing.Point(305, 144)
        Me.Output_Agriculture.Name = "Output_Agriculture"
        Me.Output_Agriculture.Size = New System.Drawing.Size(75, 23)
        Me.Output_Agriculture.TabIndex = 19
        Me.Output_Agriculture.Text = "0 %"
        '
        'Pb_Agriculture
        '
        Me.Pb_Agriculture.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Pb_Agriculture.Location = New System.Drawing.Point(105, 141)
        Me.Pb_Agriculture.Name = "Pb_Agriculture"
        Me.Pb_Agriculture.Size = New System.Drawing.Size(194, 26)
        Me.Pb_Agriculture.TabIndex = 18
        Me.Pb_Agriculture.Text = "ProgressBarX2"
        '
        'L_Agriculture
        '
        Me.L_Agriculture.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.L_Agriculture.Location = New System.Drawing.Point(24, 141)
        Me.L_Agriculture.Name = "L_Agriculture"
        Me.L_Agriculture.Size = New System.Drawing.Size(75, 23)
        Me.L_Agriculture.TabIndex = 17
        Me.L_Agriculture.Text = "Agriculture"
        '
        'Output_Others
        '
        Me.Output_Others.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Others.Location = New System.Drawing.Point(305, 101)
        Me.Output_Others.Name = "Output_Others"
        Me.Output_Others.Size = New System.Drawing.Size(75, 23)
        Me.Output_Others.TabIndex = 16
        Me.Output_Others.Text = "0 %"
        '
        'Pb_Others
        '
        Me.Pb_Others.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Pb_Others.Location = New System.Drawing.Point(105, 98)
        Me.Pb_Others.Name = "Pb_Others"
        Me.Pb_Others.Size = New System.Drawing.Size(194, 26)
        Me.Pb_Others.TabIndex = 15
        Me.Pb_Others.Text = "ProgressBarX4"
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(24, 98)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(75, 23)
        Me.LabelX8.TabIndex = 14
        Me.LabelX8.Text = "Others"
        '
        'Output_Crops
        '
        Me.Output_Crops.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Crops.Location = New System.Drawing.Point(305, 69)
        Me.Output_Crops.Name = "Output_Crops"
        Me.Output_Crops.Size = New System.Drawing.Size(75, 23)
        Me.Output_Crops.TabIndex = 13
        Me.Output_Crops.Text = "0 %"
        '
        'Pb_Crops
        '
        Me.Pb_Crops.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Pb_Crops.Location = New System.Drawing.Point(105, 66)
        Me.Pb_Crops.Name = "Pb_Crops"
        Me.Pb_Crops.Size = New System.Drawing.Size(194, 26)
        Me.Pb_Crops.TabIndex = 12
        Me.Pb_Crops.Text = "ProgressBarX3"
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(24, 66)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(75, 23)
        Me.LabelX6.TabIndex = 11
        Me.LabelX6.Text = "Crops"
        '
        'Output_Arable
        '
        Me.Output_Arable.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Arable.Location = New System.Drawing.Point(305, 37)
        Me.Output_Arable.Name = "Output_Arable"
        Me.Output_Arable.Size = New System.Drawing.Size(75, 23)
        Me.Output_Arable.TabIndex = 10
        Me.Output_Arable.Text = "0 %"
        '
        'Pb_Arable
        '
        Me.Pb_Arable.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Pb_Arable.Location = New System.Drawing.Point(105, 34)
        Me.Pb_Arable.Name = "Pb_Arable"
        Me.Pb_Arable.Size = New System.Drawing.Size(194, 26)
        Me.Pb_Arable.TabIndex = 9
        Me.Pb_Arable.Text = "ProgressBarX2"
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(24, 34)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(75, 23)
        Me.LabelX4.TabIndex = 8
        Me.LabelX4.Text = "Arable"
        '
        'DockContainerItem4
        '
        Me.DockContainerItem4.Control = Me.PanelDockContainer4
        Me.DockContainerItem4.Name = "DockContainerItem4"
        Me.DockContainerItem4.Text = "Production"
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Controls.Add(Me.Bar6)
        Me.DockSite1.Controls.Add(Me.Bar5)
        Me.DockSite1.Controls.Add(Me.Bar7)
        Me.DockSite1.Controls.Add(Me.Bar8)
        Me.DockSite1.Controls.Add(Me.Bar9)
        Me.DockSite1.Controls.Add(Me.Bar10)
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar9, 202, 300), New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar6, 202, 199), New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar10, 202, 199)}, DevComponents.DotNetBar.eOrientation.Vertical), New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar5, 151, 300), New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar7, 151, 199), New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar8, 151, 199)}, DevComponents.DotNetBar.eOrientation.Vertical)}, DevComponents.DotNetBar.eOrientation.Horizontal)
        Me.DockSite1.Location = New System.Drawing.Point(0, 41)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(375, 680)
        Me.DockSite1.TabIndex = 1
        Me.DockSite1.TabStop = False
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite2.Location = New System.Drawing.Point(1444, 41)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 680)
        Me.DockSite2.TabIndex = 2
        Me.DockSite2.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 721)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(1444, 0)
        Me.DockSite8.TabIndex = 8
        Me.DockSite8.TabStop = False
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 721)
        Me.DockSite5.TabIndex = 5
        Me.DockSite5.TabStop = False
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(1444, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 721)
        Me.DockSite6.TabIndex = 6
        Me.DockSite6.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(1444, 0)
        Me.DockSite7.TabIndex = 7
        Me.DockSite7.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(1444, 0)
        Me.DockSite3.TabIndex = 3
        Me.DockSite3.TabStop = False
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(350, 5)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(119, 23)
        Me.LabelX7.TabIndex = 17
        Me.LabelX7.Text = "<font color=""#1F497D""><b>Global Average</b></font>"
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(402, 3)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(119, 23)
        Me.LabelX9.TabIndex = 28
        Me.LabelX9.Text = "<font color=""#1F497D""><b>Global Average</b></font>"
        '
        'Global_GDP
        '
        Me.Global_GDP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Global_GDP.FontBold = True
        Me.Global_GDP.ForeColor = System.Drawing.Color.SteelBlue
        Me.Global_GDP.Location = New System.Drawing.Point(411, 34)
        Me.Global_GDP.Name = "Global_GDP"
        Me.Global_GDP.Size = New System.Drawing.Size(75, 23)
        Me.Global_GDP.TabIndex = 18
        Me.Global_GDP.Text = "9'759"
        '
        'LabelX10
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.FontBold = True
        Me.LabelX10.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX10.Location = New System.Drawing.Point(411, 69)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(75, 23)
        Me.LabelX10.TabIndex = 19
        Me.LabelX10.Text = "231"
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.FontBold = True
        Me.LabelX11.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX11.Location = New System.Drawing.Point(411, 141)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(75, 23)
        Me.LabelX11.TabIndex = 20
        Me.LabelX11.Text = "83 %"
        '
        'LabelX12
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.FontBold = True
        Me.LabelX12.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX12.Location = New System.Drawing.Point(402, 34)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(75, 23)
        Me.LabelX12.TabIndex = 29
        Me.LabelX12.Text = "14%"
        '
        'LabelX13
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.FontBold = True
        Me.LabelX13.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX13.Location = New System.Drawing.Point(402, 66)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(75, 23)
        Me.LabelX13.TabIndex = 30
        Me.LabelX13.Text = "5%"
        '
        'LabelX14
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.FontBold = True
        Me.LabelX14.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX14.Location = New System.Drawing.Point(402, 98)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(75, 23)
        Me.LabelX14.TabIndex = 31
        Me.LabelX14.Text = "82%"
        '
        'LabelX15
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.FontBold = True
        Me.LabelX15.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX15.Location = New System.Drawing.Point(402, 141)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(75, 23)
        Me.LabelX15.TabIndex = 32
        Me.LabelX15.Text = "15%"
        '
        'LabelX16
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.FontBold = True
        Me.LabelX16.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX16.Location = New System.Drawing.Point(402, 170)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(75, 23)
        Me.LabelX16.TabIndex = 33
        Me.LabelX16.Text = "29%"
        '
        'LabelX17
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.FontBold = True
        Me.LabelX17.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX17.Location = New System.Drawing.Point(402, 199)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(75, 23)
        Me.LabelX17.TabIndex = 34
        Me.LabelX17.Text = "56%"
        '
        'DockContainerItem5
        '
        Me.DockContainerItem5.Control = Me.PanelDockContainer5
        Me.DockContainerItem5.Name = "DockContainerItem5"
        Me.DockContainerItem5.Text = "GDP"
        '
        'PanelDockContainer5
        '
        Me.PanelDockContainer5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer5.Controls.Add(Me.Chart_Economic)
        Me.PanelDockContainer5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer5.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer5.Name = "PanelDockContainer5"
        Me.PanelDockContainer5.Size = New System.Drawing.Size(196, 166)
        Me.PanelDockContainer5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer5.Style.GradientAngle = 90
        Me.PanelDockContainer5.TabIndex = 0
        '
        'DockContainerItem6
        '
        Me.DockContainerItem6.Control = Me.PanelDockContainer6
        Me.DockContainerItem6.Name = "DockContainerItem6"
        Me.DockContainerItem6.Text = "Intellectual"
        '
        'PanelDockContainer6
        '
        Me.PanelDockContainer6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer6.Controls.Add(Me.Chart2)
        Me.PanelDockContainer6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer6.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer6.Name = "PanelDockContainer6"
        Me.PanelDockContainer6.Size = New System.Drawing.Size(196, 263)
        Me.PanelDockContainer6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer6.Style.GradientAngle = 90
        Me.PanelDockContainer6.TabIndex = 5
        '
        'Bar6
        '
        Me.Bar6.AccessibleDescription = "DockContainerItem5 (Bar6)"
        Me.Bar6.AccessibleName = "DockContainerItem5"
        Me.Bar6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Bar6.AutoHide = True
        Me.Bar6.AutoSyncBarCaption = True
        Me.Bar6.CloseSingleTab = True
        Me.Bar6.Controls.Add(Me.PanelDockContainer5)
        Me.Bar6.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar6.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.Bar6.IsMaximized = False
        Me.Bar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem5})
        Me.Bar6.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar6.Location = New System.Drawing.Point(0, 292)
        Me.Bar6.Name = "Bar6"
        Me.Bar6.Size = New System.Drawing.Size(202, 192)
        Me.Bar6.Stretch = True
        Me.Bar6.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar6.TabIndex = 1
        Me.Bar6.TabStop = False
        Me.Bar6.Text = "GDP"
        '
        'Chart_Economic
        '
        Me.Chart_Economic.BackColor = System.Drawing.Color.Silver
        ChartArea2.Name = "ChartArea1"
        Me.Chart_Economic.ChartAreas.Add(ChartArea2)
        Me.Chart_Economic.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.Name = "Legend1"
        Me.Chart_Economic.Legends.Add(Legend2)
        Me.Chart_Economic.Location = New System.Drawing.Point(0, 0)
        Me.Chart_Economic.Name = "Chart_Economic"
        Me.Chart_Economic.Size = New System.Drawing.Size(196, 166)
        Me.Chart_Economic.TabIndex = 1
        Me.Chart_Economic.Text = "Chart1"
        '
        'Chart2
        '
        Me.Chart2.BackColor = System.Drawing.Color.Silver
        ChartArea3.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea3)
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend3.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend3)
        Me.Chart2.Location = New System.Drawing.Point(0, 0)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(196, 263)
        Me.Chart2.TabIndex = 2
        Me.Chart2.Text = "Chart2"
        '
        'DockContainerItem7
        '
        Me.DockContainerItem7.Control = Me.PanelDockContainer7
        Me.DockContainerItem7.Name = "DockContainerItem7"
        Me.DockContainerItem7.Text = "Survival"
        '
        'PanelDockContainer7
        '
        Me.PanelDockContainer7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer7.Controls.Add(Me.Chart3)
        Me.PanelDockContainer7.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer7.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer7.Name = "PanelDockContainer7"
        Me.PanelDockContainer7.Size = New System.Drawing.Size(196, 167)
        Me.PanelDockContainer7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer7.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer7.Style.GradientAngle = 90
        Me.PanelDockContainer7.TabIndex = 0
        '
        'DockContainerItem8
        '
        Me.DockContainerItem8.Control = Me.PanelDockContainer8
        Me.DockContainerItem8.Name = "DockContainerItem8"
        Me.DockContainerItem8.Text = "Agriculture"
        '
        'PanelDockContainer8
        '
        Me.PanelDockContainer8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer8.Controls.Add(Me.Chart4)
        Me.PanelDockContainer8.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer8.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer8.Name = "PanelDockContainer8"
        Me.PanelDockContainer8.Size = New System.Drawing.Size(161, 263)
        Me.PanelDockContainer8.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer8.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer8.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer8.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer8.Style.GradientAngle = 90
        Me.PanelDockContainer8.TabIndex = 5
        '
        'Chart3
        '
        Me.Chart3.BackColor = System.Drawing.Color.Silver
        ChartArea4.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea4)
        Me.Chart3.Dock = System.Windows.Forms.DockStyle.Fill
        Legend4.Name = "Legend1"
        Me.Chart3.Legends.Add(Legend4)
        Me.Chart3.Location = New System.Drawing.Point(0, 0)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Size = New System.Drawing.Size(196, 167)
        Me.Chart3.TabIndex = 3
        Me.Chart3.Text = "Chart3"
        '
        'DockContainerItem9
        '
        Me.DockContainerItem9.Control = Me.PanelDockContainer9
        Me.DockContainerItem9.Name = "DockContainerItem9"
        Me.DockContainerItem9.Text = "Industry"
        '
        'PanelDockContainer9
        '
        Me.PanelDockContainer9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer9.Controls.Add(Me.Chart5)
        Me.PanelDockContainer9.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer9.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer9.Name = "PanelDockContainer9"
        Me.PanelDockContainer9.Size = New System.Drawing.Size(161, 166)
        Me.PanelDockContainer9.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer9.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer9.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer9.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer9.Style.GradientAngle = 90
        Me.PanelDockContainer9.TabIndex = 9
        '
        'DockContainerItem10
        '
        Me.DockContainerItem10.Control = Me.PanelDockContainer10
        Me.DockContainerItem10.Name = "DockContainerItem10"
        Me.DockContainerItem10.Text = "Services"
        '
        'PanelDockContainer10
        '
        Me.PanelDockContainer10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelDockContainer10.Controls.Add(Me.Chart6)
        Me.PanelDockContainer10.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer10.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer10.Name = "PanelDockContainer10"
        Me.PanelDockContainer10.Size = New System.Drawing.Size(161, 167)
        Me.PanelDockContainer10.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer10.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer10.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorderDockedFocused
        Me.PanelDockContainer10.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer10.Style.GradientAngle = 90
        Me.PanelDockContainer10.TabIndex = 13
        '
        'Chart4
        '
        Me.Chart4.BackColor = System.Drawing.Color.Silver
        ChartArea5.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea5)
        Me.Chart4.Dock = System.Windows.Forms.DockStyle.Fill
        Legend5.Name = "Legend1"
        Me.Chart4.Legends.Add(Legend5)
        Me.Chart4.Location = New System.Drawing.Point(0, 0)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.Size = New System.Drawing.Size(161, 263)
        Me.Chart4.TabIndex = 4
        Me.Chart4.Text = "Chart4"
        '
        'Chart5
        '
        Me.Chart5.BackColor = System.Drawing.Color.Silver
        ChartArea6.Name = "ChartArea1"
        Me.Chart5.ChartAreas.Add(ChartArea6)
        Me.Chart5.Dock = System.Windows.Forms.DockStyle.Fill
        Legend6.Name = "Legend1"
        Me.Chart5.Legends.Add(Legend6)
        Me.Chart5.Location = New System.Drawing.Point(0, 0)
        Me.Chart5.Name = "Chart5"
        Me.Chart5.Size = New System.Drawing.Size(161, 166)
        Me.Chart5.TabIndex = 5
        Me.Chart5.Text = "Chart5"
        '
        'Chart6
        '
        Me.Chart6.BackColor = System.Drawing.Color.Silver
        ChartArea7.Name = "ChartArea1"
        Me.Chart6.ChartAreas.Add(ChartArea7)
        Me.Chart6.Dock = System.Windows.Forms.DockStyle.Fill
        Legend7.Name = "Legend1"
        Me.Chart6.Legends.Add(Legend7)
        Me.Chart6.Location = New System.Drawing.Point(0, 0)
        Me.Chart6.Name = "Chart6"
        Me.Chart6.Size = New System.Drawing.Size(161, 167)
        Me.Chart6.TabIndex = 5
        Me.Chart6.Text = "Chart6"
        '
        'Bar5
        '
        Me.Bar5.AccessibleDescription = "Agriculture (Bar5)"
        Me.Bar5.AccessibleName = "Agriculture"
        Me.Bar5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Bar5.AutoSyncBarCaption = True
        Me.Bar5.CloseSingleTab = True
        Me.Bar5.Controls.Add(Me.PanelDockContainer8)
        Me.Bar5.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar5.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.Bar5.IsMaximized = False
        Me.Bar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem8})
        Me.Bar5.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar5.Location = New System.Drawing.Point(205, 0)
        Me.Bar5.Name = "Bar5"
        Me.Bar5.Size = New System.Drawing.Size(167, 289)
        Me.Bar5.Stretch = True
        Me.Bar5.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar5.TabIndex = 2
        Me.Bar5.TabStop = False
        Me.Bar5.Text = "Agriculture"
        '
        'Bar7
        '
        Me.Bar7.AccessibleDescription = "Industry (Bar7)"
        Me.Bar7.AccessibleName = "Industry"
        Me.Bar7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Bar7.AutoSyncBarCaption = True
        Me.Bar7.CloseSingleTab = True
        Me.Bar7.Controls.Add(Me.PanelDockContainer9)
        Me.Bar7.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar7.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.Bar7.IsMaximized = False
        Me.Bar7.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem9})
        Me.Bar7.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar7.Location = New System.Drawing.Point(205, 292)
        Me.Bar7.Name = "Bar7"
        Me.Bar7.Size = New System.Drawing.Size(167, 192)
        Me.Bar7.Stretch = True
        Me.Bar7.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar7.TabIndex = 3
        Me.Bar7.TabStop = False
        Me.Bar7.Text = "Industry"
        '
        'Bar8
        '
        Me.Bar8.AccessibleDescription = "Services (Bar8)"
        Me.Bar8.AccessibleName = "Services"
        Me.Bar8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Bar8.AutoSyncBarCaption = True
        Me.Bar8.CloseSingleTab = True
        Me.Bar8.Controls.Add(Me.PanelDockContainer10)
        Me.Bar8.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar8.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.Bar8.IsMaximized = False
        Me.Bar8.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem10})
        Me.Bar8.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar8.Location = New System.Drawing.Point(205, 487)
        Me.Bar8.Name = "Bar8"
        Me.Bar8.Size = New System.Drawing.Size(167, 193)
        Me.Bar8.Stretch = True
        Me.Bar8.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar8.TabIndex = 4
        Me.Bar8.TabStop = False
        Me.Bar8.Text = "Services"
        '
        'Bar9
        '
        Me.Bar9.AccessibleDescription = "Intellectual (Bar9)"
        Me.Bar9.AccessibleName = "Intellectual"
        Me.Bar9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Bar9.AutoSyncBarCaption = True
        Me.Bar9.CloseSingleTab = True
        Me.Bar9.Controls.Add(Me.PanelDockContainer6)
        Me.Bar9.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar9.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.Bar9.IsMaximized = False
        Me.Bar9.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem6})
        Me.Bar9.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar9.Location = New System.Drawing.Point(0, 0)
        Me.Bar9.Name = "Bar9"
        Me.Bar9.Size = New System.Drawing.Size(202, 289)
        Me.Bar9.Stretch = True
        Me.Bar9.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar9.TabIndex = 5
        Me.Bar9.TabStop = False
        Me.Bar9.Text = "Intellectual"
        '
        'Bar10
        '
        Me.Bar10.AccessibleDescription = "Survival (Bar10)"
        Me.Bar10.AccessibleName = "Survival"
        Me.Bar10.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Bar10.AutoSyncBarCaption = True
        Me.Bar10.CloseSingleTab = True
        Me.Bar10.Controls.Add(Me.PanelDockContainer7)
        Me.Bar10.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar10.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.Bar10.IsMaximized = False
        Me.Bar10.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem7})
        Me.Bar10.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar10.Location = New System.Drawing.Point(0, 487)
        Me.Bar10.Name = "Bar10"
        Me.Bar10.Size = New System.Drawing.Size(202, 193)
        Me.Bar10.Stretch = True
        Me.Bar10.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar10.TabIndex = 6
        Me.Bar10.TabStop = False
        Me.Bar10.Text = "Survival"
        '
        'LabelX18
        '
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Location = New System.Drawing.Point(515, 5)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(119, 23)
        Me.LabelX18.TabIndex = 21
        Me.LabelX18.Text = "<font color=""#1F497D""><b>Region Average</b></font>"
        '
        'Reg_Area
        '
        Me.Reg_Area.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_Area.FontBold = True
        Me.Reg_Area.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_Area.Location = New System.Drawing.Point(526, 34)
        Me.Reg_Area.Name = "Reg_Area"
        Me.Reg_Area.Size = New System.Drawing.Size(75, 23)
        Me.Reg_Area.TabIndex = 22
        Me.Reg_Area.Text = "0"
        '
        'Reg_GDP
        '
        Me.Reg_GDP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_GDP.FontBold = True
        Me.Reg_GDP.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_GDP.Location = New System.Drawing.Point(526, 66)
        Me.Reg_GDP.Name = "Reg_GDP"
        Me.Reg_GDP.Size = New System.Drawing.Size(75, 23)
        Me.Reg_GDP.TabIndex = 23
        Me.Reg_GDP.Text = "0"
        '
        'Reg_Literacy
        '
        Me.Reg_Literacy.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_Literacy.FontBold = True
        Me.Reg_Literacy.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_Literacy.Location = New System.Drawing.Point(526, 141)
        Me.Reg_Literacy.Name = "Reg_Literacy"
        Me.Reg_Literacy.Size = New System.Drawing.Size(75, 23)
        Me.Reg_Literacy.TabIndex = 24
        Me.Reg_Literacy.Text = "0"
        '
        'LabelX19
        '
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Location = New System.Drawing.Point(541, 3)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(119, 23)
        Me.LabelX19.TabIndex = 35
        Me.LabelX19.Text = "<font color=""#1F497D""><b>Region Average</b></font>"
        '
        'Reg_Arable
        '
        Me.Reg_Arable.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_Arable.FontBold = True
        Me.Reg_Arable.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_Arable.Location = New System.Drawing.Point(541, 37)
        Me.Reg_Arable.Name = "Reg_Arable"
        Me.Reg_Arable.Size = New System.Drawing.Size(75, 23)
        Me.Reg_Arable.TabIndex = 36
        Me.Reg_Arable.Text = "0%"
        '
        'Reg_Crops
        '
        Me.Reg_Crops.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_Crops.FontBold = True
        Me.Reg_Crops.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_Crops.Location = New System.Drawing.Point(541, 66)
        Me.Reg_Crops.Name = "Reg_Crops"
        Me.Reg_Crops.Size = New System.Drawing.Size(75, 23)
        Me.Reg_Crops.TabIndex = 37
        Me.Reg_Crops.Text = "0%"
        '
        'Reg_Others
        '
        Me.Reg_Others.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_Others.FontBold = True
        Me.Reg_Others.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_Others.Location = New System.Drawing.Point(541, 95)
        Me.Reg_Others.Name = "Reg_Others"
        Me.Reg_Others.Size = New System.Drawing.Size(75, 23)
        Me.Reg_Others.TabIndex = 38
        Me.Reg_Others.Text = "0%"
        '
        'Reg_Agriculture
        '
        Me.Reg_Agriculture.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_Agriculture.FontBold = True
        Me.Reg_Agriculture.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_Agriculture.Location = New System.Drawing.Point(541, 141)
        Me.Reg_Agriculture.Name = "Reg_Agriculture"
        Me.Reg_Agriculture.Size = New System.Drawing.Size(75, 23)
        Me.Reg_Agriculture.TabIndex = 39
        Me.Reg_Agriculture.Text = "0%"
        '
        'Reg_Industry
        '
        Me.Reg_Industry.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_Industry.FontBold = True
        Me.Reg_Industry.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_Industry.Location = New System.Drawing.Point(541, 170)
        Me.Reg_Industry.Name = "Reg_Industry"
        Me.Reg_Industry.Size = New System.Drawing.Size(75, 23)
        Me.Reg_Industry.TabIndex = 40
        Me.Reg_Industry.Text = "0%"
        '
        'Reg_Services
        '
        Me.Reg_Services.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Reg_Services.FontBold = True
        Me.Reg_Services.ForeColor = System.Drawing.Color.SteelBlue
        Me.Reg_Services.Location = New System.Drawing.Point(541, 199)
        Me.Reg_Services.Name = "Reg_Services"
        Me.Reg_Services.Size = New System.Drawing.Size(75, 23)
        Me.Reg_Services.TabIndex = 41
        Me.Reg_Services.Text = "0%"
        '
        'Country_Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.DockSite9)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.NavBar1)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Country_Viewer"
        Me.Size = New System.Drawing.Size(1444, 721)
        Me.DockSite9.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar1.ResumeLayout(False)
        Me.PanelDockContainer1.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelDockContainer2.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar3.ResumeLayout(False)
        Me.PanelDockContainer3.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.Input_DeathRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input_BirthRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input_Phones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input_GDP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input_Area, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDockContainer4.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.Input_Season, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockSite1.ResumeLayout(False)
        Me.PanelDockContainer5.ResumeLayout(False)
        Me.PanelDockContainer6.ResumeLayout(False)
        CType(Me.Bar6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar6.ResumeLayout(False)
        CType(Me.Chart_Economic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDockContainer7.ResumeLayout(False)
        Me.PanelDockContainer8.ResumeLayout(False)
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDockContainer9.ResumeLayout(False)
        Me.PanelDockContainer10.ResumeLayout(False)
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar5.ResumeLayout(False)
        CType(Me.Bar7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar7.ResumeLayout(False)
        CType(Me.Bar8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar8.ResumeLayout(False)
        CType(Me.Bar9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar9.ResumeLayout(False)
        CType(Me.Bar10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar10.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
