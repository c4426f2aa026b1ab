Imports System.Reflection

''' <summary>
''' What the tests of the screens share.
''' </summary>
Public Module Designer
    ''' <summary>
    ''' A designer's Friend or Private WithEvents field of a control, reached through its property.
    ''' </summary>
    Public Function Part(Of T)(Owner As Object, Name As String) As T
        Return CType(Owner.GetType().GetProperty(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Owner), T)
    End Function

    ''' <summary>
    ''' Lets the screen's timers and messages run for a while.
    ''' </summary>
    Public Sub Wait(Milliseconds As Integer)
        Dim Until = Now.AddMilliseconds(Milliseconds)
        Do While Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>
    ''' Runs Action and clicks away each message box that it shows; returns how many there were.
    ''' </summary>
    Public Function Dismissing(Action As Action) As Integer
        Dim Shown As Integer = 0
        Using Clicker As New Timer With {.Interval = 50}
            AddHandler Clicker.Tick, Sub()
                                         For Each Box In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.GetType().Name = "MessageBoxForm").ToList()
                                             Shown += 1
                                             Box.Close()
                                         Next
                                     End Sub
            Clicker.Start()
            Action()
        End Using
        Return Shown
    End Function
End Module
