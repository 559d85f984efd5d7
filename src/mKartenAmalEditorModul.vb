' Holds a 20-by-12 map as two parallel row-major byte grids, IconBuffer for tiles and AmalBuffer
' for sprites, and draws a 10-by-6 window of it through MYGDI. InitEdit must run before any
' drawing, since it fills the tables that turn a tile or sprite number into its source position on
' a sheet of 32-pixel cells. The Load and Save routines move the grids to and from file number 1
' and swallow errors through On Error Resume Next.
Option Explicit On 

Module mKartenAmalEditorModul

	' Karten-Amal-Editor
	Public MYGDI As cGDI
	Public APIPath As String

	Public MYUSERREG As New cOTHERUSERREG

	''' <summary>
	''' Tile number for each map cell, where index = row * 20 + column.
	''' </summary>
	Public IconBuffer(260) As Byte
	''' <summary>
	''' Sprite number for each map cell, indexed the same way; 0 means no sprite and is not drawn.
	''' </summary>
	Public AmalBuffer(260) As Byte

	Public IconBufferX(260) As Integer
	Public IconBufferY(260) As Integer
	Public SpriteBufferX(260) As Integer
	Public SpriteBufferY(260) As Integer

	Public PotXIcon(60) As Integer
	Public PotYIcon(60) As Integer
	Public PotXSprite(60) As Integer
	Public PotYSprite(60) As Integer

	Public IconWahl As Byte
	Public SpriteWahl As Byte

	Public Offsets As Integer
	Public XOffset As Integer
	Public YOffset As Integer
	Public XOffsetIcon As Integer
	Public YOffsetIcon As Integer
	Public XOffsetSprite As Integer
	Public YOffsetSprite As Integer
	Public XMaus As Integer
	Public YMaus As Integer

	Sub InitEdit()
		InitPositionIcon(32, 32)
		InitPositionSprite(32, 32)
		InitPositionMap(32, 32)
		InitPositionAmal(32, 32)
		XOffset = 0
		YOffset = 0
		XOffsetIcon = 0
		YOffsetIcon = 0
		XOffsetSprite = 0
		YOffsetSprite = 0
		Offsets = 0
	End Sub

	''' <summary>
	''' Fills the first 60 entries row-major, 10 per row, so a tile number read from IconBuffer
	''' gives the source corner passed to KopiereBitMap.
	''' </summary>
	Sub InitPositionIcon(ByVal IconBreite As Integer, ByVal IconHöhe As Integer)

		Dim dummyX As Integer
		Dim dummyY As Integer
		Dim I As Integer
		Dim xPos As Integer
		Dim yPos As Integer

		I = 0
		yPos = 0
		For dummyY = 1 To 6
			xPos = 0
			For dummyX = 1 To 10
				' With 32, index 13 gives X 96, Y 32.
				PotXIcon(I) = xPos
				PotYIcon(I) = yPos
				xPos += IconBreite
				I += 1
			Next
			yPos += IconHöhe
		Next

	End Sub

	Sub InitPositionSprite(ByVal SpriteBreite As Integer, ByVal SpriteHöhe As Integer)

		Dim dummyX As Integer
		Dim dummyY As Integer
		Dim I As Integer
		Dim xPos As Integer
		Dim yPos As Integer

		yPos = 0
		I = 0
		For dummyY = 1 To 6
			xPos = 0
			For dummyX = 1 To 10
				PotXSprite(I) = xPos
				PotYSprite(I) = yPos
				xPos += SpriteBreite
				I += 1
			Next
			yPos += SpriteHöhe
		Next

	End Sub

	''' <summary>
	''' Stores the pixel corner of each of the 240 map cells, 20 per row. These are screen positions
	''' and are unrelated to the tile numbers held in IconBuffer.
	''' </summary>
	Sub InitPositionMap(ByVal IconBreite As Integer, ByVal IconHöhe As Integer)

		Dim dummyX As Integer
		Dim dummyY As Integer
		Dim I As Integer
		Dim xPos As Integer
		Dim yPos As Integer

		yPos = 0
		I = 0
		For dummyY = 1 To 12
			xPos = 0
			For dummyX = 1 To 20
				IconBufferX(I) = xPos
				IconBufferY(I) = yPos
				xPos += IconBreite
				I += 1
			Next
			yPos += IconHöhe
		Next

	End Sub

	Sub InitPositionAmal(ByVal SpriteBreite As Integer, ByVal SpriteHöhe As Integer)

		Dim dummyX As Integer
		Dim dummyY As Integer
		Dim I As Integer
		Dim xPos As Integer
		Dim yPos As Integer

		yPos = 0
		I = 0
		For dummyY = 1 To 12
			xPos = 0
			For dummyX = 1 To 20
				SpriteBufferX(I) = xPos
				SpriteBufferY(I) = yPos
				xPos += SpriteBreite
				I += 1
			Next
			yPos += SpriteHöhe
		Next

	End Sub

	''' <summary>
	''' TheOffset is the map index of the window's top-left cell, and adding 10 after each row of 10
	''' skips the rest of the 20-wide map row. With TheOffset 22, rows start at 22, 42, 62, 82, 102
	''' and 122, and the last cell read is 131.
	''' </summary>
	Sub DrawSimpleIcon(ByVal TheOffset As Integer, ByVal IconBreite As Integer, ByVal IconHöhe As Integer)

		Dim dummyX As Integer
		Dim dummyY As Integer
		Dim I As Integer
		Dim x As Integer
		Dim y As Integer
		Dim IconNr As Byte

		I = 0 + TheOffset
		y = 0
		For dummyY = 1 To 6
			x = 0
			For dummyX = 1 To 10
				IconNr = IconBuffer(I)
				MYGDI.KopiereBitMap(1, x, y, PotXIcon(IconNr), PotYIcon(IconNr), IconBreite, IconHöhe, False)
				x += IconBreite
				I += 1
			Next
			y += IconHöhe
			I += 10
		Next

	End Sub

	Sub DrawSimpleSprite(ByVal TheOffset As Integer, ByVal SpriteBreite As Integer, ByVal SpriteHöhe As Integer)

		Dim dummyX As Integer
		Dim dummyY As Integer
		Dim I As Integer
		Dim x As Integer
		Dim y As Integer
		Dim SpriteNr As Byte

		I = 0 + TheOffset
		y = 0
		For dummyY = 1 To 6
			x = 0
			For dummyX = 1 To 10
				SpriteNr = AmalBuffer(I)
				' Zero marks an empty cell, so nothing is copied for it.
				If (SpriteNr <> 0) Then
					MYGDI.KopiereBitMap(2, x, y, PotXSprite(SpriteNr), PotYSprite(SpriteNr), SpriteBreite, SpriteHöhe, True)
				End If
				x += SpriteBreite
				I += 1
			Next
			y += SpriteHöhe
			I += 10
		Next

	End Sub

	''' <summary>
	''' Draws 11 vertical lines at x 0 to 320 and 7 horizontal lines at y 0 to 192, outlining the
	''' 10-by-6 grid of 32-pixel cells that the Draw routines fill.
	''' </summary>
	Sub DrawSimpleRaster(ByVal G As Graphics)

		Dim A As Integer
		Dim Pos As Integer

		Pos = 0
		For A = 1 To 11
			G.DrawLine(Pens.DarkGray, Pos, 0, Pos, 192)
			Pos += 32
		Next A
		Pos = 0
		For A = 1 To 7
			G.DrawLine(Pens.DarkGray, 0, Pos, 320, Pos)
			Pos += 32
		Next A

	End Sub

	Sub ClrKarte(ByVal TheWert As Byte)

		Dim I As Integer

		' Covers indices 0 to 240, one past the 240 map cells, which matches the 241 bytes the
		' file routines read and write.
		For I = 0 To 240
			IconBuffer(I) = TheWert
		Next I

	End Sub

	Sub PutKarte(ByVal TheOffset As Integer, ByVal TheWert As Byte)

		IconBuffer(TheOffset) = TheWert

	End Sub

	Function GetKarte(ByVal TheOffset As Integer) As Byte

		GetKarte = IconBuffer(TheOffset)

	End Function

	Sub LoadKarte(ByVal DateiName As String)

		Dim I As Integer
		' If the open fails, every later file call errors silently, leaving IconBuffer unchanged
		' and giving the caller no sign of failure.
		On Error Resume Next

		FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Read, OpenShare.Default, 240)
		For I = 0 To 240
			FileGet(1, IconBuffer(I))
		Next I
		FileClose(1)

	End Sub

	Sub SaveKarte(ByVal DateiName As String)

		Dim I As Integer
		On Error Resume Next

		FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Write, OpenShare.Default, 240)
		For I = 0 To 240
			FilePut(1, IconBuffer(I))
		Next I
		FileClose(1)

	End Sub

	Sub ClrAmal(ByVal TheWert As Byte)

		Dim I As Integer

		For I = 0 To 240
			AmalBuffer(I) = TheWert
		Next I

	End Sub

	Sub PutAmal(ByVal TheOffset As Integer, ByVal TheWert As Byte)

		AmalBuffer(TheOffset) = TheWert

	End Sub

	Function GetAmal(ByVal TheOffset As Integer) As Byte

		GetAmal = AmalBuffer(TheOffset)

	End Function

	Sub LoadAmal(ByVal DateiName As String)

		Dim I As Integer
		On Error Resume Next

		FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Read, OpenShare.Default, 240)
		For I = 0 To 240
			FileGet(1, AmalBuffer(I))
		Next I
		FileClose(1)

	End Sub

	Sub SaveAmal(ByVal DateiName As String)

		Dim I As Integer
		On Error Resume Next

		FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Write, OpenShare.Default, 240)
		For I = 0 To 240
			FilePut(1, AmalBuffer(I))
		Next I
		FileClose(1)

	End Sub

	Sub LoadMap(ByVal DateiName As String)

		Dim I As Integer
		On Error Resume Next

		' Each cell is stored as a tile byte followed by its sprite byte, so this layout does not
		' match the single-layer Karte and Amal files.
		FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Read, OpenShare.Default, 480)
		For I = 0 To 240
			FileGet(1, IconBuffer(I))
			FileGet(1, AmalBuffer(I))
		Next I
		FileClose(1)

	End Sub

	Sub SaveMap(ByVal DateiName As String)

		Dim I As Integer
		On Error Resume Next

		FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Write, OpenShare.Default, 480)
		For I = 0 To 240
			FilePut(1, IconBuffer(I))
			FilePut(1, AmalBuffer(I))
		Next I
		FileClose(1)

	End Sub

	''' <summary>
	''' Converts a pixel point to a map index by integer division. With X 100, Y 70 and 32-pixel
	''' cells, column 3 and row 2 give 3 + 2 * 20 = 43.
	''' </summary>
	Function HelpMap(ByVal X As Integer, ByVal Y As Integer, ByVal IconBreite As Integer, ByVal IconHöhe As Integer) As Integer

		Dim xPos As Integer
		Dim yPos As Integer

		xPos = 0 + X \ IconBreite
		yPos = 0 + Y \ IconHöhe
		HelpMap = xPos * 1 + yPos * 20

	End Function

End Module
