Option Explicit On 
''' <summary>
''' Zeichnet den Editor: Bitmap-Slots (0 Hilfs-Bild der Vorschau, 1 Icons, 2 Sprites) und der
''' Back-Buffer, in den die Zellen kopiert werden, bevor er auf die EDITORPIC kommt.
''' </summary>
Public Class cGDI

	Private BackBuffer As Bitmap
	Private GrafikBitMap(2) As Bitmap

	Public Sub Aktiviere(ByVal Breite As Integer, ByVal Höhe As Integer)
		BackBuffer = New Bitmap(Breite, Höhe)
	End Sub

	Public Sub DeAktiviere()
		BackBuffer.Dispose()
		BackBuffer = Nothing
	End Sub

	Public Sub LeseBitMap(ByVal Nr As Integer, ByVal Datei As String)
		Dim Bild As New Bitmap(Datei)
		' Als 32-Bit-Kopie: aus 24 Bit macht libgdiplus das durchsichtige Schwarz weiß.
		GrafikBitMap(Nr) = New Bitmap(Bild)
		Bild.Dispose()
	End Sub

	Public Sub LöscheBitMap(ByVal Nr As Integer)
		If Not GrafikBitMap(Nr) Is Nothing Then GrafikBitMap(Nr).Dispose()
		GrafikBitMap(Nr) = Nothing
	End Sub

	Public Sub NeueBitMap(ByVal Nr As Integer, ByVal Breite As Integer, ByVal Höhe As Integer)
		GrafikBitMap(Nr) = New Bitmap(Breite, Höhe)
	End Sub

	Public Function GetGrafikBitMap(ByVal Nr As Integer) As Bitmap
		GetGrafikBitMap = GrafikBitMap(Nr)
	End Function

	' Mit Trans bleiben die schwarzen Punkte der Quelle weg, das Ziel scheint dort durch.
	Public Sub CopyBlockBitMap(ByVal Quelle As Bitmap, ByVal QuelleX As Integer, ByVal QuelleY As Integer, ByVal Ziel As Bitmap, ByVal ZielX As Integer, ByVal ZielY As Integer, ByVal Breite As Integer, ByVal Höhe As Integer, ByVal Trans As Boolean)

		Dim G As Graphics = Graphics.FromImage(Ziel)
		Dim Attribute As New System.Drawing.Imaging.ImageAttributes

		If Trans Then Attribute.SetColorKey(Color.Black, Color.Black)
		G.DrawImage(Quelle, New Rectangle(ZielX, ZielY, Breite, Höhe), QuelleX, QuelleY, Breite, Höhe, GraphicsUnit.Pixel, Attribute)
		Attribute.Dispose()
		G.Dispose()

	End Sub

	Public Sub KopiereBitMap(ByVal Nr As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal QuelleX As Integer, ByVal QuelleY As Integer, ByVal Breite As Integer, ByVal Höhe As Integer, ByVal Trans As Boolean)
		CopyBlockBitMap(GrafikBitMap(Nr), QuelleX, QuelleY, BackBuffer, X, Y, Breite, Höhe, Trans)
	End Sub

	Public Sub SchaueBackBuffer(ByVal G As Graphics)
		G.DrawImage(BackBuffer, 0, 0)
	End Sub

End Class
