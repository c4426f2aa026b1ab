<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NavBarItem
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NavBarItem))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.IL_32 = New System.Windows.Forms.ImageList(Me.components)
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_64 = New System.Windows.Forms.ImageList(Me.components)
        Me.BW_Initialisor = New System.ComponentModel.BackgroundWorker()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.Btn_Info = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Refresh = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Help = New DevComponents.DotNetBar.ButtonItem()
        Me.L_Seperator_Info = New DevComponents.DotNetBar.LabelItem()
        Me.Btn_First = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Back = New DevComponents.DotNetBar.ButtonItem()
        Me.L_Seperator_Index_In = New DevComponents.DotNetBar.LabelItem()
        Me.L_Index = New DevComponents.DotNetBar.LabelItem()
        Me.Input_Index = New DevComponents.DotNetBar.TextBoxItem()
        Me.L_Over = New DevComponents.DotNetBar.LabelItem()
        Me.Total_Item = New DevComponents.DotNetBar.LabelItem()
        Me.L_Seperator_Index_Out = New DevComponents.DotNetBar.LabelItem()
        Me.Btn_Next = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Last = New DevComponents.DotNetBar.ButtonItem()
        Me.L_Seperator_Add = New DevComponents.DotNetBar.LabelItem()
        Me.Btn_Add = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Save = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Delete = New DevComponents.DotNetBar.ButtonItem()
        Me.L_Seperator_Current = New DevComponents.DotNetBar.LabelItem()
        Me.L_Current = New DevComponents.DotNetBar.LabelItem()
        Me.Input_Data = New DevComponents.DotNetBar.ComboBoxItem()
        Me.L_Sperator_Situation = New DevComponents.DotNetBar.LabelItem()
        Me.Input_NewMode = New DevComponents.DotNetBar.SwitchButtonItem()
        Me.PanelEx1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx1.Controls.Add(Me.Bar1)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1099, 41)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.SteelBlue
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.Black
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        Me.PanelEx1.Text = " "
        '
        'IL_32
        '
        Me.IL_32.ImageStream = CType(resources.GetObject("IL_32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_32.TransparentColor = System.Drawing.Color.Transparent
        Me.IL_32.Images.SetKeyName(0, "add.png")
        Me.IL_32.Images.SetKeyName(1, "diskette.png")
        Me.IL_32.Images.SetKeyName(2, "fast_forward.png")
        Me.IL_32.Images.SetKeyName(3, "first.png")
        Me.IL_32.Images.SetKeyName(4, "help.png")
        Me.IL_32.Images.SetKeyName(5, "info.png")
        Me.IL_32.Images.SetKeyName(6, "last.png")
        Me.IL_32.Images.SetKeyName(7, "recycle_bin.png")
        Me.IL_32.Images.SetKeyName(8, "refresh.png")
        Me.IL_32.Images.SetKeyName(9, "rewind.png")
        '
        'IL
        '
        Me.IL.ImageStream = CType(resources.GetObject("IL.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        Me.IL.Images.SetKeyName(0, "add.png")
        Me.IL.Images.SetKeyName(1, "diskette.png")
        Me.IL.Images.SetKeyName(2, "fast_forward.png")
        Me.IL.Images.SetKeyName(3, "first.png")
        Me.IL.Images.SetKeyName(4, "help.png")
        Me.IL.Images.SetKeyName(5, "info.png")
        Me.IL.Images.SetKeyName(6, "last.png")
        Me.IL.Images.SetKeyName(7, "recycle_bin.png")
        Me.IL.Images.SetKeyName(8, "refresh.png")
        Me.IL.Images.SetKeyName(9, "rewind.png")
        '
        'IL_64
        '
        Me.IL_64.ImageStream = CType(resources.GetObject("IL_64.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_64.TransparentColor = System.Drawing.Color.Transparent
        Me.IL_64.Images.SetKeyName(0, "add.png")
        Me.IL_64.Images.SetKeyName(1, "diskette.png")
        Me.IL_64.Images.SetKeyName(2, "fast_forward.png")
        Me.IL_64.Images.SetKeyName(3, "first.png")
        Me.IL_64.Images.SetKeyName(4, "help.png")
        Me.IL_64.Images.SetKeyName(5, "info.png")
        Me.IL_64.Images.SetKeyName(6, "last.png")
        Me.IL_64.Images.SetKeyName(7, "recycle_bin.png")
        Me.IL_64.Images.SetKeyName(8, "refresh.png")
        Me.IL_64.Images.SetKeyName(9, "rewind.png")
        '
        'BW_Initialisor
        '
        Me.BW_Initialisor.WorkerReportsProgress = True
        Me.BW_Initialisor.WorkerSupportsCancellation = True
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.BackColor = System.Drawing.Color.Transparent
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Images = Me.IL_32
        Me.Bar1.IsMaximized = False
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Btn_Info, Me.Btn_Refresh, Me.Btn_Help, Me.L_Seperator_Info, Me.Btn_First, Me.Btn_Back, Me.L_Seperator_Index_In, Me.L_Index, Me.Input_Index, Me.L_Over, Me.Total_Item, Me.L_Seperator_Index_Out, Me.Btn_Next, Me.Btn_Last, Me.L_Seperator_Add, Me.Btn_Add, Me.Btn_Save, Me.Btn_Delete, Me.L_Seperator_Current, Me.L_Current, Me.Input_Data, Me.L_Sperator_Situation, Me.Input_NewMode})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(1099, 41)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'Btn_Info
        '
        Me.Btn_Info.ImageIndex = 5
        Me.Btn_Info.Name = "Btn_Info"
        '
        'Btn_Refresh
        '
        Me.Btn_Refresh.ImageIndex = 8
        Me.Btn_Refresh.Name = "Btn_Refresh"
        Me.Btn_Refresh.Text = " "
        '
        'Btn_Help
        '
        Me.Btn_Help.ImageIndex = 4
        Me.Btn_Help.Name = "Btn_Help"
        '
        'L_Seperator_Info
        '
        Me.L_Seperator_Info.ForeColor = System.Drawing.Color.White
        Me.L_Seperator_Info.Name = "L_Seperator_Info"
        Me.L_Seperator_Info.Text = "|"
        '
        'Btn_First
        '
        Me.Btn_First.ImageIndex = 3
        Me.Btn_First.Name = "Btn_First"
        '
        'Btn_Back
        '
        Me.Btn_Back.ImageIndex = 9
        Me.Btn_Back.Name = "Btn_Back"
        '
        'L_Seperator_Index_In
        '
        Me.L_Seperator_Index_In.ForeColor = System.Drawing.Color.White
        Me.L_Seperator_Index_In.Name = "L_Seperator_Index_In"
        Me.L_Seperator_Index_In.Text = "|"
        '
        'L_Index
        '
        Me.L_Index.ForeColor = System.Drawing.Color.White
        Me.L_Index.Name = "L_Index"
        Me.L_Index.Text = "Index"
        '
        'Input_Index
        '
        Me.Input_Index.Name = "Input_Index"
        Me.Input_Index.Text = "0"
        Me.Input_Index.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Input_Index.TextBoxWidth = 50
        Me.Input_Index.WatermarkColor = System.Drawing.SystemColors.GrayText
        '
        'L_Over
        '
        Me.L_Over.ForeColor = System.Drawing.Color.White
        Me.L_Over.Name = "L_Over"
        Me.L_Over.Text = "Sur "
        '
        'Total_Item
        '
        Me.Total_Item.ForeColor = System.Drawing.Color.White
        Me.Total_Item.Name = "Total_Item"
        Me.Total_Item.Text = "0"
        '
        'L_Seperator_Index_Out
        '
        Me.L_Seperator_Index_Out.ForeColor = System.Drawing.Color.White
        Me.L_Seperator_Index_Out.Name = "L_Seperator_Index_Out"
        Me.L_Seperator_Index_Out.Text = "|"
        '
        'Btn_Next
        '
        Me.Btn_Next.ImageIndex = 2
        Me.Btn_Next.Name = "Btn_Next"
        '
        'Btn_Last
        '
        Me.Btn_Last.ImageIndex = 6
        Me.Btn_Last.Name = "Btn_Last"
        '
        'L_Seperator_Add
        '
        Me.L_Seperator_Add.ForeColor = System.Drawing.Color.White
        Me.L_Seperator_Add.Name = "L_Seperator_Add"
        Me.L_Seperator_Add.Text = "|"
        '
        'Btn_Add
        '
        Me.Btn_Add.ImageIndex = 0
        Me.Btn_Add.Name = "Btn_Add"
        '
        'Btn_Save
        '
        Me.Btn_Save.ImageIndex = 1
        Me.Btn_Save.Name = "Btn_Save"
        '
        'Btn_Delete
        '
        Me.Btn_Delete.ImageIndex = 7
        Me.Btn_Delete.Name = "Btn_Delete"
        '
        'L_Seperator_Current
        '
        Me.L_Seperator_Current.ForeColor = System.Drawing.Color.White
        Me.L_Seperator_Current.Name = "L_Seperator_Current"
        Me.L_Seperator_Current.Text = "|"
        '
        'L_Current
        '
        Me.L_Current.ForeColor = System.Drawing.Color.White
        Me.L_Current.Name = "L_Current"
        Me.L_Current.Text = "Current"
        '
        'Input_Data
        '
        Me.Input_Data.ComboWidth = 250
        Me.Input_Data.DropDownHeight = 106
        Me.Input_Data.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.Input_Data.DropDownWidth = 355
        Me.Input_Data.ItemHeight = 18
        Me.Input_Data.Name = "Input_Data"
        '
        'L_Sperator_Situation
        '
        Me.L_Sperator_Situation.ForeColor = System.Drawing.Color.White
        Me.L_Sperator_Situation.Name = "L_Sperator_Situation"
        Me.L_Sperator_Situation.Text = "|"
        '
        'Input_NewMode
        '
        Me.Input_NewMode.Name = "Input_NewMode"
        Me.Input_NewMode.OffText = "Save"
        Me.Input_NewMode.OnText = "Add"
        Me.Input_NewMode.Text = "Situation"
        Me.Input_NewMode.TextColor = System.Drawing.Color.White
        '
        'NavBarItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "NavBarItem"
        Me.Size = New System.Drawing.Size(1099, 41)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents IL_32 As System.Windows.Forms.ImageList
    Public WithEvents Btn_Info As DevComponents.DotNetBar.ButtonItem
    Public WithEvents Btn_Refresh As DevComponents.DotNetBar.ButtonItem
    Public WithEvents Btn_Help As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents L_Seperator_Info As DevComponents.DotNetBar.LabelItem
    Public WithEvents Btn_First As DevComponents.DotNetBar.ButtonItem
    Public WithEvents Btn_Back As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents L_Seperator_Index_In As DevComponents.DotNetBar.LabelItem
    Friend WithEvents L_Index As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Input_Index As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents L_Over As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Total_Item As DevComponents.DotNetBar.LabelItem
    Friend WithEvents L_Seperator_Index_Out As DevComponents.DotNetBar.LabelItem
    Public WithEvents Btn_Next As DevComponents.DotNetBar.ButtonItem
    Public WithEvents Btn_Last As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents L_Seperator_Add As DevComponents.DotNetBar.LabelItem
    Public WithEvents Btn_Add As DevComponents.DotNetBar.ButtonItem
    Public WithEvents Btn_Save As DevComponents.DotNetBar.ButtonItem
    Public WithEvents Btn_Delete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents L_Seperator_Current As DevComponents.DotNetBar.LabelItem
    Friend WithEvents L_Current As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Input_Data As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents L_Sperator_Situation As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Input_NewMode As DevComponents.DotNetBar.SwitchButtonItem
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents IL_64 As System.Windows.Forms.ImageList
    Public WithEvents BW_Initialisor As System.ComponentModel.BackgroundWorker

End Class
