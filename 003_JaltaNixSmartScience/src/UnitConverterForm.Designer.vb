<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnitConverterForm
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Input_Decimals = New DevComponents.Editors.IntegerInput()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Output_Value = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Output_Display = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.Output_Scale = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Input_Display = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.Input_Value = New DevComponents.Editors.DoubleInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.Input_Scale = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Input_Type = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx1.SuspendLayout()
        CType(Me.Input_Decimals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Input_Value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.Input_Decimals)
        Me.PanelEx1.Controls.Add(Me.LabelX6)
        Me.PanelEx1.Controls.Add(Me.GroupBox2)
        Me.PanelEx1.Controls.Add(Me.GroupBox1)
        Me.PanelEx1.Controls.Add(Me.Input_Type)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(710, 157)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.SteelBlue
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.DodgerBlue
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 4
        Me.PanelEx1.Text = " "
        '
        'Input_Decimals
        '
        '
        '
        '
        Me.Input_Decimals.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.Input_Decimals.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Decimals.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Input_Decimals.Location = New System.Drawing.Point(600, 4)
        Me.Input_Decimals.MaxValue = 15
        Me.Input_Decimals.MinValue = 0
        Me.Input_Decimals.Name = "Input_Decimals"
        Me.Input_Decimals.ShowUpDown = True
        Me.Input_Decimals.Size = New System.Drawing.Size(96, 23)
        Me.Input_Decimals.TabIndex = 6
        Me.Input_Decimals.Value = 10
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.ForeColor = System.Drawing.Color.White
        Me.LabelX6.Location = New System.Drawing.Point(519, 4)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(75, 23)
        Me.LabelX6.TabIndex = 5
        Me.LabelX6.Text = "Decimals : "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Output_Display)
        Me.GroupBox2.Controls.Add(Me.LabelX3)
        Me.GroupBox2.Controls.Add(Me.Output_Value)
        Me.GroupBox2.Controls.Add(Me.Output_Scale)
        Me.GroupBox2.Controls.Add(Me.LabelX8)
        Me.GroupBox2.Controls.Add(Me.LabelX5)
        Me.GroupBox2.Location = New System.Drawing.Point(359, 33)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(337, 116)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Box OUT"
        '
        'Output_Value
        '
        '
        '
        '
        Me.Output_Value.Border.Class = "TextBoxBorder"
        Me.Output_Value.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Value.Location = New System.Drawing.Point(95, 53)
        Me.Output_Value.Name = "Output_Value"
        Me.Output_Value.PreventEnterBeep = True
        Me.Output_Value.Size = New System.Drawing.Size(227, 23)
        Me.Output_Value.TabIndex = 10
        '
        'Output_Display
        '
        '
        '
        '
        Me.Output_Display.Border.Class = "TextBoxBorder"
        Me.Output_Display.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Output_Display.Location = New System.Drawing.Point(94, 81)
        Me.Output_Display.Name = "Output_Display"
        Me.Output_Display.PreventEnterBeep = True
        Me.Output_Display.Size = New System.Drawing.Size(228, 23)
        Me.Output_Display.TabIndex = 9
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ForeColor = System.Drawing.Color.White
        Me.LabelX8.Location = New System.Drawing.Point(13, 81)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(75, 23)
        Me.LabelX8.TabIndex = 8
        Me.LabelX8.Text = "Display"
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ForeColor = System.Drawing.Color.White
        Me.LabelX5.Location = New System.Drawing.Point(14, 52)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(75, 23)
        Me.LabelX5.TabIndex = 6
        Me.LabelX5.Text = "Value"
        '
        'Output_Scale
        '
        Me.Output_Scale.DisplayMember = "Text"
        Me.Output_Scale.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Output_Scale.FormattingEnabled = True
        Me.Output_Scale.ItemHeight = 18
        Me.Output_Scale.Location = New System.Drawing.Point(95, 23)
        Me.Output_Scale.Name = "Output_Scale"
        Me.Output_Scale.Size = New System.Drawing.Size(227, 24)
        Me.Output_Scale.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Output_Scale.TabIndex = 4
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.White
        Me.LabelX3.Location = New System.Drawing.Point(14, 23)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(75, 23)
        Me.LabelX3.TabIndex = 3
        Me.LabelX3.Text = "Scale"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Input_Display)
        Me.GroupBox1.Controls.Add(Me.LabelX7)
        Me.GroupBox1.Controls.Add(Me.Input_Value)
        Me.GroupBox1.Controls.Add(Me.LabelX4)
        Me.GroupBox1.Controls.Add(Me.Input_Scale)
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(337, 116)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Box IN"
        '
        'Input_Display
        '
        '
        '
        '
        Me.Input_Display.Border.Class = "TextBoxBorder"
        Me.Input_Display.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Display.Location = New System.Drawing.Point(88, 82)
        Me.Input_Display.Name = "Input_Display"
        Me.Input_Display.PreventEnterBeep = True
        Me.Input_Display.Size = New System.Drawing.Size(227, 23)
        Me.Input_Display.TabIndex = 7
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.Color.White
        Me.LabelX7.Location = New System.Drawing.Point(7, 81)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(75, 23)
        Me.LabelX7.TabIndex = 6
        Me.LabelX7.Text = "Display"
        '
        'Input_Value
        '
        '
        '
        '
        Me.Input_Value.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.Input_Value.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Input_Value.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Input_Value.Increment = 1.0R
        Me.Input_Value.Location = New System.Drawing.Point(88, 53)
        Me.Input_Value.Name = "Input_Value"
        Me.Input_Value.ShowUpDown = True
        Me.Input_Value.Size = New System.Drawing.Size(227, 23)
        Me.Input_Value.TabIndex = 5
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.White
        Me.LabelX4.Location = New System.Drawing.Point(6, 53)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(75, 23)
        Me.LabelX4.TabIndex = 4
        Me.LabelX4.Text = "Value"
        '
        'Input_Scale
        '
        Me.Input_Scale.DisplayMember = "Text"
        Me.Input_Scale.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Input_Scale.FormattingEnabled = True
        Me.Input_Scale.ItemHeight = 18
        Me.Input_Scale.Location = New System.Drawing.Point(88, 23)
        Me.Input_Scale.Name = "Input_Scale"
        Me.Input_Scale.Size = New System.Drawing.Size(227, 24)
        Me.Input_Scale.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Input_Scale.TabIndex = 3
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.White
        Me.LabelX2.Location = New System.Drawing.Point(6, 22)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(75, 23)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Scale"
        '
        'Input_Type
        '
        Me.Input_Type.DisplayMember = "Text"
        Me.Input_Type.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Input_Type.FormattingEnabled = True
        Me.Input_Type.ItemHeight = 18
        Me.Input_Type.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6, Me.ComboItem7, Me.ComboItem8, Me.ComboItem9, Me.ComboItem10, Me.ComboItem11, Me.ComboItem12, Me.ComboItem13, Me.ComboItem14})
        Me.Input_Type.Location = New System.Drawing.Point(268, 3)
        Me.Input_Type.Name = "Input_Type"
        Me.Input_Type.Size = New System.Drawing.Size(234, 24)
        Me.Input_Type.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Input_Type.TabIndex = 1
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "Area"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "Data Transfer Rate"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "Digital Storage"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "Energy"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "Frequency"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "Fuel Economy"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "Length"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "Mass"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "Planet Angle"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "Pressure"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "Speed"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "Temperature"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "Time"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "Volume"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.White
        Me.LabelX1.Location = New System.Drawing.Point(187, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Choose : "
        '
        'UnitConverterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "UnitConverterForm"
        Me.Size = New System.Drawing.Size(710, 157)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.Input_Decimals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Input_Value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Output_Scale As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Input_Value As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Input_Scale As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Input_Type As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Input_Decimals As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Output_Display As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Input_Display As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Output_Value As DevComponents.DotNetBar.Controls.TextBoxX

End Class
