' Stand-in for the LucayaCS video component: no camera, encoder or renderer is to be had here.
' In capture mode it writes a placeholder recording that grows while it runs; in play mode it
' moves its position through the file. It shows its mode, state and position as text.

Public Enum OutputMode
    [NOTHING]
    PLAY
    CAPTURE
End Enum

Public Enum OutputState
    CLOSED
    CLOSEDBUSY
    PLAYING
    PAUSED
End Enum

Public Class Lucaya
    Inherits UserControl

    ''' <summary>
    ''' Bytes written, or played, each tick of the clock.
    ''' </summary>
    Private Const blockSize As Integer = 16384

    Public Event StateChangedEvent(ByVal sender As Lucaya, ByVal state As OutputState)

    Public Property Filename As String
    Public Property Profile As String
    Public Property Volume As Integer
    Public Property WithAudio As Boolean

    Private WithEvents clock As New Timer With {.Interval = 100}
    Private recording As IO.FileStream
    Private placeholder As New Random()
    Private _mode As OutputMode = OutputMode.NOTHING
    Private _state As OutputState = OutputState.CLOSED
    Private _position As Long

    Public Property Position As Long
        Get
            Return _position
        End Get
        Set(ByVal value As Long)
            _position = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' A change of mode closes what was playing or recording.
    ''' </summary>
    Public Property Mode As OutputMode
        Get
            Return _mode
        End Get
        Set(ByVal value As OutputMode)
            If value <> _mode Then State = OutputState.CLOSED
            _mode = value
            Invalidate()
        End Set
    End Property

    Public Property State As OutputState
        Get
            Return _state
        End Get
        Set(ByVal value As OutputState)
            If value = _state Then Return
            clock.Stop()
            If value = OutputState.PLAYING Then
                If _mode = OutputMode.CAPTURE AndAlso recording Is Nothing Then
                    recording = New IO.FileStream(Filename, IO.FileMode.Create)
                    Position = 0
                ElseIf _mode = OutputMode.PLAY AndAlso _state <> OutputState.PAUSED Then
                    Position = 0
                End If
                If _mode <> OutputMode.NOTHING Then clock.Start()
            ElseIf value <> OutputState.PAUSED Then
                If recording IsNot Nothing Then recording.Close()
                recording = Nothing
            End If
            _state = value
            Invalidate()
            RaiseEvent StateChangedEvent(Me, value)
            If value = OutputState.PLAYING AndAlso _mode = OutputMode.CAPTURE Then tick()
        End Set
    End Property

    Private Sub clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles clock.Tick
        tick()
    End Sub

    Private Sub tick()
        If _mode = OutputMode.CAPTURE Then
            Dim block(blockSize - 1) As Byte
            placeholder.NextBytes(block)
            recording.Write(block, 0, blockSize)
            Position += blockSize
        Else
            Dim length As Long = New IO.FileInfo(Filename).Length
            Position = Math.Min(Position + blockSize, length)
            If Position >= length Then State = OutputState.CLOSED
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.DrawString(String.Format("{0} {1} {2}", _mode, _state, _position), Font, Brushes.Black, 4, 4)
    End Sub
End Class
