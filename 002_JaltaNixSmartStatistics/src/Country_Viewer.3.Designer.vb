Partial Class Country_Viewer
    Inherits System.Windows.Forms.UserControl

End Class
