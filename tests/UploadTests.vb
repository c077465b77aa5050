''' <summary>
''' The upload window and closing a window mid-way.
''' </summary>
Public Class UploadTests
    Inherits UI

    ''' <summary>
    ''' Logs in, records, ticks Ann in the recipients window and goes on to the upload window.
    ''' </summary>
    Private Function ShowUpload(ByVal core As FreeportCore) As frmUpload
        Record(core)
        ' Ann is the only contact at the service; ticking her row lets Next open the upload
        ' window.
        Dim recipients As frmRecipients = ShowRecipients(core, "Ann,Lee,ann@example.com")
        recipients.DGVAddresses.Rows(0).Cells(recipients.DGVColChecked.Name).Value = True
        recipients.BTNNext.PerformClick()
        Return core.fUpload
    End Function

    ''' <summary>
    ''' The upload at the service with this subject: its note and its file's bytes.
    ''' </summary>
    Private Shared Function Uploaded(ByVal subject As String) As Tuple(Of String, Byte())
        ' Each upload folder holds note.txt and exactly one .wmv file, or Single throws. The first
        ' folder whose note names the subject is returned, and Nothing when none does.
        For Each folder As String In Directory.GetDirectories(Path.Combine(ServiceData, "uploads"))
            Dim note As String = File.ReadAllText(Path.Combine(folder, "note.txt"))
            If note.Contains("Subject: " & subject) Then
                Return Tuple.Create(note, File.ReadAllBytes(Directory.GetFiles(folder, "*.wmv").Single()))
            End If
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub UploadSendsTheRecordingWithItsNoteAndDoneDeletesIt()
        Dim login As frmLogin = StartLogin()
        Dim core As FreeportCore = SignIn(login)
        Dim upload As frmUpload = ShowUpload(core)
        Dim recording As Byte() = File.ReadAllBytes(core.writeFile)
        ' The recording must span more than two increments, so the upload takes at least three
        ' parts; the resume test refuses the second part.
        Assert.True(recording.Length > 2 * upload.fileIncrement)
        ' A fresh GUID subject singles out this upload among folders left by earlier runs.
        Dim subject As String = Guid.NewGuid().ToString()
        upload.TBXSubject.Text = subject
        upload.TBXMessage.Text = "A video for you"
        Answer("OK")
        upload.BTNUpload.PerformClick()
        Pump(Function() upload.BTNDone.Enabled)
        Assert.Equal({"The file has been uploaded successfully"}, Said)
        Assert.Equal(recording.Length, upload.pbUpload.Value)
        ' For 2,345,678 bytes: 2345678 \ 1000 = 2345, and 2345 / 1000 = 2.345, giving "2.345 /
        ' 2.345MB".
        Assert.Equal(String.Format("{0} / {0}MB", (recording.Length \ 1000) / 1000), upload.LBLProgress.Text)
        Assert.Equal("Freeport VM", upload.Text)

        Dim held As Tuple(Of String, Byte()) = Uploaded(subject)
        Assert.Equal(recording, held.Item2)
        Assert.Contains("Message: A video for you", held.Item1)
        Assert.Contains("To: ann@example.com", held.Item1)
        Assert.Contains("Complete: yes", held.Item1)

        ' Done deletes the local recording and returns to the login window.
        upload.BTNDone.PerformClick()
        Assert.False(File.Exists(core.writeFile))
        Assert.True(login.Visible AndAlso Not upload.Visible)
    End Sub

    <Fact>
    Public Sub AFailedPartTurnsTheButtonIntoResumeWhichGoesOnFromTheServicesByteCount()
        Using relay As New Relay
            ' The relay counts calls per SOAP action, so only the second uploadPart call gets a
            ' 503; the calls before and after it pass through to the service.
            relay.Refuse = Function(action, count) action.Contains("uploadPart") AndAlso count = 2
            ' The service URL now goes through the relay; UI.Dispose sets the direct URL back.
            Global.Freeport2.My.MySettings.Default.Item("Freeport2_ChubCay_ChubCay") = Relay.Url
            Dim core As FreeportCore = SignIn(StartLogin())
            Dim upload As frmUpload = ShowUpload(core)
            Dim subject As String = Guid.NewGuid().ToString()
            upload.TBXSubject.Text = subject
            Answer("OK")
            upload.BTNUpload.PerformClick()
            Pump(Function() upload.BTNUpload.Enabled)
            Assert.Equal({"An error has occurred and the file could not be uploaded"}, Said)
            Assert.Equal("Resume", upload.BTNUpload.Text)
            ' The service holds exactly one increment: the first part arrived and the second was
            ' refused.
            Assert.Equal(upload.fileIncrement, Uploaded(subject).Item2.Length)

            Answer("OK")
            ' Resume goes on from the service's byte count; the next uploadPart call is no longer
            ' refused, so the whole file arrives.
            upload.BTNUpload.PerformClick()
            Pump(Function() upload.BTNDone.Enabled)
            Assert.Equal("The file has been uploaded successfully", Said.Last)
            Assert.Equal(File.ReadAllBytes(core.writeFile), Uploaded(subject).Item2)
        End Using
    End Sub

    ''' <summary>
    ''' Closing a window of a recording asks whether to delete it: No keeps both, Yes deletes it
    ''' and returns to the login window.
    ''' </summary>
    <Theory>
    <InlineData("capture")>
    <InlineData("play")>
    <InlineData("recipients")>
    <InlineData("upload")>
    Public Sub ClosingAWindowAsksWhetherToDeleteTheRecording(ByVal name As String)
        Dim login As frmLogin = StartLogin()
        Dim core As FreeportCore = SignIn(login)
        ' The capture window is the default; that branch records and stops at once so that a
        ' recording exists.
        Dim window As Form = core.fCapture
        If name = "capture" Then
            core.fCapture.BTNRecord.PerformClick()
            core.fCapture.BTNStop.PerformClick()
        ElseIf name = "play" Then
            Record(core)
            window = core.fPlay
        ElseIf name = "recipients" Then
            Record(core)
            window = ShowRecipients(core)
        Else
            window = ShowUpload(core)
        End If
        ' No answers the delete confirmation: its text is recorded, the window stays open and the
        ' file remains.
        Answer("No")
        window.Close()
        Assert.Equal({Global.Freeport2.My.Resources.strDelRecordedVidConfirm}, Said)
        Assert.True(window.Visible AndAlso File.Exists(core.writeFile))

        ' Yes produces a second message, then hides the window, deletes the file and shows the
        ' login window.
        Answer("Yes")
        window.Close()
        Assert.Equal(2, Said.Count)
        Assert.False(window.Visible OrElse File.Exists(core.writeFile))
        Assert.True(login.Visible)
    End Sub
End Class
