Imports DevComponents.DotNetBar
Imports JaltaNix.SmartTools

' NavBar and NavBarItem share their member names, so the helpers take either through late binding.
Public Class NavBarTests
    ' A user only clicks a button that is enabled.
    Private Shared Sub Click(Button As ButtonItem)
        ' Drives the navigation bars, the chronometer and the Info viewer through their buttons as
        ' a user would. The tests then read back the selected record, the First/Back/Next/Last
        ' enabled states, the shown times and the displayed object. Before most of its checks,
        ' NavBarItem is filled by a background refresh whose completion is awaited on the test
        ' thread. The chronometer is hosted in a shown form, and its buttons and labels are found
        ' by name.
        Assert.True(Button.Enabled)
        Button.RaiseClick()
    End Sub

    Private Shared Function States(Bar As Object) As Boolean()
        ' The order is First, Back, Next, Last, matching the expected arrays in the tests.
        Return {Bar.Btn_First.Enabled, Bar.Btn_Back.Enabled, Bar.Btn_Next.Enabled, Bar.Btn_Last.Enabled}
    End Function

    Private Shared Function Total(Bar As Control) As String
        Return Part(Of LabelItem)(Bar, "Total_Item").Text
    End Function

    <Fact>
    Public Sub NavBarButtonsMoveThroughTheSource()
        Using Bar As New NavBar With {.DataSource = New List(Of Object) From {"a", "b", "c", "d"}}
            Assert.Equal("3", Total(Bar))
            Click(Bar.Btn_Next)
            Assert.Equal("b", Bar.SelectedItem)
            ' One step in from the first record, every move button is on.
            Assert.Equal({True, True, True, True}, States(Bar))
            ' The last-record test compares with Count, which the index never reaches: Next and Last stay on.
            Click(Bar.Btn_Last)
            Assert.Equal("d", Bar.SelectedItem)
            Assert.Equal({True, True, True, True}, States(Bar))
            Click(Bar.Btn_Back)
            Assert.Equal("c", Bar.SelectedItem)
            Click(Bar.Btn_First)
            Assert.Equal("a", Bar.SelectedItem)
            ' On the first record only Next and Last stay enabled.
            Assert.Equal({False, False, True, True}, States(Bar))
        End Using
    End Sub

    <Fact>
    Public Sub NavBarNextOnTheLastRecordWrapsToTheFirst()
        Using Bar As New NavBar With {.DataSource = New List(Of Object) From {"a", "b", "c"}}
            Click(Bar.Btn_Last)
            ' With three items, Next from index 2 returns to index 0, and the states match the
            ' first record.
            Click(Bar.Btn_Next)
            Assert.Equal("a", Bar.SelectedItem)
            Assert.Equal(0, Bar.SelectedIndex)
            Assert.Equal({False, False, True, True}, States(Bar))
        End Using
    End Sub

    <Fact>
    Public Sub NavBarWithOneRecordDisablesTheNavigation()
        Using Bar As New NavBar With {.DataSource = New List(Of Object) From {"only"}}
            Click(Bar.Btn_First)
            Assert.Equal("only", Bar.SelectedItem)
            ' A single record turns all four buttons off, even after clicking First.
            Assert.Equal({False, False, False, False}, States(Bar))
        End Using
    End Sub

    ' NavBarItem sets its combo's index on every move, so its combo is filled first, as a program does, by Refresh.
    ' The worker hands each item to the bar's window thread, and its completion comes there too, after the bar's own
    ' handler: the messages are let through until then.
    Private Shared Sub Refresh(Bar As NavBarItem)
        Dim Done As Boolean = False
        ' Hooked before the click so that a fast completion is not missed.
        AddHandler Bar.BW_Initialisor.RunWorkerCompleted, Sub() Done = True
        ' Gives the bar a window handle before the worker starts handing items to its thread.
        Bar.CreateControl()
        Click(Bar.Btn_Refresh)
        Dim Until = Now.AddSeconds(10)
        Do Until Done OrElse Now > Until
            Wait(10)
        Loop
        Assert.True(Done)
    End Sub

    <Fact>
    Public Sub NavBarItemButtonsMoveThroughTheSource()
        Using Bar As New NavBarItem With {.DataSource = New List(Of Object) From {"a", "b", "c", "d"}}
            Refresh(Bar)
            Assert.Equal("4", Total(Bar))
            Assert.Equal("a", Bar.SelectedItem)
            Assert.Equal({False, False, True, True}, States(Bar))
            Click(Bar.Btn_Next)
            Assert.Equal("b", Bar.SelectedItem)
            Assert.Equal({True, True, True, True}, States(Bar))
            Click(Bar.Btn_Last)
            Assert.Equal("d", Bar.SelectedItem)
            ' Unlike NavBar, NavBarItem turns Next and Last off on the last record.
            Assert.Equal({True, True, False, False}, States(Bar))
            Click(Bar.Btn_Back)
            Assert.Equal("c", Bar.SelectedItem)
            Click(Bar.Btn_First)
            Assert.Equal("a", Bar.SelectedItem)
            Assert.Equal({False, False, True, True}, States(Bar))
        End Using
    End Sub

    <Fact>
    Public Sub NavBarItemMovesBeforeARefresh()
        Using Bar As New NavBarItem With {.DataSource = New List(Of Object) From {"a", "b", "c"}}
            ' Without Refresh the combo is empty, yet moves still go through the data source.
            Click(Bar.Btn_Next)
            Assert.Equal("b", Bar.SelectedItem)
            Click(Bar.Btn_Last)
            Assert.Equal("c", Bar.SelectedItem)
        End Using
    End Sub

    ' Closing the help window disposes it; Help shows one again.
    <Fact>
    Public Sub HelpOpensAgainAfterItIsClosed()
        ' Both types are held as Object so that the same late-bound calls work on either.
        For Each Bar As Object In {New NavBar, New NavBarItem}
            Bar.HelpForm = New Form
            Bar.Btn_Help.RaiseClick()
            Bar.HelpForm.Close()
            Bar.Btn_Help.RaiseClick()
            ' HelpForm is read again, so this passes only if the bar now holds a visible form
            ' rather than the disposed one.
            Assert.True(Bar.HelpForm.Visible)
            Bar.HelpForm.Close()
            ' The bars are not in a Using block, so each is disposed here.
            Bar.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub NavBarItemWithOneRecordDisablesTheNavigation()
        Using Bar As New NavBarItem With {.DataSource = New List(Of Object) From {"only"}}
            Refresh(Bar)
            Assert.Equal("only", Bar.SelectedItem)
            Assert.Equal({False, False, False, False}, States(Bar))
        End Using
    End Sub
