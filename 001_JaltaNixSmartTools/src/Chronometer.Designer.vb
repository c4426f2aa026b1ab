<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Chronometer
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
        Me.components = New System.ComponentModel.Container()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.S_SS = New DevComponents.DotNetBar.LabelX()
        Me.S_MN = New DevComponents.DotNetBar.LabelX()
        Me.S_HH = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Btn_Pause = New DevComponents.DotNetBar.ButtonX()
        Me.Btn_Start = New DevComponents.DotNetBar.ButtonX()
        Me.Btn_Reset = New DevComponents.DotNetBar.ButtonX()
        Me.E_MS = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.E_SS = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.E_MN = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.E_HH = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.Controls.Add(Me.S_SS)
        Me.PanelEx2.Controls.Add(Me.S_MN)
        Me.PanelEx2.Controls.Add(Me.S_HH)
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.Controls.Add(Me.Btn_Pause)
        Me.PanelEx2.Controls.Add(Me.Btn_Start)
        Me.PanelEx2.Controls.Add(Me.Btn_Reset)
        Me.PanelEx2.Controls.Add(Me.E_MS)
        Me.PanelEx2.Controls.Add(Me.LabelX7)
        Me.PanelEx2.Controls.Add(Me.E_SS)
        Me.PanelEx2.Controls.Add(Me.LabelX5)
        Me.PanelEx2.Controls.Add(Me.E_MN)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.Controls.Add(Me.E_HH)
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(330, 89)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.Navy
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.SteelBlue
        Me.PanelEx2.Style.Border = CType(1, DevComponents.DotNetBar.eBorderType)
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = CType(53, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 8
        Me.PanelEx2.Text = " "
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.White
        Me.LabelX4.Location = New System.Drawing.Point(267, 61)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(60, 23)
        Me.LabelX4.TabIndex = 18
        Me.LabelX4.Text = "000"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'S_SS
        '
        Me.S_SS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.S_SS.ForeColor = System.Drawing.Color.White
        Me.S_SS.Location = New System.Drawing.Point(215, 61)
        Me.S_SS.Name = "S_SS"
        Me.S_SS.Size = New System.Drawing.Size(46, 23)
        Me.S_SS.TabIndex = 17
        Me.S_SS.Text = "00"
        Me.S_SS.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'S_MN
        '
        Me.S_MN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.S_MN.ForeColor = System.Drawing.Color.White
        Me.S_MN.Location = New System.Drawing.Point(171, 61)
        Me.S_MN.Name = "S_MN"
        Me.S_MN.Size = New System.Drawing.Size(38, 23)
        Me.S_MN.TabIndex = 16
        Me.S_MN.Text = "00"
        Me.S_MN.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'S_HH
        '
        Me.S_HH.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.S_HH.ForeColor = System.Drawing.Color.White
        Me.S_HH.Location = New System.Drawing.Point(127, 61)
        Me.S_HH.Name = "S_HH"
        Me.S_HH.Size = New System.Drawing.Size(38, 23)
        Me.S_HH.TabIndex = 15
        Me.S_HH.Text = "00"
        Me.S_HH.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.White
        Me.LabelX2.Location = New System.Drawing.Point(3, 61)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(105, 23)
        Me.LabelX2.TabIndex = 14
        Me.LabelX2.Text = "Start Time :"
        '
        'Btn_Pause
        '
        Me.Btn_Pause.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Btn_Pause.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.Btn_Pause.Location = New System.Drawing.Point(47, 32)
        Me.Btn_Pause.Name = "Btn_Pause"
        Me.Btn_Pause.Size = New System.Drawing.Size(48, 23)
        Me.Btn_Pause.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Btn_Pause.Symbol = "57396"
        Me.Btn_Pause.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.Btn_Pause.TabIndex = 13
        '
        'Btn_Start
        '
        Me.Btn_Start.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Btn_Start.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.Btn_Start.Location = New System.Drawing.Point(3, 32)
        Me.Btn_Start.Name = "Btn_Start"
        Me.Btn_Start.Size = New System.Drawing.Size(38, 23)
        Me.Btn_Start.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Btn_Start.Symbol = "57399"
        Me.Btn_Start.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.Btn_Start.TabIndex = 12
        '
        'Btn_Reset
        '
        Me.Btn_Reset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Btn_Reset.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.Btn_Reset.Location = New System.Drawing.Point(3, 3)
        Me.Btn_Reset.Name = "Btn_Reset"
        Me.Btn_Reset.Size = New System.Drawing.Size(38, 23)
        Me.Btn_Reset.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Btn_Reset.Symbol = "57384"
        Me.Btn_Reset.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.Btn_Reset.TabIndex = 11
        '
        'E_MS
        '
        Me.E_MS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.E_MS.ForeColor = System.Drawing.Color.White
        Me.E_MS.Location = New System.Drawing.Point(267, 32)
        Me.E_MS.Name = "E_MS"
        Me.E_MS.Size = New System.Drawing.Size(60, 23)
        Me.E_MS.TabIndex = 10
        Me.E_MS.Text = "000"
        Me.E_MS.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.Color.White
        Me.LabelX7.Location = New System.Drawing.Point(267, 3)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(60, 23)
        Me.LabelX7.TabIndex = 9
        Me.LabelX7.Text = "Milliseconds"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'E_SS
        '
        Me.E_SS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.E_SS.ForeColor = System.Drawing.Color.White
        Me.E_SS.Location = New System.Drawing.Point(215, 32)
        Me.E_SS.Name = "E_SS"
        Me.E_SS.Size = New System.Drawing.Size(46, 23)
        Me.E_SS.TabIndex = 8
        Me.E_SS.Text = "00"
        Me.E_SS.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ForeColor = System.Drawing.Color.White
        Me.LabelX5.Location = New System.Drawing.Point(215, 3)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(46, 23)
        Me.LabelX5.TabIndex = 7
        Me.LabelX5.Text = "Seconds"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'E_MN
        '
        Me.E_MN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.E_MN.ForeColor = System.Drawing.Color.White
        Me.E_MN.Location = New System.Drawing.Point(171, 32)
        Me.E_MN.Name = "E_MN"
        Me.E_MN.Size = New System.Drawing.Size(38, 23)
        Me.E_MN.TabIndex = 6
        Me.E_MN.Text = "00"
        Me.E_MN.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.White
        Me.LabelX3.Location = New System.Drawing.Point(171, 3)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(38, 23)
        Me.LabelX3.TabIndex = 5
        Me.LabelX3.Text = "Minutes"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'E_HH
        '
        Me.E_HH.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.E_HH.ForeColor = System.Drawing.Color.White
        Me.E_HH.Location = New System.Drawing.Point(127, 32)
        Me.E_HH.Name = "E_HH"
        Me.E_HH.Size = New System.Drawing.Size(38, 23)
        Me.E_HH.TabIndex = 4
        Me.E_HH.Text = "00"
        Me.E_HH.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.White
        Me.LabelX1.Location = New System.Drawing.Point(127, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(38, 23)
        Me.LabelX1.TabIndex = 3
        Me.LabelX1.Text = "Hours"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'Chronometer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.PanelEx2)
        Me.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Chronometer"
        Me.Size = New System.Drawing.Size(330, 89)
        Me.PanelEx2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents S_SS As DevComponents.DotNetBar.LabelX
    Friend WithEvents S_MN As DevComponents.DotNetBar.LabelX
    Friend WithEvents S_HH As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Btn_Pause As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Start As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Reset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents E_MS As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents E_SS As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents E_MN As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents E_HH As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
