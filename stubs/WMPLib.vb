' Stand-in for WMPLib (Windows Media Player). The player is a device, not rebuilt here: this
' plain stand-in plays no sound. It keeps the URL, the settings and a position clock that
' runs with real time while "playing"; the duration is read from the header of WAV files.
Imports System.IO

Namespace WMPLib
    ''' <summary>
    ''' Only four of the library's play states are kept here; the real enum also has states such as
    ''' media ended, transitioning and ready, which this stub never reports.
    ''' </summary>
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    Public Class WindowsMediaPlayer
        Private urlValue As String = ""
        Public ReadOnly Property settings As New WMPSettings
        Public ReadOnly Property controls As New WMPControls

        Public Property URL As String
            Get
                Return urlValue
            End Get
            Set(value As String)
                urlValue = If(value, "")
                controls.Load(If(urlValue = "", Nothing, New WMPMedia(urlValue)))
                ' Play starts at once here, while the real player starts asynchronously and passes
                ' through a transitioning state first.
                If settings.autoStart Then controls.play()
            End Set
        End Property

        Public ReadOnly Property playState As WMPPlayState
            Get
                Return controls.State
            End Get
        End Property

        Public ReadOnly Property currentMedia As WMPMedia
            Get
                Return controls.currentItem
            End Get
        End Property
    End Class

    Public Class WMPSettings
        Public Property volume As Integer = 50
        Public Property autoStart As Boolean = True
        Public Property mute As Boolean
    End Class

    Public Class WMPMedia
        Public ReadOnly Property sourceURL As String
        Public ReadOnly Property duration As Double

        Public Sub New(url As String)
            sourceURL = url
            duration = WavDuration(url)
        End Sub

        Public ReadOnly Property name As String
            Get
                Return Path.GetFileNameWithoutExtension(sourceURL)
            End Get
        End Property

        Public ReadOnly Property durationString As String
            Get
                Return WMPControls.TimeString(duration)
            End Get
        End Property

        ' Seconds of a RIFF/WAVE file: data chunk size / byte rate of the fmt chunk; 0 otherwise.
        Private Shared Function WavDuration(file As String) As Double
            Try
                Using r As New BinaryReader(New FileStream(file, FileMode.Open, FileAccess.Read))
                    If New String(r.ReadChars(4)) <> "RIFF" Then Return 0
                    r.ReadUInt32()
                    If New String(r.ReadChars(4)) <> "WAVE" Then Return 0
                    Dim byteRate As Long = 0, dataSize As Long = -1
                    Do While r.BaseStream.Position + 8 <= r.BaseStream.Length
                        Dim id = New String(r.ReadChars(4))
                        Dim size As Long = r.ReadUInt32()
                        Dim start = r.BaseStream.Position
                        If id = "fmt " Then
                            r.ReadBytes(8)
                            byteRate = r.ReadUInt32()
                        ElseIf id = "data" Then
                            dataSize = Math.Min(size, r.BaseStream.Length - start)
                        End If
                        If byteRate > 0 AndAlso dataSize >= 0 Then Return dataSize / byteRate
                        r.BaseStream.Position = start + size + (size And 1)
                    Loop
                End Using
            Catch ex As Exception
            End Try
            Return 0
        End Function
    End Class

    Public Class WMPControls
        Private item As WMPMedia
        Private pos As Double
        Private ReadOnly clock As New Stopwatch
        Friend State As WMPPlayState = WMPPlayState.wmppsUndefined

        Friend Sub Load(m As WMPMedia)
            [stop]()
            item = m
            State = If(m Is Nothing, WMPPlayState.wmppsUndefined, WMPPlayState.wmppsStopped)
        End Sub

        Public ReadOnly Property currentItem As WMPMedia
            Get
                Return item
            End Get
        End Property

        Public Sub play()
            If item Is Nothing Then Return
            If currentPosition >= item.duration AndAlso item.duration > 0 Then pos = 0
            clock.Restart()
            ' Once the clock passes the duration, State stays wmppsPlaying with the position held
            ' at the duration, whereas the real player moves on to media ended and then stopped by
            ' itself.
            State = WMPPlayState.wmppsPlaying
        End Sub

        Public Sub pause()
            If State <> WMPPlayState.wmppsPlaying Then Return
            pos = currentPosition
            clock.Reset()
            State = WMPPlayState.wmppsPaused
        End Sub

        Public Sub [stop]()
            pos = 0
            clock.Reset()
            If item IsNot Nothing Then State = WMPPlayState.wmppsStopped
        End Sub

        ' Seconds from the start, kept within 0..duration when the duration is known.
        Public Property currentPosition As Double
            Get
                Return Clamp(pos + clock.Elapsed.TotalSeconds)
            End Get
            Set(value As Double)
                pos = Clamp(value)
                If clock.IsRunning Then clock.Restart()
            End Set
        End Property

        Public ReadOnly Property currentPositionString As String
            Get
                Return TimeString(currentPosition)
            End Get
        End Property

        Private Function Clamp(s As Double) As Double
            If item IsNot Nothing AndAlso item.duration > 0 Then s = Math.Min(s, item.duration)
            Return Math.Max(s, 0)
        End Function

        ' "mm:ss" of whole seconds.
        Friend Shared Function TimeString(seconds As Double) As String
            Dim s = CInt(Math.Floor(seconds))
            Return (s \ 60).ToString("00") & ":" & (s Mod 60).ToString("00")
        End Function
    End Class
End Namespace
