' Collects four license inputs, stops with a message while any is empty, then has
' MYUSERREG.MakeLizenz build a license for MYNAME beside the running program and reports its
' Boolean result. Load must run before the button is clicked, because it sets APIPath and copies
' REGMODUL.MYMASKE into MYUSERREG.Maske.
Option Explicit On 
Public Class REGFORM
	Inherits System.Windows.Forms.Form

	Private APIPath As String

	' *******************************************************************************
	' Objekte
	' *******************************************************************************
	Private MYUSERREG As New cOTHERUSERREG
	' *******************************************************************************
	' Lizenz erstellen
	' *******************************************************************************
	Private Sub MYBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYBUTTON.Click
		If MYLIZENZTEXT.Text = "" Then
			MsgBox("Lizenz-Art und Lizenz-Name wurde NICHT eingegeben !!!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Programm-Meldung")
			Exit Sub
		End If
		If MYLIZENZKEYTEXT.Text = "" Then
			MsgBox("Lizenz-Key wurde NICHT eingegeben !!!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Programm-Meldung")
			Exit Sub
		End If
		If MYLIZENZIDEETEXT.Text = "" Then
			MsgBox("Lizenz-Idee wurde NICHT eingegeben !!!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Programm-Meldung")
			Exit Sub
		End If
		If MYLIZENZNUMBERTEXT.Text = "" Then
			MsgBox("Lizenz-Nummer wurde NICHT eingegeben !!!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Programm-Meldung")
			Exit Sub
		End If

		Cursor = Cursors.WaitCursor
		' Val keeps only the leading number, so "12abc" gives 12 and text with no leading digits
		' gives 0. CInt then rounds the result, and a value beyond Integer range throws.
		If (MYUSERREG.MakeLizenz(MYNAME, APIPath & MYNAME, MYLIZENZTEXT.Text, MYLIZENZKEYTEXT.Text, CInt(Val(MYLIZENZIDEETEXT.Text)), CInt(Val(MYLIZENZNUMBERTEXT.Text)))) Then
			MsgBox("Lizenz wurde erstellt :-)", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Programm-Meldung")
		Else
			MsgBox("Lizenz wurde NICHT erstellt :-(", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Programm-Meldung")
		End If
		Cursor = Cursors.Default
		Beep()
		' The form closes whether or not the license was made, so a failed attempt means opening
		' the form again.
		Close()
	End Sub

	Private Sub REGFORM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' The trailing backslash lets APIPath & MYNAME form a full file path.
		APIPath = Application.StartupPath & "\"
		MYUSERREG.Maske = REGMODUL.MYMASKE
	End Sub

	Private Sub REGFORM_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		MYUSERREG = Nothing
	End Sub

End Class
