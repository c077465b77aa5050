''' <summary>
''' The capture and play windows.
''' </summary>
Public Class RecordTests
    Inherits UI

    <Fact>
    Public Sub RecordLeavesARecordingAndNextShowsThePlayWindow()
        Dim core As FreeportCore = SignIn(StartLogin())
        ' With any earlier recording deleted, Next must start disabled.
        core.deleteVideo()
        Assert.False(core.fCapture.BTNNext.Enabled)
        core.fCapture.BTNRecord.PerformClick()
        Assert.Equal(LucayaCS.OutputMode.CAPTURE, core.fCapture.Lucaya1.Mode)
        ' SignIn wrote this profile to the registry before logging in.
        Assert.Equal("Low quality", core.fCapture.Lucaya1.Profile)
        Wait(300)
        core.fCapture.BTNStop.PerformClick()
        Dim size As Long = New FileInfo(core.writeFile).Length
        Assert.True(size > 0)
        Wait(300)
        ' A file size that is unchanged 300 ms after Stop shows that writing ended with Stop.
        Assert.Equal(size, New FileInfo(core.writeFile).Length)
        core.fCapture.BTNNext.PerformClick()
        Assert.True(core.fPlay.Visible AndAlso Not core.fCapture.Visible)
    End Sub

    <Fact>
    Public Sub PlayRunsToTheEndAndPauseStopPreviousAndNextWork()
        Dim core As FreeportCore = SignIn(StartLogin())
        Record(core)
        Dim play As frmPlay = core.fPlay
        play.BTNPlay.PerformClick()
        Assert.Equal(LucayaCS.OutputState.PLAYING, play.State)
        Assert.True(play.BTNPause.Enabled AndAlso play.BTNStop.Enabled)
        ' Playback closes on its own at the end, and its position then equals the file's length in
        ' bytes.
        Pump(Function() play.State = LucayaCS.OutputState.CLOSED)
        Assert.Equal(New FileInfo(core.writeFile).Length, play.Lucaya1.Position)
        Assert.True(play.BTNPlay.Enabled AndAlso Not play.BTNPause.Enabled AndAlso Not play.BTNStop.Enabled)

        play.BTNPlay.PerformClick()
        play.BTNPause.PerformClick()
        Dim held As Long = play.Lucaya1.Position
        Wait(300)
        Assert.Equal(LucayaCS.OutputState.PAUSED, play.State)
        ' While paused, the position must hold across the wait.
        Assert.Equal(held, play.Lucaya1.Position)
        play.BTNStop.PerformClick()
        Assert.Equal(LucayaCS.OutputState.CLOSED, play.State)
        Assert.False(play.BTNStop.Enabled)

        play.BTNPrev.PerformClick()
        Assert.True(core.fCapture.Visible AndAlso Not play.Visible)
        ' Next from capture returns to the same play window, whose own Next opens recipients.
        core.fCapture.BTNNext.PerformClick()
        play.BTNNext.PerformClick()
        Assert.True(core.fRecipients.Visible AndAlso Not play.Visible)
    End Sub
End Class
