' Die Tests teilen die Puffer des Moduls, darum laufen sie nacheinander.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Karte und Amal über das Modul, wie die Form es aufruft, und das Zeichnen mit cGDI.
''' </summary>
Public Class EditorTests

	Private Ordner As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName

	' Bogen mit 10 x 6 Zellen; Farbe(Nr) füllt Zelle Nr, Rand(Nr) ihren Rand von 4 Punkten.
	Private Function Bogen(ByVal Name As String, ByVal Farbe As Func(Of Integer, Color), ByVal Rand As Func(Of Integer, Color)) As String
		Dim Bild As New Bitmap(320, 192)
		Dim G As Graphics = Graphics.FromImage(Bild)
		Dim Nr As Integer
		For Nr = 0 To 59
			G.FillRectangle(New SolidBrush(Rand(Nr)), (Nr Mod 10) * 32, (Nr \ 10) * 32, 32, 32)
			G.FillRectangle(New SolidBrush(Farbe(Nr)), (Nr Mod 10) * 32 + 4, (Nr \ 10) * 32 + 4, 24, 24)
		Next
		G.Dispose()
		Bogen = Path.Combine(Ordner, Name)
		Bild.Save(Bogen, Imaging.ImageFormat.Bmp)
		Bild.Dispose()
	End Function

	Private Function IconFarbe(ByVal Nr As Integer) As Color
		IconFarbe = Color.FromArgb(255, Nr * 4, 100, 200)
	End Function

	' Zeichnet wie EDITORPIC_Paint und gibt das Bild der Ansicht zurück.
	Private Function Ansicht() As Bitmap
		Ansicht = New Bitmap(325, 196)
		Dim G As Graphics = Graphics.FromImage(Ansicht)
		G.Clear(Color.Black)
		DrawSimpleIcon(Offsets, 32, 32)
		DrawSimpleSprite(Offsets, 32, 32)
		MYGDI.SchaueBackBuffer(G)
		G.Dispose()
	End Function

	Private Sub StarteGDI()
		MYGDI = New cGDI
		MYGDI.Aktiviere(325, 196)
		InitEdit()
		MYGDI.LeseBitMap(1, Bogen("Icon.bmp", AddressOf IconFarbe, AddressOf IconFarbe))
		MYGDI.LeseBitMap(2, Bogen("Sprite.bmp", Function(Nr) Color.Red, Function(Nr) If(Nr = 0, Color.Lime, Color.Black)))
		ClrKarte(0)
		ClrAmal(0)
	End Sub

	<Fact> Sub FormenStartenMitIhrenRessourcen()
		Using Editor As New MYKARTENAMALEDITORFORM, Dialog As New REGFORM
			Assert.Equal("Karten & Amal-Editor", Editor.Text)
			Assert.False(Editor.SAVEBUTTON.Visible)
			Assert.Equal("Oky", Dialog.MYBUTTON.Text)
		End Using
	End Sub

	<Fact> Sub MausSetztUndLöschtZellen()
		InitEdit()
		ClrKarte(0)
		ClrAmal(0)
		' Linke Taste in Zelle (2, 1) bei Offsets 43 (X 3, Y 2)
		Offsets = 3 + 2 * 20
		PutKarte(Offsets + 2 + 1 * 20, 7)
		PutAmal(Offsets + 2 + 1 * 20, 4)
		Assert.Equal(7, GetKarte(65))
		Assert.Equal(4, GetAmal(65))
		' Rechte Taste
		PutKarte(65, 0)
		Assert.Equal(0, GetKarte(65))
	End Sub

	<Fact> Sub FloodFülltKarteUndLeertAmal()
		PutAmal(239, 5)
		ClrKarte(9)
		ClrAmal(0)
		For I As Integer = 0 To 239
			Assert.Equal(9, GetKarte(I))
			Assert.Equal(0, GetAmal(I))
		Next
	End Sub

	<Fact> Sub SaveMapUndLoadMapGebenDieKarteGanzZurück()
		Dim Datei As String = Path.Combine(Ordner, "Test.map")
		Dim I As Integer
		For I = 0 To 240
			PutKarte(I, CByte(I Mod 60))
			PutAmal(I, CByte((I * 7) Mod 60))
		Next
		SaveMap(Datei)

		Dim Bytes() As Byte = File.ReadAllBytes(Datei)
		Assert.Equal(482, Bytes.Length)
		Assert.Equal(CByte(61 Mod 60), Bytes(2 * 61))
		Assert.Equal(CByte((61 * 7) Mod 60), Bytes(2 * 61 + 1))

		ClrKarte(0)
		ClrAmal(0)
		LoadMap(Datei)
		For I = 0 To 240
			Assert.Equal(CByte(I Mod 60), GetKarte(I))
			Assert.Equal(CByte((I * 7) Mod 60), GetAmal(I))
		Next

		' Eine fehlende Datei lässt die Karte, wie sie ist.
		LoadMap(Path.Combine(Ordner, "Fehlt.map"))
		Assert.Equal(CByte(61 Mod 60), GetKarte(61))
		Assert.Equal(CByte((61 * 7) Mod 60), GetAmal(61))
	End Sub

	<Fact> Sub IconsErscheinenInIhrerZelleAuchVerschoben()
		StarteGDI()
		PutKarte(1 + 1 * 20, 13)
		Assert.Equal(IconFarbe(13).ToArgb(), Ansicht().GetPixel(32 + 16, 32 + 16).ToArgb())
		Assert.Equal(IconFarbe(0).ToArgb(), Ansicht().GetPixel(16, 16).ToArgb())

		Offsets = 3 + 2 * 20
		PutKarte(Offsets + 4 + 5 * 20, 59)
		Assert.Equal(IconFarbe(59).ToArgb(), Ansicht().GetPixel(4 * 32 + 1, 5 * 32 + 30).ToArgb())
	End Sub

	<Fact> Sub SpritesSindAufSchwarzDurchsichtigUndNullBleibtLeer()
		StarteGDI()
		PutKarte(1 + 1 * 20, 13)
		PutAmal(1 + 1 * 20, 2)
		Dim Bild As Bitmap = Ansicht()
		Assert.Equal(Color.Red.ToArgb(), Bild.GetPixel(32 + 16, 32 + 16).ToArgb())
		Assert.Equal(IconFarbe(13).ToArgb(), Bild.GetPixel(32 + 1, 32 + 1).ToArgb())
		' Sprite 0 (grün am Rand) wird nicht gezeichnet
		Assert.Equal(IconFarbe(0).ToArgb(), Bild.GetPixel(1, 1).ToArgb())
	End Sub

	<Fact> Sub EinNeuerIconBogenÄndertDieAnsicht()
		StarteGDI()
		MYGDI.LöscheBitMap(1)
		MYGDI.LeseBitMap(1, Bogen("Andere.bmp", Function(Nr) Color.Yellow, Function(Nr) Color.Yellow))
		Assert.Equal(Color.Yellow.ToArgb(), Ansicht().GetPixel(16, 16).ToArgb())
	End Sub

End Class
