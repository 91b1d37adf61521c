Imports Autodesk.AutoCAD.Windows
Imports Microsoft.DirectX.AudioVideoPlayback


''' <summary>
''' Shares one DirectX Video, AutoCAD PaletteSet, VideoPlayer and Playing flag program-wide.
''' </summary>
Module Com
	Public Video1 As Video
	Public Palette As PaletteSet
	Public VP As VideoPlayer
	Public Playing As Boolean
End Module