End Class

Public Class ChronometerTests
    Private Shared Sub Click(Chrono As Chronometer, Name As String)
        ' Find searches nested controls, and Single requires exactly one match for the name.
        CType(Chrono.Controls.Find(Name, True).Single(), Button).PerformClick()
    End Sub

    Private Shared Function Shown(Chrono As Chronometer, Name As String) As String
        Return Chrono.Controls.Find(Name, True).Single().Text
    End Function

    <Fact>
    Public Sub StartRunsTheClockAndPauseStopsIt()
        Using Host As New Form, Chrono As New Chronometer
            Host.Controls.Add(Chrono)
            Host.Show()
            Click(Chrono, "Btn_Start")
            ' A second Start while running, never paused, changes nothing.
            Click(Chrono, "Btn_Start")
            Assert.True(Chrono.HasStarted)
            ' The start time shows as two-digit hours, minutes and seconds across three labels.
            Assert.Equal(Chrono.StartTime.Hours.ToString("00") & Chrono.StartTime.Minutes.ToString("00") & Chrono.StartTime.Seconds.ToString("00"),
                         Shown(Chrono, "S_HH") & Shown(Chrono, "S_MN") & Shown(Chrono, "S_SS"))
            Wait(100)
            ' The wide upper bound tolerates a slow run after the 100 ms wait.
            Assert.InRange(Chrono.ElapsedTime.TotalSeconds, 0.05, 60)
            Assert.Equal(Chrono.ElapsedTime.Milliseconds.ToString("000"), Shown(Chrono, "E_MS"))
            Click(Chrono, "Btn_Pause")
            Dim Paused = Chrono.ElapsedTime
            Wait(100)
            ' While paused, elapsed time does not move.
            Assert.Equal(Paused, Chrono.ElapsedTime)
            Host.Close()
        End Using
    End Sub

    <Fact>
    Public Sub StartAfterPauseLeavesThePauseOut()
        Using Host As New Form, Chrono As New Chronometer
            Host.Controls.Add(Chrono)
            Host.Show()
            Click(Chrono, "Btn_Start")
            Click(Chrono, "Btn_Pause")
            ' Thread.Sleep blocks the thread, so the pause is measured by the clock rather than by
            ' timer ticks.
            Threading.Thread.Sleep(200)
            Click(Chrono, "Btn_Start")
            Assert.InRange(Chrono.PauseDuration.TotalMilliseconds, 200, 2000)
            Wait(50)
            Assert.NotEqual(TimeSpan.Zero, Chrono.ElapsedTime)
            ' A second Pause while paused keeps the pause counted from the first.
            Click(Chrono, "Btn_Pause")
            Threading.Thread.Sleep(200)
            Click(Chrono, "Btn_Pause")
            Click(Chrono, "Btn_Start")
            ' The first pause (about 200 ms) plus the second (about 200 ms) gives at least 400 ms,
            ' since the repeated Pause does not restart the count.
            Assert.InRange(Chrono.PauseDuration.TotalMilliseconds, 400, 2000)
            Host.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ResetWhileRunningStopsAtZero()
        Using Host As New Form, Chrono As New Chronometer
            Host.Controls.Add(Chrono)
            Host.Show()
            Click(Chrono, "Btn_Start")
            Wait(100)
            Click(Chrono, "Btn_Reset")
            Wait(100)
            Assert.Equal(TimeSpan.Zero, Chrono.ElapsedTime)
            ' Two digits each for hours, minutes and seconds plus three for milliseconds make nine
            ' zeros.
            Assert.Equal("000000000", Shown(Chrono, "E_HH") & Shown(Chrono, "E_MN") & Shown(Chrono, "E_SS") & Shown(Chrono, "E_MS"))
            Host.Close()
        End Using
    End Sub
End Class

Public Class InfoTests
    <Fact>
    Public Sub DisplayShowsTheObjectInAGrid()
        Dim Obj As New Text.StringBuilder("shown")
        ' Display returns the form it shows, and Using disposes it after the close.
        Using F = Info.Display(Obj)
            Assert.True(F.Visible)
            Assert.Same(Obj, F.Controls.OfType(Of AdvPropertyGrid)().Single().SelectedObject)
            F.Close()
        End Using
        Using F = Info.Display(Nothing)
            Assert.True(F.Visible)
            ' For Nothing the form is still shown, but it holds no controls, not even a grid.
            Assert.Empty(F.Controls)
            F.Close()
        End Using
    End Sub
End Class
