''' <summary>
''' Programm-Prüfung und Lizenz, mit Pfaden wie die Form sie baut (Ordner &amp; "\" &amp; Name).
''' </summary>
Public Class LizenzTests

	''' <summary>
	''' xUnit builds a new instance for each test, so each test gets its own empty temp folder and
	''' no license file carries over between tests.
	''' </summary>
	Private Ordner As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
	Private Programm As String = Ordner & "\" & REGMODUL.MYNAME
	Private Lizenz As String = Path.Combine(Ordner, Path.ChangeExtension(REGMODUL.MYNAME, ".lic"))
	Private USERREG As New cOTHERUSERREG With {.Maske = REGMODUL.MYMASKE, .Algo = REGMODUL.MYALGO}

	''' <summary>
	''' The key check fails before WriteAllLines runs, so no file may appear.
	''' </summary>
	<Fact> Sub FalscherKeyWirdAbgewiesenOhneDatei()
		Assert.False(USERREG.MakeLizenz(REGMODUL.MYNAME, Programm, "Test Lizenz", "ABC-123", 5, 7))
		Assert.False(File.Exists(Lizenz))
	End Sub

	''' <summary>
	''' A missing file makes ReadAllLines throw, which CheckLizenz turns into False; "falsch" can
	''' never equal the computed hex key.
	''' </summary>
	<Fact> Sub OhneOderMitVeränderterLizenzDateiIstDieLizenzNichtOky()
		Assert.False(USERREG.CheckLizenz(REGMODUL.MYNAME, Programm))
		File.WriteAllLines(Lizenz, New String() {"Test Lizenz", "falsch", "5", "7"})
		Assert.False(USERREG.CheckLizenz(REGMODUL.MYNAME, Programm))
	End Sub

	<Fact> Sub CheckEXEPrüftDateiNameUndLänge()
		Assert.False(USERREG.CheckEXE(Programm, REGMODUL.MYNAME, REGMODUL.MYLEN))
		File.WriteAllBytes(Path.Combine(Ordner, REGMODUL.MYNAME), New Byte(99) {})
		Assert.True(USERREG.CheckEXE(Programm, REGMODUL.MYNAME, REGMODUL.MYLEN))
		Assert.False(USERREG.CheckEXE(Programm, "Anderer Name.exe", REGMODUL.MYLEN))
		' The 100-byte file exceeds a limit of 99.
		Assert.False(USERREG.CheckEXE(Programm, REGMODUL.MYNAME, 99))
	End Sub

End Class
