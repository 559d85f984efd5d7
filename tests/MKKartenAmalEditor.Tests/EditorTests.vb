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

	' Löst ein Ereignis eines Steuerelements aus, wie Windows Forms es bei Maus und Klick tut.
	Private Sub Auslösen(ByVal Steuerelement As Control, ByVal Name As String, ByVal Args As EventArgs)
		Steuerelement.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Steuerelement, New Object() {Args})
	End Sub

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

		' Ziehen mit der Maus über die Form, auch über den Rand der Ansicht hinaus
		Offsets = 0
		IconWahl = 7
		Using Editor As New MYKARTENAMALEDITORFORM
			Auslösen(Editor.EDITORPIC, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 2 * 32 + 5, 32 + 5, 0))
			Assert.Equal(7, GetKarte(22))
			Auslösen(Editor.EDITORPIC, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, -40, 5, 0))
			Auslösen(Editor.EDITORPIC, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10 * 32 + 5, 5, 0))
			Assert.Equal(0, GetKarte(10))
		End Using
	End Sub

	<Fact> Sub AbgebrochenesLadenLädtKeineKarte()
		Dim Datei As String = Path.Combine(Ordner, "Alt.map")
		ClrKarte(5)
		SaveMap(Datei)
		ClrKarte(9)
		Using Editor As New MYKARTENAMALEDITORFORM, Antwort As New Timer
			' Zuvor gewählte Datei; die Meldung bekommt OK, der Datei-Dialog Abbrechen.
			Editor.MYLOADDIALOG.FileName = Datei
			Antwort.Interval = 300
			AddHandler Antwort.Tick, Sub()
				For Each Dialog As Form In New ArrayList(Application.OpenForms)
					Dialog.DialogResult = If(Dialog.GetType().Name.Contains("MessageBox"), DialogResult.OK, DialogResult.Cancel)
				Next
			End Sub
			Antwort.Start()
			Auslösen(Editor.LOADBUTTON, "OnClick", EventArgs.Empty)
		End Using
		Assert.Equal(9, GetKarte(0))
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
