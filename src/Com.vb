Imports Autodesk.AutoCAD.Windows
Imports Microsoft.DirectX.AudioVideoPlayback


''' <summary>
''' Module members share one copy program-wide.
''' </summary>
Module Com
	Public Video1 As Video
	Public Palette As PaletteSet
	Public VP As VideoPlayer
	''' <summary>
	''' Starts False until code sets it.
	''' </summary>
	Public Playing As Boolean
End Module
