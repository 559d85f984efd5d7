Option Explicit On 
''' <summary>
''' Programm-Prüfung und Benutzer-Lizenz. Die Lizenz-Datei liegt neben dem Programm, mit dessen
''' Namen und der Endung .lic; ihr Key muss zu dem passen, der aus ihren Werten berechnet wird.
''' </summary>
Public Class cOTHERUSERREG

	Public Maske As Integer
	Public Algo As Integer

	' *******************************************************************************
	' Programm prüfen: Datei da, Name gleich, nicht länger als erlaubt
	' *******************************************************************************
	Public Function CheckEXE(ByVal Pfad As String, ByVal Name As String, ByVal Länge As Integer) As Boolean
		If Not System.IO.File.Exists(Pfad) Then Return False
		If System.IO.Path.GetFileName(Pfad) <> Name Then Return False
		CheckEXE = (New System.IO.FileInfo(Pfad).Length <= Länge)
	End Function

	' *******************************************************************************
	' Lizenz prüfen
	' *******************************************************************************
	Public Function CheckLizenz(ByVal Name As String, ByVal Pfad As String) As Boolean
		Dim Zeilen() As String
		Try
			Zeilen = System.IO.File.ReadAllLines(LizenzDatei(Pfad))
			CheckLizenz = (Zeilen(1) = BerechneKey(Name, Zeilen(0), CInt(Zeilen(2)), CInt(Zeilen(3))))
		Catch
			CheckLizenz = False
		End Try
	End Function

	' *******************************************************************************
	' Lizenz erstellen: nur mit dem passenden Key wird die Datei geschrieben
	' *******************************************************************************
	Public Function MakeLizenz(ByVal Name As String, ByVal Pfad As String, ByVal LizenzText As String, ByVal LizenzKey As String, ByVal Idee As Integer, ByVal Nummer As Integer) As Boolean
		Dim Key As String = BerechneKey(Name, LizenzText, Idee, Nummer)
		If LizenzKey.Trim() <> Key Then Return False
		System.IO.File.WriteAllLines(LizenzDatei(Pfad), New String() {LizenzText, Key, CStr(Idee), CStr(Nummer)})
		MakeLizenz = True
	End Function

	Private Function LizenzDatei(ByVal Pfad As String) As String
		LizenzDatei = System.IO.Path.ChangeExtension(Pfad, ".lic")
	End Function

	' Vier Gruppen zu drei Hex-Ziffern: jede Gruppe mischt Name, Lizenz-Text, Idee und Nummer
	' weiter und nimmt davon die Bits der Maske.
	Private Function BerechneKey(ByVal Name As String, ByVal LizenzText As String, ByVal Idee As Integer, ByVal Nummer As Integer) As String
		Dim Wert As Long = Idee
		Dim Zeichen As Char
		Dim Gruppe As Integer
		Dim Key As String = ""

		For Each Zeichen In Name & LizenzText
			Wert = (Wert * 131 + AscW(Zeichen)) Mod 2147483647
		Next
		For Gruppe = 1 To 4
			Wert = (Wert * 48271 + Nummer + Gruppe) Mod 2147483647
			Key &= Hex((Wert >> 7) And Maske).PadLeft(3, "0"c) & If(Gruppe < 4, "-", "")
		Next
		BerechneKey = Key
	End Function

End Class
