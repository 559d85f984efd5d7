Partial Class MYKARTENAMALEDITORFORM
    Inherits System.Windows.Forms.Form

    'Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region " INIT Form "
    Friend WithEvents TheFrame As System.Windows.Forms.GroupBox
    Friend WithEvents MYTIP As System.Windows.Forms.ToolTip
    Friend WithEvents MYLOADDIALOG As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MYSAVEDIALOG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MYTIMER As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EDITORPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents YSCROLLER As System.Windows.Forms.VScrollBar
    Friend WithEvents XSCROLLER As System.Windows.Forms.HScrollBar
#End Region

    Friend WithEvents ICONSCHOWPIC As System.Windows.Forms.PictureBox
    Friend WithEvents ICONSHOWTEXT As System.Windows.Forms.TextBox
    Friend WithEvents ICONSCROLLER As System.Windows.Forms.VScrollBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SPRITESHOWPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SPRITESCROLLER As System.Windows.Forms.VScrollBar
    Friend WithEvents SPRITESHOWTEXT As System.Windows.Forms.TextBox
    Friend WithEvents IMPORTICONBUTTON As System.Windows.Forms.Button
    Friend WithEvents IMPORTSPRITEBUTTON As System.Windows.Forms.Button
    Friend WithEvents CLEARBUTTON As System.Windows.Forms.Button
    Friend WithEvents INFOBUTTON As System.Windows.Forms.Button
    Friend WithEvents LOADBUTTON As System.Windows.Forms.Button
    Friend WithEvents SAVEBUTTON As System.Windows.Forms.Button
    Friend WithEvents EditCheckMode As System.Windows.Forms.CheckBox
    Friend WithEvents REGBUTTON As System.Windows.Forms.Button

    'Windows Form-Designer erfordert die folgende Prozedur.
    'Sie kann mit dem Windows Form-Designer modifiziert werden.  
    'Verwenden Sie nicht den Code-Editor zur Bearbeitung.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MYKARTENAMALEDITORFORM))
        Me.TheFrame = New System.Windows.Forms.GroupBox
        Me.REGBUTTON = New System.Windows.Forms.Button
        Me.EditCheckMode = New System.Windows.Forms.CheckBox
        Me.SAVEBUTTON = New System.Windows.Forms.Button
        Me.LOADBUTTON = New System.Windows.Forms.Button
        Me.INFOBUTTON = New System.Windows.Forms.Button
        Me.CLEARBUTTON = New System.Windows.Forms.Button
        Me.IMPORTSPRITEBUTTON = New System.Windows.Forms.Button
        Me.IMPORTICONBUTTON = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.SPRITESHOWTEXT = New System.Windows.Forms.TextBox
        Me.SPRITESCROLLER = New System.Windows.Forms.VScrollBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.SPRITESHOWPIC = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ICONSCROLLER = New System.Windows.Forms.VScrollBar
        Me.ICONSHOWTEXT = New System.Windows.Forms.TextBox
        Me.ICONSCHOWPIC = New System.Windows.Forms.PictureBox
        Me.YSCROLLER = New System.Windows.Forms.VScrollBar
        Me.XSCROLLER = New System.Windows.Forms.HScrollBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.EDITORPIC = New System.Windows.Forms.PictureBox
        Me.MYTIP = New System.Windows.Forms.ToolTip(Me.components)
        Me.MYLOADDIALOG = New System.Windows.Forms.OpenFileDialog
        Me.MYSAVEDIALOG = New System.Windows.Forms.SaveFileDialog
        Me.MYTIMER = New System.Windows.Forms.Timer(Me.components)
        Me.TheFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'TheFrame
        '
        Me.TheFrame.Controls.Add(Me.REGBUTTON)
        Me.TheFrame.Controls.Add(Me.EditCheckMode)
        Me.TheFrame.Controls.Add(Me.SAVEBUTTON)
        Me.TheFrame.Controls.Add(Me.LOADBUTTON)
        Me.TheFrame.Controls.Add(Me.INFOBUTTON)
        Me.TheFrame.Controls.Add(Me.CLEARBUTTON)
        Me.TheFrame.Controls.Add(Me.IMPORTSPRITEBUTTON)
        Me.TheFrame.Controls.Add(Me.IMPORTICONBUTTON)
        Me.TheFrame.Controls.Add(Me.Label4)
        Me.TheFrame.Controls.Add(Me.SPRITESHOWTEXT)
        Me.TheFrame.Controls.Add(Me.SPRITESCROLLER)
        Me.TheFrame.Controls.Add(Me.Label3)
        Me.TheFrame.Controls.Add(Me.SPRITESHOWPIC)
        Me.TheFrame.Controls.Add(Me.Label2)
        Me.TheFrame.Controls.Add(Me.ICONSCROLLER)
        Me.TheFrame.Controls.Add(Me.ICONSHOWTEXT)
        Me.TheFrame.Controls.Add(Me.ICONSCHOWPIC)
        Me.TheFrame.Controls.Add(Me.YSCROLLER)
        Me.TheFrame.Controls.Add(Me.XSCROLLER)
        Me.TheFrame.Controls.Add(Me.Label1)
        Me.TheFrame.Controls.Add(Me.EDITORPIC)
        Me.TheFrame.Location = New System.Drawing.Point(16, 16)
        Me.TheFrame.Name = "TheFrame"
        Me.TheFrame.Size = New System.Drawing.Size(464, 320)
        Me.TheFrame.TabIndex = 0
        Me.TheFrame.TabStop = False
        '
        'REGBUTTON
        '
        Me.REGBUTTON.Location = New System.Drawing.Point(264, 280)
        Me.REGBUTTON.Name = "REGBUTTON"
        Me.REGBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.REGBUTTON.TabIndex = 15
        Me.REGBUTTON.Text = "REG"
        '
        'EditCheckMode
        '
        Me.EditCheckMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditCheckMode.Location = New System.Drawing.Point(360, 256)
        Me.EditCheckMode.Name = "EditCheckMode"
        Me.EditCheckMode.Size = New System.Drawing.Size(88, 16)
        Me.EditCheckMode.TabIndex = 2
        Me.EditCheckMode.Text = "Map/Amal"
        Me.MYTIP.SetToolTip(Me.EditCheckMode, "Wählt zwischen den 2 Bau-Modien ... ( [ ] = Karte und [+] = Amal )")
        '
        'SAVEBUTTON
        '
        Me.SAVEBUTTON.Enabled = False
        Me.SAVEBUTTON.Location = New System.Drawing.Point(264, 280)
        Me.SAVEBUTTON.Name = "SAVEBUTTON"
        Me.SAVEBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.SAVEBUTTON.TabIndex = 6
        Me.SAVEBUTTON.Text = "Save"
        Me.MYTIP.SetToolTip(Me.SAVEBUTTON, "Speichert die Karte ... ( .MAP )")
        Me.SAVEBUTTON.Visible = False
        '
        'LOADBUTTON
        '
        Me.LOADBUTTON.Location = New System.Drawing.Point(200, 280)
        Me.LOADBUTTON.Name = "LOADBUTTON"
        Me.LOADBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.LOADBUTTON.TabIndex = 5
        Me.LOADBUTTON.Text = "Load"
        Me.MYTIP.SetToolTip(Me.LOADBUTTON, "Ladet die Karte ... ( *.Map )")
        '
        'INFOBUTTON
        '
        Me.INFOBUTTON.Location = New System.Drawing.Point(392, 280)
        Me.INFOBUTTON.Name = "INFOBUTTON"
        Me.INFOBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.INFOBUTTON.TabIndex = 8
        Me.INFOBUTTON.Text = "Info"
        Me.MYTIP.SetToolTip(Me.INFOBUTTON, "Information")
        '
        'CLEARBUTTON
        '
        Me.CLEARBUTTON.Location = New System.Drawing.Point(328, 280)
        Me.CLEARBUTTON.Name = "CLEARBUTTON"
        Me.CLEARBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.CLEARBUTTON.TabIndex = 7
        Me.CLEARBUTTON.Text = "Flood"
        Me.MYTIP.SetToolTip(Me.CLEARBUTTON, "Löscht die Karte ...")
        '
        'IMPORTSPRITEBUTTON
        '
        Me.IMPORTSPRITEBUTTON.Location = New System.Drawing.Point(136, 280)
        Me.IMPORTSPRITEBUTTON.Name = "IMPORTSPRITEBUTTON"
        Me.IMPORTSPRITEBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.IMPORTSPRITEBUTTON.TabIndex = 4
        Me.IMPORTSPRITEBUTTON.Text = "Sprite"
        Me.MYTIP.SetToolTip(Me.IMPORTSPRITEBUTTON, "Importiert ein anderer Sprite-Satz ... ( *.BMP )")
        '
        'IMPORTICONBUTTON
        '
        Me.IMPORTICONBUTTON.Location = New System.Drawing.Point(72, 280)
        Me.IMPORTICONBUTTON.Name = "IMPORTICONBUTTON"
        Me.IMPORTICONBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.IMPORTICONBUTTON.TabIndex = 3
        Me.IMPORTICONBUTTON.Text = "Icon"
        Me.MYTIP.SetToolTip(Me.IMPORTICONBUTTON, "Importiert ein anderer Icon-Satz ... ( *.BMP )")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 280)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Conroll:"
        '
        'SPRITESHOWTEXT
        '
        Me.SPRITESHOWTEXT.Location = New System.Drawing.Point(408, 224)
        Me.SPRITESHOWTEXT.MaxLength = 2
        Me.SPRITESHOWTEXT.Name = "SPRITESHOWTEXT"
        Me.SPRITESHOWTEXT.ReadOnly = True
        Me.SPRITESHOWTEXT.Size = New System.Drawing.Size(40, 20)
        Me.SPRITESHOWTEXT.TabIndex = 1
        Me.SPRITESHOWTEXT.Text = "0"
        Me.MYTIP.SetToolTip(Me.SPRITESHOWTEXT, "Zeigt die Nummer des Sprites an ...")
        '
        'SPRITESCROLLER
        '
        Me.SPRITESCROLLER.LargeChange = 1
        Me.SPRITESCROLLER.Location = New System.Drawing.Point(420, 112)
        Me.SPRITESCROLLER.Maximum = 59
        Me.SPRITESCROLLER.Name = "SPRITESCROLLER"
        Me.SPRITESCROLLER.Size = New System.Drawing.Size(16, 104)
        Me.SPRITESCROLLER.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(408, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Sprite:"
        '
        'SPRITESHOWPIC
        '
        Me.SPRITESHOWPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SPRITESHOWPIC.Location = New System.Drawing.Point(408, 72)
        Me.SPRITESHOWPIC.Name = "SPRITESHOWPIC"
        Me.SPRITESHOWPIC.Size = New System.Drawing.Size(36, 36)
        Me.SPRITESHOWPIC.TabIndex = 10
        Me.SPRITESHOWPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.SPRITESHOWPIC, "Zeigt das gewählte Sprite an ...")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(360, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Icons:"
        '
        'ICONSCROLLER
        '
        Me.ICONSCROLLER.LargeChange = 1
        Me.ICONSCROLLER.Location = New System.Drawing.Point(372, 112)
        Me.ICONSCROLLER.Maximum = 59
        Me.ICONSCROLLER.Name = "ICONSCROLLER"
        Me.ICONSCROLLER.Size = New System.Drawing.Size(16, 104)
        Me.ICONSCROLLER.TabIndex = 11
        '
        'ICONSHOWTEXT
        '
        Me.ICONSHOWTEXT.Location = New System.Drawing.Point(360, 224)
        Me.ICONSHOWTEXT.MaxLength = 2
        Me.ICONSHOWTEXT.Name = "ICONSHOWTEXT"
        Me.ICONSHOWTEXT.ReadOnly = True
        Me.ICONSHOWTEXT.Size = New System.Drawing.Size(40, 20)
        Me.ICONSHOWTEXT.TabIndex = 0
        Me.ICONSHOWTEXT.Text = "0"
        Me.MYTIP.SetToolTip(Me.ICONSHOWTEXT, "Zeigt die Nummer vom Icon an ...")
        '
        'ICONSCHOWPIC
        '
        Me.ICONSCHOWPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ICONSCHOWPIC.Location = New System.Drawing.Point(360, 72)
        Me.ICONSCHOWPIC.Name = "ICONSCHOWPIC"
        Me.ICONSCHOWPIC.Size = New System.Drawing.Size(36, 36)
        Me.ICONSCHOWPIC.TabIndex = 5
        Me.ICONSCHOWPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.ICONSCHOWPIC, "Zeigt das gewählte Icon an ...")
        '
        'YSCROLLER
        '
        Me.YSCROLLER.LargeChange = 1
        Me.YSCROLLER.Location = New System.Drawing.Point(16, 48)
        Me.YSCROLLER.Maximum = 6
        Me.YSCROLLER.Name = "YSCROLLER"
        Me.YSCROLLER.Size = New System.Drawing.Size(16, 200)
        Me.YSCROLLER.TabIndex = 9
        '
        'XSCROLLER
        '
        Me.XSCROLLER.LargeChange = 1
        Me.XSCROLLER.Location = New System.Drawing.Point(32, 248)
        Me.XSCROLLER.Maximum = 10
        Me.XSCROLLER.Name = "XSCROLLER"
        Me.XSCROLLER.Size = New System.Drawing.Size(320, 16)
        Me.XSCROLLER.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Editor Display:"
        '
        'EDITORPIC
        '
        Me.EDITORPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EDITORPIC.Location = New System.Drawing.Point(32, 48)
        Me.EDITORPIC.Name = "EDITORPIC"
        Me.EDITORPIC.Size = New System.Drawing.Size(325, 196)
        Me.EDITORPIC.TabIndex = 0
        Me.EDITORPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.EDITORPIC, "Hier wird die Karte/Amal angezeigt und gebaut ...")
        '
        'MYLOADDIALOG
        '
        Me.MYLOADDIALOG.Filter = "Map Dateien (*.map)|*.map|Bmp Dateien (*.bmp)|*.bmp|Alle Dateien (*.*)|*.*"
        '
        'MYSAVEDIALOG
        '
        Me.MYSAVEDIALOG.Filter = "Map Dateien (*.map)|*.map|Alle Dateien (*.*)|*.*"
        '
        'MYTIMER
        '
        Me.MYTIMER.Enabled = True
        '
        'MYKARTENAMALEDITORFORM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(498, 351)
        Me.Controls.Add(Me.TheFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MYKARTENAMALEDITORFORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Karten & Amal-Editor"
        Me.TheFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
