<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CoutryViewer
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Country_Viewer1 = New Country_Viewer()
        Me.SuspendLayout()
        '
        'Country_Viewer1
        '
        Me.Country_Viewer1.BackColor = System.Drawing.Color.Transparent
        Me.Country_Viewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Country_Viewer1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Country_Viewer1.Location = New System.Drawing.Point(0, 0)
        Me.Country_Viewer1.Margin = New System.Windows.Forms.Padding(4)
        Me.Country_Viewer1.Name = "Country_Viewer1"
        Me.Country_Viewer1.Size = New System.Drawing.Size(1096, 512)
        Me.Country_Viewer1.TabIndex = 0
        '
        'CoutryViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1096, 512)
        Me.Controls.Add(Me.Country_Viewer1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "CoutryViewer"
        Me.Text = "CoutryViewer"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Country_Viewer1 As Country_Viewer
End Class
