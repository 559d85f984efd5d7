''' <summary>
''' Constants naming the licensed executable and the mask that REGFORM hands to registration.
''' </summary>
Module REGMODUL
	Public Const MYNAME As String = "CALNELIA Karten-Amal Editor.exe"

	' Benutzer Lizenz // eindeutig bezeichnen
	Public Const MYMASKE As Integer = 4095
	Public Const MYALGO As Integer = 4095
	Public Const MYLEN As Integer = 106496
End Module
