<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class INFOFORM
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.MYBUTTON = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.MYBUTTON.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MYBUTTON.Location = New System.Drawing.Point(256, 72)
		Me.MYBUTTON.Name = "MYBUTTON"
		Me.MYBUTTON.Size = New System.Drawing.Size(56, 24)
		Me.MYBUTTON.TabIndex = 0
		Me.MYBUTTON.Text = "Oky"
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(304, 56)
		Me.Label1.TabIndex = 1
		Me.Label1.UseMnemonic = False
		Me.Label1.Text = REGMODUL.MYNAME & Chr(13) & Chr(10) & "Karten & Amal-Editor"
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(322, 104)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.MYBUTTON)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "INFOFORM"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Info ..."
		Me.ResumeLayout(False)
	End Sub
	Friend WithEvents MYBUTTON As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
