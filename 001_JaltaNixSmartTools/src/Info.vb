Imports DevComponents.DotNetBar

Public Module Info

    Public Enum PanelStyle
        Square
        Rounded
        Diagonal
    End Enum

    Public Enum SizeView
        Icon_24
        Icon_32
        Icon_64
    End Enum

    ''' <summary>
    ''' Builds a new form and, when Obj is not Nothing, fills it with a docked property grid showing
    ''' Obj; otherwise the form stays empty. It is shown without blocking, and the returned form
    ''' lets the caller close it.
    ''' </summary>
    Public Function Display(ByVal Obj As Object) As DevComponents.DotNetBar.Office2007Form

        Dim F As New DevComponents.DotNetBar.Office2007Form

        If Not IsNothing(Obj) Then
            Dim P As New DevComponents.DotNetBar.AdvPropertyGrid With {.Dock = DockStyle.Fill}
            F.Controls.Add(P)
            P.SelectedObject = Obj
        End If
        F.Show()

        Return F
    End Function
End Module
