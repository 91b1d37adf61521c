Imports System.Reflection
Imports AutoCAD_VideoPlayer

''' <summary>
''' Starts the player through the plug-in's command and works it as a user would.
''' </summary>
Module Player
    Public Const Title = "VideoPlayer - garvivel"

    ''' <summary>The command's player, with no video loaded, at its design size.</summary>
    Function Start() As VideoPlayer
        Call New Commands().VideoPlayerCommand()
        Click(VP.Stops)
        VP.FindForm().ClientSize = New Size(596, 405)
        Return VP
    End Function

    Function Open(file As String) As VideoPlayer
        Dim player = Start()
        Click(player.Open, Choose(file))
        Return player
    End Function

    Function DataFile(name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", name)
    End Function

    ''' <summary>Raises a control's event as WinForms does, through its On... method.</summary>
    Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Sub MouseAt(control As Control, method As String, button As MouseButtons, x As Integer)
        Raise(control, method, New MouseEventArgs(button, 1, x, 5, 0))
    End Sub

    ''' <summary>
    ''' Clicks the control and answers each modal dialog that it opens, in turn, from a timer; returns the dialogs'
    ''' types. A dialog with no answer left throws out of its modal loop, so no test hangs on it.
    ''' </summary>
    Function Click(control As Control, ParamArray answers As Action(Of Form)()) As String()
        Dim shown As New List(Of Form)
        Using answering As New Timer With {.Interval = 100}
            AddHandler answering.Tick,
                Sub()
                    Dim dialog = Application.OpenForms(Application.OpenForms.Count - 1)
                    If dialog Is control.FindForm() OrElse shown.Contains(dialog) Then Return
                    shown.Add(dialog)
                    answers(shown.Count - 1)(dialog)
                End Sub
            answering.Start()
            Raise(control, "OnClick", EventArgs.Empty)
        End Using
        Return shown.ConvertAll(Function(dialog) dialog.GetType().Name).ToArray()
    End Function

    ''' <summary>Types the file's path into the file dialog and accepts it.</summary>
    Function Choose(file As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.ActiveControl.Text = DataFile(file)
                   dialog.AcceptButton.PerformClick()
               End Sub
    End Function

    Public ReadOnly Cancel As Action(Of Form) = Sub(dialog) dialog.Close()

    ''' <summary>Runs the message loop, and so Timer1, until done or the time is out.</summary>
    Function WaitFor(done As Func(Of Boolean), Optional seconds As Double = 3) As Boolean
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Do Until done() OrElse clock.Elapsed.TotalSeconds > seconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function
End Module
