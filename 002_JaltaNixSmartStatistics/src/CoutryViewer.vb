Partial Public Class CoutryViewer

    ''' <summary>
    ''' Builds the form, whose only child is a Country_Viewer filling it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
