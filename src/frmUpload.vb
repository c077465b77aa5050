Public Class frmUpload
    ''' <summary>
    ''' Chunk size in bytes. Each piece sent to the service is this long, except the last piece of
    ''' the file.
    ''' </summary>
    Public ReadOnly Property fileIncrement() As Int32
        Get
            Return 65536
        End Get
    End Property

    Private core As FreeportCore

    Dim diEnableButtons As delEnableButtons
    Dim diEnableDone As delEnableDone
    Dim diSetupProgressBar As delSetupProgressBar
    Dim diUpdateControlText As delUpdateControlText
    Dim diUpdateProgressBar As delUpdateProgressBar

    Private _recipients As String()
    Public Property recipients() As String()
        Get
            Return _recipients
        End Get
        Set(ByVal value As String())
            _recipients = value
        End Set
    End Property

    Private _title As String

    Private _uploadBegun As Boolean = False
    ''' <summary>
    ''' Once an upload has started this stays True. Setting it to False throws. The Upload button
    ''' reads it to choose between starting a new upload and resuming one.
    ''' </summary>
    Public Property uploadBegun() As Boolean
        Get
            Return _uploadBegun
        End Get
        Set(ByVal value As Boolean)
            If value Then
                _uploadBegun = value
            Else
                Throw New ArgumentException("You cannot undo the past!")
            End If
        End Set
    End Property


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' This must be called before the form is used, because every handler goes through core.
    ''' </summary>
    Public Sub setup(ByRef c As FreeportCore)
        core = c
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNPrevious.Click
        BTNPrevious.Enabled = False
        core.fRecipients.Show()
        Me.Hide()
        core.fRecipients.DGVAddresses.Focus()
        BTNPrevious.Enabled = True
    End Sub

    ''' <summary>
    ''' Done deletes the local recording and returns to the login screen.
    ''' </summary>
    Private Sub evhBTNDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNDone.Click
        core.deleteVideo()
        Me.Hide()
        core.fLogin.Show()
    End Sub

    Private Sub frmUpload_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' The upload runs on its own thread so the form keeps responding. The thread gets False for a
    ''' new upload and True to continue an upload that has already started.
    ''' </summary>
    Private Sub BTNUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNUpload.Click
        disableButtons()
        If Not uploadBegun Then
            Dim uploadThread As New Threading.Thread(AddressOf performUpload)
            uploadThread.Start(False)
        Else
            Dim uploadThread As New Threading.Thread(AddressOf performUpload)
            uploadThread.Start(True)
        End If


    End Sub

    Private Sub frmUpload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These delegates must exist before Upload is clicked, because the worker thread invokes
        ' them.
        diEnableButtons = AddressOf enableButtons
        diEnableDone = AddressOf enableDone
        diSetupProgressBar = AddressOf setupProgressBar
        diUpdateControlText = AddressOf updateControlText
        diUpdateProgressBar = AddressOf updateProgressBar

        ' The original caption is kept so the percentage suffix can be replaced instead of added
        ' to.
        _title = Me.Text
    End Sub

    Private Sub disableButtons()
        BTNPrevious.Enabled = False
        BTNUpload.Enabled = False
        DTPDate.Enabled = False
        DTPTime.Enabled = False
        TBXMessage.Enabled = False
        TBXSubject.Enabled = False
    End Sub

    Private Sub enableButtons()
        BTNPrevious.Enabled = True
        BTNUpload.Enabled = True
        DTPDate.Enabled = True
        DTPTime.Enabled = True
        TBXMessage.Enabled = True
        TBXSubject.Enabled = True
    End Sub

    Private Sub enableDone()
        BTNDone.Enabled = True
    End Sub

    ''' <summary>
    ''' A True state skips svcFileUploadStart and continues from the byte count the server reports.
    ''' A False state starts a new upload from byte 0.
    ''' </summary>
    Private Sub performUpload(ByVal state As Object)
        Dim isResuming As Boolean
        If TypeOf state Is Boolean Then
            isResuming = CBool(state)
        Else
            Throw New ArgumentException("parameter must be a boolean!")
        End If

        Dim fs As New IO.FileStream(core.writeFile, IO.FileMode.Open)

        Dim uploadedBytes As Int32
        If isResuming Then
            ' This resets the title bar so the percentage left over from the failed attempt
            ' disappears.
            Me.Invoke(diUpdateControlText, Me, _title)
            uploadedBytes = core.svcFileUploadedBytes
            ' This skips the bytes the server already holds so they are not sent again.
            fs.Position = uploadedBytes
        Else
            uploadedBytes = 0
        End If

        ' A VB array bound is the last index, so this buffer holds exactly fileIncrement bytes.
        Dim buf(fileIncrement - 1) As Byte

        Dim newBytes As Integer
        newBytes = fs.Read(buf, 0, fileIncrement)
        uploadedBytes += newBytes
        Dim params() As Object

        'first, inform the server of what we're gonna do
        If Not isResuming Then
            ' The progress bar range is 0 to the file length. It is only set on a new upload, so a
            ' resumed upload keeps the range it had before.
            params = New Object() {0, fs.Length}
            Me.Invoke(diSetupProgressBar, params)
            ' The texts are read on the form's thread, as every control is.
            If Not core.svcFileUploadStart(core.writeFileName, DateTime.Now, Me.Invoke(New Func(Of String)(Function() TBXSubject.Text)), Me.Invoke(New Func(Of String)(Function() TBXMessage.Text)), recipients) Then
                MessageBox.Show("Failed to begin upload")
                fs.Close()
                Me.Invoke(diEnableButtons)
                Exit Sub
            Else
                ' From here on, every click of Upload resumes this upload instead of starting a
                ' new one.
                uploadBegun = True
            End If
        End If

        ' The speed counts from the bytes already sent, which a resumed upload starts at.
        Dim bytesLastTime As Integer = uploadedBytes - newBytes
        Dim timeLastTime As DateTime = DateTime.Now

        Try
            'now, perform the upload until the file is gone
            While newBytes > 0
                ' For example, a 150000-byte file goes up as 65536, 65536 and 18928 bytes. After
                ' the short piece, the next read returns 0 and the loop ends.
                If buf.Length <> newBytes Then
                    'the last piece is shorter, so copy it into a smaller array
                    Dim temp(newBytes - 1) As Byte
                    For i As Int32 = 0 To newBytes - 1
                        temp(i) = buf(i)
                    Next
                    buf = temp
                End If
                'send the byte array off the the service
                If Not core.svcFileUploadPiece(buf) Then
                    'an error occurred and we should try again
                    Try
                        MessageBox.Show("An error has occurred and the file could not be uploaded", core.appName)
                        fs.Close()
                        ' uploadBegun is already True, so the next click sends True and continues
                        ' from the server's position.
                        Me.Invoke(diUpdateControlText, BTNUpload, "Resume")
                        Me.Invoke(diEnableButtons)
                        Exit Sub
                    Catch e As Exception
                        MessageBox.Show(e.ToString, core.appName)
                        Exit Sub
                    End Try
                Else
                    'if successful, then carry on
                    params = New Object() {uploadedBytes}
                    ' Worker threads cannot touch controls directly, so every UI change goes
                    ' through Invoke and the delegates set up in Load.
                    Me.Invoke(diUpdateProgressBar, params)
                    'this is for the title bar
                    Me.Invoke(diUpdateControlText, Me, _title & " -- " & CInt(uploadedBytes / pbUpload.Maximum * 100).ToString & "%")
                    newBytes = fs.Read(buf, 0, buf.Length)
                    uploadedBytes += newBytes

                    ' Integer division by 1000 gives whole kilobytes, and the second division
                    ' gives MB with decimals. For example, 1234567 bytes shows as 1.234.
                    params = New Object() {LBLProgress, (((uploadedBytes \ 1000) / 1000).ToString & " / " & ((fs.Length \ 1000) / 1000).ToString & "MB")}
                    Me.Invoke(diUpdateControlText, params)

                    ' The speed is refreshed only after more than 3 seconds have passed. For
                    ' example, 393216 bytes in 4 seconds is 98304 bytes per second, shown as 98
                    ' KB/Sec.
                    If (DateTime.Now - timeLastTime).TotalSeconds > 3 Then
                        Dim speedThisTime As Int32

                        speedThisTime = CInt((uploadedBytes - bytesLastTime) / (DateTime.Now - timeLastTime).TotalSeconds) \ 1000
                        'if the speed is more than three seconds since the last message,
                        'then update the speed
                        Me.Invoke(diUpdateControlText, lblSpeed, speedThisTime.ToString & " KB/Sec")

                        'finally, reset this stuff
                        bytesLastTime = uploadedBytes
                        timeLastTime = DateTime.Now
                    End If

                End If
            End While
        Catch e As Exception
            MessageBox.Show(e.ToString)
            ' The upload is incomplete, so it can be resumed as after a failed piece.
            fs.Close()
            Me.Invoke(diUpdateControlText, BTNUpload, "Resume")
            Me.Invoke(diEnableButtons)
            Exit Sub
        End Try
        fs.Close()

        ' This runs only when the whole file was sent. Done is enabled whatever the service says.
        If Not core.svcFileUploadStop() Then
            'something bad happened
            MessageBox.Show("An error occurred while terminating the upload", core.appName)
        Else
            'everything is good
            MessageBox.Show("The file has been uploaded successfully", core.appName, MessageBoxButtons.OK, MessageBoxIcon.None)
        End If
        Me.Invoke(diUpdateControlText, Me, _title)
        Me.Invoke(diEnableDone)
    End Sub

    Private Sub resumeUpload(ByVal state As Object)
        Me.Invoke(diUpdateControlText, Me, _title)

        Dim uploadedBytes As Int32

        'just use whatever the server says our file location is and "fast forward" to it
        uploadedBytes = core.svcFileUploadedBytes
        Dim fs As New IO.FileStream(core.writeFile, IO.FileMode.Open)
        fs.Position = uploadedBytes

        Dim buf(fileIncrement - 1) As Byte

        Dim newBytes As Integer
        newBytes = fs.Read(buf, 0, fileIncrement)
        uploadedBytes += newBytes


        Dim bytesLastTime As Integer = 0
        Dim timeLastTime As DateTime = DateTime.Now

        'now, perform the upload until the file is gone
        While newBytes > 0
            If buf.Length <> newBytes Then
                'the last piece is shorter, so copy it into a smaller array
                Dim temp(newBytes - 1) As Byte
                For i As Int32 = 0 To newBytes - 1
                    temp(i) = buf(i)
                Next
                buf = temp
            End If
            'send the byte array off the the service
            If Not core.svcFileUploadPiece(buf) Then
                MessageBox.Show("An error has occurred and the file could not be uploaded", core.appName)
                fs.Close()
                Me.Invoke(diEnableButtons)
                Exit Sub
            Else
                'if successful, then carry on
                Dim params() As Object = New Object() {uploadedBytes}
                Me.Invoke(diUpdateProgressBar, params)
                'this is for the title bar
                Me.Invoke(diUpdateControlText, Me, _title & " -- " & ((uploadedBytes * 100) \ pbUpload.Maximum).ToString & "%")
                newBytes = fs.Read(buf, 0, buf.Length)
                uploadedBytes += newBytes

                params = New Object() {LBLProgress, ((uploadedBytes \ 1000 / 1000).ToString & " / " & (fs.Length \ 1000 / 1000).ToString & "MB")}
                Me.Invoke(diUpdateControlText, params)

                If (DateTime.Now - timeLastTime).TotalSeconds > 3 Then
                    Dim speedThisTime As Int32
                    speedThisTime = CInt((uploadedBytes - bytesLastTime) / (DateTime.Now - timeLastTime).TotalSeconds) \ 1000
                    Me.Invoke(diUpdateControlText, lblSpeed, speedThisTime.ToString & " KB/Sec")
                    bytesLastTime = uploadedBytes
                    timeLastTime = DateTime.Now
                End If
            End If
        End While
        fs.Close()

        If Not core.svcFileUploadStop() Then
            'something bad happened
            MessageBox.Show("An error occurred while terminating the upload", core.appName)

        Else
            'everything is good
            MessageBox.Show("The file has been uploaded successfully", core.appName, MessageBoxButtons.OK, MessageBoxIcon.None)
        End If
        Me.Invoke(diUpdateControlText, Me, _title)
        Me.Invoke(diEnableDone)
    End Sub

    Private Sub setupProgressBar(ByVal min As Integer, ByVal max As Long)
        pbUpload.Minimum = min
        pbUpload.Maximum = CInt(max)
    End Sub

    Private Sub updateControlText(ByRef ctrl As Control, ByVal txt As String)
        ctrl.Text = txt
    End Sub

    Private Sub updateProgressBar(ByVal value As Integer)
        pbUpload.Value = value
    End Sub

    Private Sub TBXMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBXMessage.TextChanged

    End Sub

    Private Sub TBXSubject_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBXSubject.TextChanged

    End Sub

    ''' <summary>
    ''' Closing the window never ends the form unless core.closeConfirmed is set. Otherwise the form
    ''' is hidden and kept for reuse.
    ''' </summary>
    Private Sub frmUpload_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If core.closeConfirmed Then
            Exit Sub
        End If
        ' The upload is complete, so the recording can be deleted without asking.
        If BTNDone.Enabled Then
            'upload is finished.  Return to login screen
            core.deleteVideo()
            Me.Hide()
            core.fLogin.Show()
        ElseIf MessageBox.Show(My.Resources.strDelRecordedVidConfirm, "Freeport VM", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
            'the user agreed to delete the video, so go back to the beginning
            core.deleteVideo()
            Me.Hide()
            core.fLogin.Show()
        End If
        ' If the user answers No, the form stays open with the recording intact.
        e.Cancel = True
    End Sub

    'delegates are used to perform invokes, so that other threads can call them and cause us here to do stuff
    Public Delegate Sub delEnableButtons()
    Public Delegate Sub delEnableDone()
    Public Delegate Sub delSetupProgressBar(ByVal min As Integer, ByVal max As Long)
    ''' <summary>
    ''' ctrl can be the form itself, a button or a label, since each one only needs its Text
    ''' changed.
    ''' </summary>
    Public Delegate Sub delUpdateControlText(ByRef ctrl As Control, ByVal txt As String)
    Public Delegate Sub delUpdateProgressBar(ByVal value As Integer)
End Class
