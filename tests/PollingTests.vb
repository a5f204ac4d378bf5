Imports System.Reflection

Public Class PollingTests
    Inherits FormTest

    <Fact>
    Public Sub StartPollingPollsAndCountsDownUntilStopped()
        RouterShows("203.0.113.7")
        Start("<RouterURL>" & ROUTER_URL & "</RouterURL><PollingInterval>5</PollingInterval>")
        SelectRouterIP("203.0.113.7")
        Click("btnStart")
        Assert.Equal("203.0.113.7", Ctl(Of Label)("lblCurrentIP").Text)
        Assert.False(Ctl(Of Button)("btnStart").Enabled)
        Assert.False(Ctl(Of Button)("btnGetIPNow").Enabled)
        Assert.True(Ctl(Of Button)("btnStop").Enabled)
        Dim pbCountdown As ProgressBar = Ctl(Of ProgressBar)("pbCountdown")
        Assert.True(pbCountdown.Visible)
        ' An interval of 5 is read as minutes: 5 × 60 000 = 300 000 milliseconds, counted down
        ' from full in steps of 3000.
        Assert.Equal(300000, pbCountdown.Maximum)
        Assert.Equal(300000, pbCountdown.Value)
        Assert.Equal(-3000, pbCountdown.Step)
        ' A longer interval typed while polling: the next tick refills the countdown of the running timer.
        Ctl(Of TextBox)("txtRouterPollingInterval").Text = "10"
        ' Validation commits the typed interval, as leaving the field would.
        oForm.ValidateChildren()
        Dim tmrPoll As Timer = oForm.GetType().GetProperty("PollTimer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(oForm, Nothing)
        ' OnTick is protected, so it is called through reflection to get one tick without waiting.
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tmrPoll, New Object() {EventArgs.Empty})
        ' The countdown refills to 300 000, not the 600 000 of ten minutes, so the new interval is
        ' not applied on this tick.
        Assert.Equal(300000, pbCountdown.Value)
        Click("btnStop")
        Assert.Equal("Polling Stopped.", Status())
        Assert.False(pbCountdown.Visible)
        Assert.True(Ctl(Of Button)("btnStart").Enabled)
    End Sub

    <Fact>
    Public Sub AnIntervalOfZeroLeavesPollingStopped()
        RouterShows("203.0.113.7")
        ' With an interval of 0, btnStart_Click raises before polling starts, so the countdown
        ' stays hidden.
        Start("<RouterURL>" & ROUTER_URL & "</RouterURL><PollingInterval>0</PollingInterval>")
        Click("btnStart")
        Assert.StartsWith("Error in frmMain : btnStart_Click", Status())
        Assert.False(Ctl(Of ProgressBar)("pbCountdown").Visible)
    End Sub

    <Fact>
    Public Sub AutoPollStartsMinimizedAndPolling()
        RouterShows("203.0.113.7")
        Start("<RouterURL>" & ROUTER_URL & "</RouterURL><PollingInterval>5</PollingInterval><AutoPoll>True</AutoPoll>")
        ' Whether the window manager has iconified the window yet is not certain under Mono.
        Assert.False(oForm.ShowInTaskbar)
        Assert.True(Ctl(Of Button)("btnStop").Enabled)
        ' With AutoPoll, polling has already started when the form is shown, with no click.
        Assert.Equal("Polling router for WAN IP address...", Status())
    End Sub

End Class
