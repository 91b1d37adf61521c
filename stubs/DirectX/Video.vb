' Stand-in for Managed DirectX's AudioVideoPlayback.Video, which is Windows-only. It reads the file's real
' video size and length with TagLibSharp and keeps a real playing clock; it draws no frames.
Namespace Microsoft.DirectX.AudioVideoPlayback
    Public Class Video
        Private ReadOnly Clock As New Diagnostics.Stopwatch
        Private StartAt As Double, IsPaused As Boolean

        ''' <summary>Throws for a file that can't be read or holds no video stream.</summary>
        Public Sub New(fileName As String)
            Using media = TagLib.File.Create(fileName)
                If media.Properties.VideoWidth = 0 Then Throw New ArgumentException("No video stream: " & fileName)
                DefaultSize = New Size(media.Properties.VideoWidth, media.Properties.VideoHeight)
                Duration = media.Properties.Duration.TotalSeconds
            End Using
        End Sub

        Public ReadOnly Property DefaultSize As Size
        ''' <summary>Length in seconds.</summary>
        Public ReadOnly Property Duration As Double
        ''' <summary>Where the picture would go.</summary>
        Public Property Owner As Control
        Public Property Size As Size

        Public ReadOnly Property Paused As Boolean
            Get
                Return IsPaused
            End Get
        End Property

        ''' <summary>Seconds played, never past Duration. Setting it keeps playing if it was playing.</summary>
        Public Property CurrentPosition As Double
            Get
                Return Math.Min(StartAt + Clock.Elapsed.TotalSeconds, Duration)
            End Get
            Set(value As Double)
                StartAt = value
                If Clock.IsRunning Then Clock.Restart() Else Clock.Reset()
            End Set
        End Property

        Public Sub Play()
            IsPaused = False
            Clock.Start()
        End Sub

        Public Sub Pause()
            IsPaused = True
            Clock.Stop()
        End Sub

        Public Sub [Stop]()
            IsPaused = False
            StartAt = 0
            Clock.Reset()
        End Sub

        Public Sub Dispose()
            [Stop]()
        End Sub
    End Class
End Namespace
