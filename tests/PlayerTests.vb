Imports AutoCAD_VideoPlayer

''' <summary>
''' Drives the plug-in end to end through the helpers in Player: each test builds the palette with
''' the VIDEOPLAYER command, presses controls, answers the dialogs they open and reads back the
''' shared Palette, VP and Video1. Start sets the palette to a 596x405 client area, so every
''' expected rectangle here is in that frame unless a test resizes it. Tests that need a video go
''' through Open, which clicks the open button and picks a file from the Data folder. Timing checks
''' run the message loop with WaitFor so the player's timer can tick.
''' </summary>
Public Class PlayerTests
    <Fact>
    Sub TheCommandShowsOnePaletteWithThePlayer()
        Dim player = Start()
        Dim first = Palette
        Palette.Visible = False
        ' A second run of the command must reuse the first palette and player and only make the
        ' palette visible again.
        Call New Commands().VideoPlayerCommand()
        Assert.Same(first, Palette)
        Assert.Same(player, VP)
        Assert.True(Palette.Visible)
        Assert.Single(player.Parent.Controls)
        Assert.Equal(Title, Palette.Name)
        Assert.True(player.ABs.Visible AndAlso player.VS.Visible)
        ' The pattern accepts a fixed label followed by a dotted number such as 1.2.3.
        Assert.Matches("^版本:\d+(\.\d+)+$", player.VS.Text)
    End Sub

    <Theory>
    <InlineData("wide.mp4", 5, 0, 22, 594, 334)>
    <InlineData("tall.mp4", 3, 170, 1, 253, 379)>
    Sub OpeningAVideoFitsItAndPlays(file As String, seconds As Double, left As Integer, top As Integer, width As Integer, height As Integer)
        Dim player = Start()
        ' Only the file dialog may open; a second dialog here would be an error message.
        Assert.Equal({"DialogForm"}, Click(player.Open, Choose(file)))
        Assert.Equal(seconds, player.Dr)
        Assert.Equal(New Rectangle(left, top, width, height), player.Screen.Bounds)
        Assert.True(player.Screen.Visible)
        Assert.False(player.ABs.Visible OrElse player.VS.Visible)
        Assert.Equal(file, Palette.Name)
        Assert.True(player.Timer1.Enabled)
        Assert.True(WaitFor(Function() Video1.CurrentPosition > 0.1))
    End Sub

    <Fact>
    Sub DroppingFilesOpensTheFirstThatExists()
        Dim player = Start()
        ' missing.mp4 comes first, so the drop must skip a path that doesn't exist, open wide.mp4
        ' and never reach tall.mp4.
        Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {DataFile("missing.mp4"), DataFile("wide.mp4"), DataFile("tall.mp4")}),
                                      0, 10, 10, DragDropEffects.All, DragDropEffects.None)
        Raise(player, "OnDragEnter", drop)
        Assert.Equal(DragDropEffects.All, drop.Effect)
        Raise(player, "OnDragDrop", drop)
        Assert.Equal("wide.mp4", Palette.Name)
        Assert.Equal(New Rectangle(0, 22, 594, 334), player.Screen.Bounds)
        Assert.True(player.Timer1.Enabled)
    End Sub

    <Fact>
    Sub PlayOrPauseHoldsAndResumesThePosition()
        Dim player = Open("wide.mp4")
        Click(player.PlayOrPause)
        Assert.True(Video1.Paused)
        Dim held = Video1.CurrentPosition
        ' While paused, 200 ms of sleep must leave the position exactly where it was.
        Threading.Thread.Sleep(200)
        Assert.Equal(held, Video1.CurrentPosition)
        Click(player.PlayOrPause)
        Assert.False(Video1.Paused)
        Assert.True(WaitFor(Function() Video1.CurrentPosition > held))
    End Sub

    <Fact>
    Sub TheTimerShowsTheTimeAndStopsAtTheEnd()
        Dim player = Open("tall.mp4")
        ' This text means about one of the three seconds has played.
        Assert.True(WaitFor(Function() player.Times.Text = "00:00:01 / 00:00:03"))
        Using bar As New Bitmap(player.Progress.Width, player.Progress.Height)
            player.Progress.DrawToBitmap(bar, New Rectangle(Point.Empty, bar.Size))
            ' At about 1 of 3 seconds the filled part covers a third of the bar, so a quarter of
            ' the way across is filled and halfway is not.
            Assert.Equal(player.ProgressColor.ToArgb(), bar.GetPixel(bar.Width \ 4, 8).ToArgb())
            Assert.NotEqual(player.ProgressColor.ToArgb(), bar.GetPixel(bar.Width \ 2, 8).ToArgb())
        End Using
        ' Four seconds leaves room past the 3-second length for the timer to unload the video at
        ' the end.
        Assert.True(WaitFor(Function() Video1 Is Nothing, 4))
        Assert.Equal(Title, Palette.Name)
        Assert.False(player.Screen.Visible)
    End Sub

    <Fact>
    Sub TheTimeBarShowsAndSeeksToTheTimeUnderTheCursor()
        Dim player = Open("wide.mp4")
        MouseAt(player.Times, "OnMouseMove", MouseButtons.None, player.Times.Width \ 2)
        Assert.True(player.gotoT.Visible)
        ' Halfway along a 5-second bar is 2.5 s, which shows as 00:00:02.
        Assert.Equal("00:00:02", player.gotoT.Text)
        MouseAt(player.Times, "OnMouseUp", MouseButtons.Left, player.Times.Width \ 2)
        ' The seek sets 2.5 s and playback keeps running, so up to half a second more is allowed.
        Assert.InRange(Video1.CurrentPosition, 2.5, 3)
    End Sub

    <Fact>
    Sub StopUnloadsTheVideoAndResetsThePalette()
        Dim player = Open("wide.mp4")
        Assert.True(WaitFor(Function() player.Times.Text <> ""))
        Click(player.Stops)
        Assert.Null(Video1)
        Assert.False(player.Timer1.Enabled)
        Assert.Equal("", player.Times.Text)
        Assert.False(player.Screen.Visible)
        Assert.Equal(Title, Palette.Name)
        Assert.True(player.ABs.Visible AndAlso player.VS.Visible)
    End Sub

    <Fact>
    Sub BackSwitchesBetweenDarkAndLight()
        Dim player = Start()
        Click(player.BackS)
        Assert.Equal(Color.Black, player.BackColor)
        Assert.Equal(Color.Gray, player.ProgressColor)
        Assert.Equal(Color.GhostWhite, player.Times.ForeColor)
        Click(player.BackS)
        Assert.Equal(Color.FromKnownColor(KnownColor.Control), player.BackColor)
        Assert.Equal(Color.LightGray, player.ProgressColor)
        Assert.Equal(Color.Black, player.Times.ForeColor)
    End Sub

    <Fact>
    Sub ResizingThePaletteRefitsTheVideo()
        Dim player = Open("wide.mp4")
        player.FindForm().ClientSize = New Size(800, 300)
        ' At 300 high the height now limits the picture: 487 by 274 keeps the shape of 594 by 334,
        ' and left 156 puts it near the middle of the 800 width.
        Assert.Equal(New Rectangle(156, 1, 487, 274), player.Screen.Bounds)
    End Sub

    <Theory>
    <InlineData(0, "00:00:00")>
    <InlineData(59, "00:00:59")>
    <InlineData(3725, "01:02:05")>
    Sub CTimeShowsHoursMinutesAndSeconds(seconds As Double, shown As String)
        ' 3725 s is one hour (3600) plus two minutes (120) plus 5 s, hence 01:02:05.
        Assert.Equal(shown, Start().CTime(seconds))
    End Sub

    <Fact>
    Sub OpenLoadsNothingForANonVideoAndChangesNothingOnCancel()
        Dim player = Start()
        ' Answers go in order: the file dialog gets the non-video path, then the error message box
        ' that follows is closed.
        Assert.Equal({"DialogForm", "MessageBoxForm"}, Click(player.Open, Choose("notvideo.mp4"), Cancel))
        Assert.Null(Video1)
        Assert.Equal(Title, Palette.Name)
        Assert.False(player.Screen.Visible)
        Click(player.Open, Choose("wide.mp4"))
        Dim playing = Video1
        ' Cancelling the file dialog must leave the playing video and the title as they were.
        Click(player.Open, Cancel)
        Assert.Same(playing, Video1)
        Assert.Equal("wide.mp4", Palette.Name)
    End Sub

    <Fact>
    Sub ADropOfNoFileAndARightClickOnTheBarChangeNothing()
        Dim player = Open("wide.mp4")
        Dim playing = Video1
        Click(player.PlayOrPause)
        Dim held = Video1.CurrentPosition
        ' A drop whose only file is missing must not replace the loaded video.
        Raise(player, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {DataFile("missing.mp4")}),
                                                      0, 10, 10, DragDropEffects.All, DragDropEffects.All))
        Assert.Same(playing, Video1)
        Assert.Equal("wide.mp4", Palette.Name)
        ' Only a left-button release seeks, so a right release at the far end must leave the
        ' paused position unchanged.
        MouseAt(player.Times, "OnMouseUp", MouseButtons.Right, player.Times.Width)
        Assert.Equal(held, Video1.CurrentPosition)
    End Sub
End Class
