Public Class Chronometer
    ''' <summary>
    ''' Time of day of the first Start, cut to whole seconds; each Tick subtracts it from the
    ''' shifted current clock.
    ''' </summary>
    Public Property StartTime As TimeSpan
    Public Property ElapsedTime As TimeSpan
    ''' <summary>
    ''' Stays True from the first Start until Reset, so a later Start resumes the count instead of
    ''' starting over.
    ''' </summary>
    Public Property HasStarted As Boolean = False
    Public Property PauseTime As DateTime
    ''' <summary>
    ''' Sum of all paused intervals since the last Reset; each Tick subtracts it from Now before
    ''' measuring.
    ''' </summary>
    Public Property PauseDuration As TimeSpan
    Private Sub Btn_Reset_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Reset.Click
        StartTime = New TimeSpan(0, 0, 0)
        PauseDuration = TimeSpan.Zero
        HasStarted = False
        ' The clock stops and shows zero until Start.
        Timer2.Stop()
        ElapsedTime = TimeSpan.Zero
        E_HH.Text = "00"
        E_MN.Text = "00"
        E_SS.Text = "00"
        E_MS.Text = "000"
    End Sub

    Private Sub Btn_Pause_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Pause.Click
        ' A second Pause keeps the time of the first.
        If HasStarted And Timer2.Enabled Then
            PauseTime = Now
            Timer2.Stop()
        End If
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If HasStarted Then
            ' Example: start at 10:15:30.400 and pause for 30 s. At 10:17:35.250 this gives
            ' 10:17:05.250, and the next line gives 00:01:35.250. Only the time-of-day parts are
            ' kept, so the count wraps to zero after 24 hours.
            Dim CurrentTime = Now.Subtract(PauseDuration)
            Dim CurrentStartTime = CurrentTime.Subtract(StartTime)
            ElapsedTime = New TimeSpan(0, CurrentStartTime.Hour, CurrentStartTime.Minute, CurrentStartTime.Second, CurrentStartTime.Millisecond)
        Else
            Dim CurrentTime = Now.Subtract(StartTime)
            ElapsedTime = New TimeSpan(0, CurrentTime.Hour, CurrentTime.Minute, CurrentTime.Second, CurrentTime.Millisecond)
        End If

        ' Pads each field to two digits, so 5 shows as "05".
        E_HH.Text = If(ElapsedTime.Hours < 10, "0" & ElapsedTime.Hours, ElapsedTime.Hours)
        E_MN.Text = If(ElapsedTime.Minutes < 10, "0" & ElapsedTime.Minutes, ElapsedTime.Minutes)
        E_SS.Text = If(ElapsedTime.Seconds < 10, "0" & ElapsedTime.Seconds, ElapsedTime.Seconds)
        ' Pads to three digits: 7 shows as "007", 45 as "045", and 250 stays "250".
        E_MS.Text = If(ElapsedTime.Milliseconds >= 10, If(ElapsedTime.Milliseconds >= 100, ElapsedTime.Milliseconds, "0" & ElapsedTime.Milliseconds), "00" & ElapsedTime.Milliseconds)
    End Sub

    Private Sub Btn_Start_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Start.Click
        If HasStarted Then
            ' Adds the interval since the last pause; Start while running adds nothing.
            If Not Timer2.Enabled Then PauseDuration = PauseDuration.Add(Now.Subtract(PauseTime))
            Timer2.Start()

        Else

            ' Milliseconds are dropped here, so the first reading already shows the fraction of
            ' the current second.
            StartTime = New TimeSpan(Now.Hour, Now.Minute, Now.Second)

            S_HH.Text = If(Now.Hour < 10, "0" & Now.Hour, Now.Hour)
            S_MN.Text = If(Now.Minute < 10, "0" & Now.Minute, Now.Minute)
            S_SS.Text = If(Now.Second < 10, "0" & Now.Second, Now.Second)
            HasStarted = True
            Timer2.Start()
        End If
    End Sub
End Class
