Option Explicit On 
''' <summary>
''' Dialog mit dem Namen des Programms; Oky schließt ihn.
''' </summary>
Public Class INFOFORM
	Inherits System.Windows.Forms.Form

	Private Sub MYBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYBUTTON.Click
		Close()
	End Sub

End Class
