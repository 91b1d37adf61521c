Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Windows

''' <summary>
''' The command that AutoCAD runs when the user types VIDEOPLAYER: opens the player's palette.
''' </summary>
Public Class Commands
	<CommandMethod("VIDEOPLAYER")>
	Public Sub VideoPlayerCommand()
		If Palette Is Nothing Then
			Palette = New PaletteSet("VideoPlayer - garvivel")
			VP = New VideoPlayer
			Palette.Add("VideoPlayer", VP)
		End If
		Palette.Visible = True
	End Sub
End Class
