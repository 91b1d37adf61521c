' Plays one video file at a time inside the form's Screen control, opened either from a file
' dialog or by dropping files on the form. Opening a file stops the previous video, sizes Screen
' to the video's aspect ratio, and then starts Timer1. Each Timer1 tick repaints the progress bar
' and the time text from Video1.CurrentPosition and Dr. Stops_Click undoes all of this, so it must
' run before a new Video1 replaces the old one.
Imports Microsoft.DirectX

Public Class VideoPlayer
    ''' <summary>
    ''' Native size of the current video, saved on open and reused by the SizeChanged handler to
    ''' refit the picture.
    ''' </summary>
    Friend Si As Size
    ''' <summary>
    ''' ProgressColor is the progress fill colour, swapped with the background for contrast.
    ''' </summary>
    Friend Dr As Double, ProgressColor As Color = Color.LightGray
    Private Sub Open_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Open.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "所有文件|*.*"
        ofd.Title = "选择视频文件"
        ofd.Multiselect = False
        If ofd.ShowDialog = DialogResult.OK Then
            ' Releases the previous video first; its errors are ignored so that opening can go on.
            Try : Stops_Click(Nothing, Nothing) : Catch ex As Exception : End Try
            Try
                Video1 = New AudioVideoPlayback.Video(ofd.FileName)
                Video1.Owner = Me.Screen
                Si = Video1.DefaultSize
                Screen.Visible = True
                ' Fits the video inside a usable area of Me.Width-2 by Me.Height-26. For example,
                ' a 1920x1080 video in an 802x626 form compares 1.78 with 800/600=1.33, so it
                ' fills the width: 800 wide, 1080*800/1920=450 high and centred at top
                ' (600-450)/2=75.
                If Si.Width / Si.Height >= (Me.Width - 2) / (Me.Height - 26) Then
                    Screen.Width = Me.Width - 2
                    Screen.Height = Si.Height * Screen.Width / Si.Width
                    Screen.Left = 0
                    Screen.Top = (Me.Height - 26 - Screen.Height) / 2
                    Video1.Size = Screen.Size
                    Video1.Play()
                Else
                    Screen.Height = Me.Height - 26
                    Screen.Width = Si.Width * Screen.Height / Si.Height
                    Screen.Top = 1
                    Screen.Left = (Me.Width - 2 - Screen.Width) / 2
                    Video1.Size = Screen.Size
                    Video1.Play()
                End If
                ' Hides the two controls that Stops_Click makes visible again.
                ABs.Visible = False : VS.Visible = False
                Playing = True : Dr = Video1.Duration : Me.PlayOrPause.BackgroundImage = My.Resources._675
                Palette.Name = Microsoft.VisualBasic.FileIO.FileSystem.GetName(ofd.FileName)
                Timer1.Start()
            Catch ex As Exception
                ' A constructor or playback error lands here, so Timer1 stays stopped and no video
                ' is shown.
                MsgBox("不是有效的视频文件 或 你的系统缺少解码器！", MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub VideoPlayer_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Only the first path that exists is tried, because Exit For runs after one attempt
        ' whether or not it worked.
        Dim path() As String = e.Data.GetData(DataFormats.FileDrop)

        For Each s In path
            If FileIO.FileSystem.FileExists(s) Then
                Stops_Click(Nothing, Nothing)
                Try
                    Video1 = New AudioVideoPlayback.Video(s)
                    Si = Video1.DefaultSize
                    Video1.Owner = Me.Screen
                    Screen.Visible = True
                    If Si.Width / Si.Height >= (Me.Width - 2) / (Me.Height - 26) Then
                        Screen.Width = Me.Width - 2
                        Screen.Height = Si.Height * Screen.Width / Si.Width
                        Screen.Left = 0
                        Screen.Top = (Me.Height - 26 - Screen.Height) / 2
                        Video1.Size = Screen.Size
                        Video1.Play()
                    Else
                        Screen.Height = Me.Height - 26
                        Screen.Width = Si.Width * Screen.Height / Si.Height
                        Screen.Top = 1
                        Screen.Left = (Me.Width - 2 - Screen.Width) / 2
                        Video1.Size = Screen.Size
                        Video1.Play()
                    End If
                    ABs.Visible = False : VS.Visible = False
                    Playing = True : Dr = Video1.Duration
                    Me.PlayOrPause.BackgroundImage = My.Resources._675
                    Palette.Name = Microsoft.VisualBasic.FileIO.FileSystem.GetName(s)
                    Timer1.Start()
                Catch ex As Exception
                    MsgBox("不是有效的视频文件 或 你的系统缺少解码器！", MsgBoxStyle.Information)
                End Try
                Exit For
            End If
        Next
    End Sub

    Private Sub VideoPlayer_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Allowing the effect only when file-drop data is present means DragDrop fires only
            ' for dropped files.
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub VideoPlayer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        VS.Text = "版本:" & My.Application.Info.Version.ToString

    End Sub

    Private Sub VideoPlayer_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Not Video1 Is Nothing Then
            ' Reruns the same fit rule with the saved size whenever the form is resized, but only
            ' while a video is loaded.
            If Si.Width / Si.Height >= (Me.Width - 2) / (Me.Height - 26) Then
                Screen.Width = Me.Width - 2
                Screen.Height = Si.Height * Screen.Width / Si.Width
                Screen.Left = 0
                Screen.Top = (Me.Height - 26 - Screen.Height) / 2
                Video1.Size = Screen.Size
            Else
                Screen.Height = Me.Height - 26
                Screen.Width = Si.Width * Screen.Height / Si.Height
                Screen.Top = 1
                Screen.Left = (Me.Width - 2 - Screen.Width) / 2
                Video1.Size = Screen.Size
            End If
        End If
    End Sub

    Private Sub PlayOrPause_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PlayOrPause.Click
        Try
            ' Toggles on the video's own paused state. When no video is loaded, the exception is
            ' swallowed.
            If Video1.Paused Then
                Me.PlayOrPause.BackgroundImage = My.Resources._675
                Playing = True
                Video1.Play()
            Else
                Me.PlayOrPause.BackgroundImage = My.Resources._679
                Playing = False
                Video1.Pause()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Try
            Progress.Refresh()
            Times.Text = CTime(Video1.CurrentPosition) & " / " & CTime(Dr)
        Catch ex As Exception

        End Try
        ' Reaching the end calls Stops_Click, which disposes the video and stops this timer.
        If Video1.CurrentPosition = Dr Then Call Stops_Click(Nothing, Nothing) : Exit Sub
    End Sub

    Private Sub Progress_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Progress.Paint
        Try
            ' Fill width is position/duration times the inner width. For example, 30 s of 120 s
            ' with a 202-px bar gives 0.25*200=50 px. When no video is loaded, the exception skips
            ' the fill and leaves the bar empty.
            e.Graphics.FillRectangle(New SolidBrush(ProgressColor), 0, 0, CSng(Video1.CurrentPosition / Dr * (Me.Progress.Width - 2)), Me.Progress.Height - 2)
        Catch ex As Exception
        End Try
    End Sub

    Function CTime(s As Double) As String        '将秒转换为时间格式
        Dim lHour As Integer, lMinute As Integer, lSecond As Integer
        ' For example, s=3725 gives hour 1, minute 62-60=2 and second 3725-120-3600=5, which
        ' formats as "01:02:05".
        lHour = s \ 3600
        lMinute = s \ 60 - lHour * 60
        lSecond = s - lMinute * 60 - lHour * 3600
        CTime = Format(lHour, "0#:") & Format(lMinute, "0#:") & Format(lSecond, "0#")   '输出所转换信息
    End Function
    Private Sub Times_MouseLeave(sender As Object, e As EventArgs) Handles Times.MouseLeave
        Me.gotoT.Visible = False
    End Sub

    Private Sub Times_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Times.MouseMove

        ' Maps the mouse X position linearly onto the duration, the same mapping MouseUp uses, so
        ' the hovered time is where a click seeks.
        gotoT.Text = CTime(Dr * (e.X / Times.Width))
        gotoT.Left = e.X + 50 - gotoT.Width / 2
        gotoT.Visible = True
    End Sub

    Private Sub Times_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Times.MouseUp
        Try
            ' Only a left-button release seeks. For example, X=100 on a 400-px-wide label with
            ' Dr=600 jumps to 150 s.
            If e.Button = Windows.Forms.MouseButtons.Left Then Video1.CurrentPosition = Dr * (e.X / Times.Width)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Stops_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Stops.Click
        Try
            ' Any exception ends the reset at that step and is swallowed by the catch.
            Video1.Stop()
            Timer1.Stop()
            Times.Text = ""
            Progress.Refresh()
            Video1.Dispose()
            Video1 = Nothing
            Screen.Visible = False
            Palette.Name = "VideoPlayer - garvivel"
            ABs.Visible = True
            VS.Visible = True
            ' Zeroing Dr clears the duration until the next open sets it again.
            Dr = 0
            Me.Refresh()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BackS.Click
        ' Toggles between a dark and a light scheme, swapping the progress fill and the time text
        ' colour to match the background.
        If Me.BackColor <> Color.Black Then
            Me.BackColor = Color.Black : ProgressColor = Color.Gray : Times.ForeColor = Color.GhostWhite
        Else
            Me.BackColor = Color.FromKnownColor(KnownColor.Control)
            Times.ForeColor = Color.Black : ProgressColor = Color.LightGray
        End If
    End Sub

End Class
