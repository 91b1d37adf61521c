Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Windows

''' <summary>
''' The command that AutoCAD runs when the user types VIDEOPLAYER: opens the player's palette.
''' </summary>
Public Class Commands
	<CommandMethod("VIDEOPLAYER")>
	Public Sub VideoPlayerCommand()
		If FFW Is Nothing Then
			FFW = New PaletteSet("VideoPlayer - garvivel")
			VP = New VideoPlayer
			FFW.Add("VideoPlayer", VP)
		End If
		FFW.Visible = True
	End Sub
End Class
