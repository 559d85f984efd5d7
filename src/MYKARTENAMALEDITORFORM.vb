' Edits a tile map made of two parallel layers of cells, a terrain layer (Karte) and a sprite
' layer (Amal), each laid out in rows of 20 cells, and loads or saves both layers as one binary
' file. On load the form checks the executable and a license, creates the cGDI drawing object,
' reads the tile position tables and loads the two source bitmaps. SAVEBUTTON only becomes usable
' when the license check passes. The mouse handlers turn a pixel position into a cell index, write
' the chosen icon or sprite number into the active layer and repaint. The paint handler builds
' both layers in GDI bitmap slot 0, shows it and then draws a grid over it. The block between #If
' False and #End If is excluded by the compiler, so none of its declarations are built.
Imports IniFile
Imports System.IO
Imports System.Xml
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.ComponentModel

'Alte Kopie des Moduls: die Form nutzt mKartenAmalEditorModul.vb
#If False Then
Module mKartenAmalEditorModul
#Region " Globale DECS "
    'Map
    Public XOffsetIcon As Integer = 0
    Public YOffsetIcon As Integer = 0
    ''' <summary>
    ''' Linear index of the top-left visible cell, set by the scrollers as X + Y * 20 and added to
    ''' every cell index when drawing and editing.
    ''' </summary>
    Public Offsets As Integer = 0

    'Drawing
    Public MYGDI As cGDI
    Public APIPath As String

    'Programm Parameter
    Public IconWahl As Byte = 0
    Public SpriteWahl As Byte = 0

    'Xml Values
    Public PotXIcon(59) As Integer
    ''' <summary>
    ''' Sixty entries each, 0 to 59; a layer value is used directly as the index here, so cell
    ''' values must stay within that range.
    ''' </summary>
    Public PotYIcon(59) As Integer
    Public PotXSprite(59) As Integer
    Public PotYSprite(59) As Integer

    'Character
    Public MEPlayer As cCharaterProp

    'Maus Cursor
    Public XMaus As Integer = 0              'X
    Public YMaus As Integer = 0              'Y

    'Security-Key
    Public AktivCode() As Byte

    Public MYUSERREG As cUserReg
#End Region 'Globale DECS

#Region " Globale PROCs "
    Public Sub InitEdit()

        Dim ReadXml As New cReadXmlFile

        'Init Xml
        ReadXml.LoadData(APIPath & "EditPotHP.ini")
        ReadXml.ReadEndTag(1)
        ReadXml.ReadEndTag(1)

        'Parameters
        Dim n As Integer
        For n = 0 To 59
            ' Icon n reads its source pixel position from the keys Potx<n> and Poty<n>.
            PotXIcon(n) = ReadXml.ReadValueLng("Potx" & n)
            PotYIcon(n) = ReadXml.ReadValueLng("Poty" & n)
        Next n
        For n = 0 To 59
            ' & binds more loosely than +, so n + 60 is computed first: n = 5 reads Potx65, which
            ' places the sprite keys 60..119 after the icon keys 0..59.
            PotXSprite(n) = ReadXml.ReadValueLng("Potx" & n + 60)
            PotYSprite(n) = ReadXml.ReadValueLng("Poty" & n + 60)
        Next n

    End Sub

    Public Sub DrawSimpleIcon(ByVal Offset As Integer, ByVal hDestWidth As Integer, ByVal hDestHeight As Integer)

        Dim IconIn As Integer
        Dim hSourOffset As Integer, hDestOffset As Integer
        Dim IconX As Integer
        Dim IconY As Integer
        Dim nn As Integer
        Dim y As Integer
        Dim x As Integer

        'Draw
        IconIn = 1
        '19*11
        For IconY = 0 To 11
            For IconX = 0 To 19
                ' Row-major cell index with stride 20: IconX = 3, IconY = 2 at Offsets = 0 gives
                ' cell 43.
                nn = Offsets + (IconX * 1 + IconY * 20)
                ' Value 0 marks an empty cell and leaves the back buffer untouched there.
                If Karte(nn) <> 0 Then
                    'Get X
                    x = PotXIcon(Karte(nn))
                    'Get Y
                    y = PotYIcon(Karte(nn))
                    'YX
                    hDestOffset = 0 * 1 + (IconY * 32) * MYGDI.GetGrafikBitMapWidth(0) + (IconX * 32) * 1
                    ' Source offset is row y times the icon sheet width plus column x, both taken
                    ' from the position tables.
                    hSourOffset = 0 * 1 + y * MYGDI.GetGrafikBitMapWidth(1) + x * 1
                    MYGDI.CopyBlockBitMap(MYGDI.GetGrafikBitMap(1), hSourOffset, MYGDI.GetGrafikBitMapWidth(1), MYGDI.GetGrafikBitMap(0), hDestOffset, MYGDI.GetGrafikBitMapWidth(0), hDestWidth, hDestHeight, False)
                End If
            Next IconX
        Next IconY

    End Sub

    Public Sub DrawSimpleSprite(ByVal Offset As Integer, ByVal hDestWidth As Integer, ByVal hDestHeight As Integer)

        Dim IconIn As Integer
        Dim hSourOffset As Integer, hDestOffset As Integer
        Dim IconX As Integer
        Dim IconY As Integer
        Dim nn As Integer
        Dim y As Integer
        Dim x As Integer


        'Draw
        IconIn = 2
        '19*11
        'Char Drawing
        For IconY = 0 To 11
            For IconX = 0 To 19
                nn = Offsets + (IconX * 1 + IconY * 20)
                If Amal(nn) <> 0 Then
                    'Get X
                    x = PotXSprite(Amal(nn))
                    'Get Y
                    y = PotYSprite(Amal(nn))
                    'YX
                    hDestOffset = 0 * 1 + (IconY * 32) * MYGDI.GetGrafikBitMapWidth(0) + (IconX * 32) * 1
                    hSourOffset = 0 * 1 + y * MYGDI.GetGrafikBitMapWidth(2) + x * 1
                    ' Sprites are copied transparently with black as the key, so terrain drawn
                    ' earlier shows around them; this only works if DrawSimpleIcon has already
                    ' run.
                    MYGDI.CopyTransBlockBitMap(MYGDI.GetGrafikBitMap(2), hSourOffset, MYGDI.GetGrafikBitMapWidth(2), MYGDI.GetGrafikBitMap(0), hDestOffset, MYGDI.GetGrafikBitMapWidth(0), hDestWidth, hDestHeight, Color.Black)
                End If
            Next IconX
        Next IconY

    End Sub

    Public Sub DrawSimpleRaster(ByVal hdc As System.Drawing.Graphics)

        Dim IconX As Integer
        Dim IconY As Integer
        Dim x As Integer
        Dim y As Integer
        Dim Brush As Pen

        '19*16
        Brush = Pens.Gray

        y = 0
        ' Draws 16 rows of 20 outlines at a 32-pixel pitch; a 31-wide rectangle outline spans 32
        ' pixels, so neighbouring outlines sit side by side without overlapping.
        For IconY = 0 To 15
            For x = 0 To 19
                hdc.DrawRectangle(Brush, 0 + (x * 32), 0 + (y * 32), 31, 31)
            Next x
            y = y + 1
        Next IconY

        'Protokoll
        hdc.DrawLine(Pens.Yellow, 0, 0, XMaus, YMaus)

    End Sub

    Public Sub ClrKarte(ByVal nrOfIcon As Integer)

        Dim x As Integer

        ' Fills all 240 cells (12 rows of 20) with one value, whatever Offsets is.
        For x = 0 To (12 * 20) - 1
            Karte(x) = nrOfIcon
        Next x

    End Sub

    Public Sub ClrAmal(ByVal nrOfSprite As Integer)

        Dim x As Integer

        For x = 0 To (12 * 20) - 1
            Amal(x) = nrOfSprite
        Next x

    End Sub

    Public Sub LoadMap(ByVal File As String)

        ' The stream is opened before Try, so a failed open throws without reaching Finally; once
        ' it is open, Finally closes the reader and the stream even if a read fails.
        Dim FFile As New FileStream(File, FileMode.Open)
        Dim MYBINREAD As New BinaryReader(FFile)
        Dim x As Integer

        Try
            'Icons
            For x = 0 To (20 * 12) - 1
                ' File layout is 240 Int32 terrain values followed by 240 Int32 sprite values,
                ' 1920 bytes, in the order SaveMap writes them; a shorter file makes ReadInt32
                ' throw after the cells read so far have already been overwritten.
                Karte(x) = MYBINREAD.ReadInt32
            Next x

            'Sprites
            For x = 0 To (20 * 12) - 1
                Amal(x) = MYBINREAD.ReadInt32
            Next x

        Finally
            MYBINREAD.Close()
            MYBINREAD = Nothing
            FFile.Close()
            FFile = Nothing
        End Try

    End Sub

    Public Sub SaveMap(ByVal File As String)

        ' FileMode.Create truncates an existing file, so each save writes the full layout from the
        ' start.
        Dim FFile As New FileStream(File, FileMode.Create)
        Dim MYBINWRITE As New BinaryWriter(FFile)
        Dim x As Integer

        Try
            'Icons
            For x = 0 To (20 * 12) - 1
                MYBINWRITE.Write(Karte(x))
            Next x

            'Sprites
            For x = 0 To (20 * 12) - 1
                MYBINWRITE.Write(Amal(x))
            Next x

        Finally
            MYBINWRITE.Close()
            MYBINWRITE = Nothing
            FFile.Close()
            FFile = Nothing
        End Try

    End Sub

    Public Sub PutKarte(ByVal Point As Integer, ByVal Nr As Integer)

        ' No range check; Point comes from the mouse handlers as Offsets plus the visible cell
        ' index.
        Karte(Point) = Nr

    End Sub

    Public Sub PutAmal(ByVal Point As Integer, ByVal Nr As Integer)

        Amal(Point) = Nr

    End Sub


#End Region 'Globale PROCs

End Module

#End If
Public Class MYKARTENAMALEDITORFORM

    ''' <summary>
    ''' Windows Forms and its file dialogs need a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New MYKARTENAMALEDITORFORM)
    End Sub

#Region " Windows FORM Code "

    'Form will in den STARTUPPFAD starten. Der Pfad ist wichtig, weil hier die 
    'alle Dateien sind !!!

    Public Sub New()
        MyBase.New()

        '
        ' Erforderlich für die Windows Form-Designerunterstützung
        '
        InitializeComponent()

    End Sub

#End Region

#Region " Form-Load "
    Private Sub MYKARTENAMALEDITORFORM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set Path
        APIPath = Application.StartupPath & "\"
        ' APIPath, set just above, ends in a backslash so file names can be appended directly; it
        ' must be set before the executable check and before InitEdit reads its ini file.
        MYUSERREG.Maske = &HFFF
        MYUSERREG.Algo = &HFFF

        'Check APP
        If MYUSERREG.CheckEXE(APIPath & "CALNELIA Karten-Amal Editor.exe", "CALNELIA Karten-Amal Editor.exe", &H1A000) = True Then

            'Inits Class 
            MYGDI = New cGDI

            'Starte GDI & JoyStick
            MYGDI.Aktiviere(EDITORPIC.Width, EDITORPIC.Height)

            'Load Dato
            InitEdit()

            'Set BitMap
            MYGDI.LeseBitMap(1, "Icon.BMP")
            ' Bitmap slots: 0 is the drawing target, 1 holds the icon sheet and 2 holds the sprite
            ' sheet; the import buttons replace slots 1 and 2.
            MYGDI.LeseBitMap(2, "Sprite.BMP")

            'Init Kartenposition
            Offsets = 0
            XMaus = 0
            YMaus = 0

            'Sichere Fenster :-)
            SAVEBUTTON.Enabled = False
            ' Saving stays hidden and the title shows the unregistered state unless the license
            ' check below succeeds.
            SAVEBUTTON.Visible = False
            Me.Text = "NICHT REGESTRIERT !!!"

            'Check Lizenz
            If MYUSERREG.CheckLizenz("CALNELIA Karten-Amal Editor.exe", APIPath & "CALNELIA Karten-Amal Editor.exe") = True Then

                'Master Login :-)
                SAVEBUTTON.Enabled = True
                ' With a valid license the register button is no longer needed, so it is hidden.
                SAVEBUTTON.Visible = True
                REGBUTTON.Enabled = False
                REGBUTTON.Visible = False
                Me.Text = "Karten & Amal-Editor"

            Else

                'Abbruch
                MsgBox("Lizenz ist NICHT Oky :-(", 64, "Programm-Meldung")
                SAVEBUTTON.Enabled = False
                SAVEBUTTON.Visible = False
                Me.Text = "NICHT REGESTRIERT !!!"

            End If

        Else

            'Sichere Fenster :-)
            MsgBox("Programm ist NICHT Oky :-(" & Chr(13) & "Vieleicht ist es ein VIRUS !!!", 64, "Programm-Meldung")
            End
            SAVEBUTTON.Enabled = False
            SAVEBUTTON.Visible = False
            Me.Text = "NICHT REGESTRIERT !!!"

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Both layers are built in the back buffer and shown before the grid is drawn, so the grid
    ''' lines end up on top of the tiles.
    ''' </summary>
    Private Sub EDITORPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EDITORPIC.Paint

        'Clear BackBuffer
        e.Graphics.Clear(Color.Black)

        'Draw Map 20*12
        DrawSimpleIcon(Offsets, 32, 32)

        'Draw Character
        DrawSimpleSprite(Offsets, 32, 32)

        'Raster
        MYGDI.SchaueBackBuffer(e.Graphics)
        DrawSimpleRaster(e.Graphics)

    End Sub

#Region " Form-Close "
    Private Sub MYKARTENAMALEDITORFORM_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        'Kill GDI Bitmap & API
        MYGDI.LöscheBitMap(1)
        MYGDI.LöscheBitMap(2)
        ' Both sheets are released before DeAktiviere shuts down the drawing object.
        MYGDI.DeAktiviere()

    End Sub

#End Region

    ''' <summary>
    ''' Slot 0 is recreated as a 32x32 preview, filled from the icon sheet at the selected icon's
    ''' table position, drawn and then released; the editor paint uses the same slot as its back
    ''' buffer.
    ''' </summary>
    Private Sub ICONSCHOWPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ICONSCHOWPIC.Paint

        e.Graphics.Clear(Color.Black)

        'Drawing
        MYGDI.NeueBitMap(0, 32, 32)
        MYGDI.CopyBlockBitMap(MYGDI.GetGrafikBitMap(1), PotXIcon(IconWahl), PotYIcon(IconWahl), MYGDI.GetGrafikBitMap(0), 0, 0, 32, 32, False)
        e.Graphics.DrawImage(MYGDI.GetGrafikBitMap(0), 0, 0)
        MYGDI.LöscheBitMap(0)

    End Sub

    ''' <summary>
    ''' Works like the icon preview but copies opaquely, so the sprite's black background stays
    ''' visible.
    ''' </summary>
    Private Sub SPRITESHOWPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SPRITESHOWPIC.Paint

        e.Graphics.Clear(Color.Black)

        'Drawing
        MYGDI.NeueBitMap(0, 32, 32)
        MYGDI.CopyBlockBitMap(MYGDI.GetGrafikBitMap(2), PotXSprite(SpriteWahl), PotYSprite(SpriteWahl), MYGDI.GetGrafikBitMap(0), 0, 0, 32, 32, False)
        e.Graphics.DrawImage(MYGDI.GetGrafikBitMap(0), 0, 0)
        MYGDI.LöscheBitMap(0)

    End Sub

#Region " Info-Button "
    Private Sub INFOBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INFOBUTTON.Click

        Dim dlg As New INFOFORM
        Beep()
        ' ShowDialog blocks until the dialog closes, and a modal form is not disposed on close, so
        ' it is disposed here.
        dlg.ShowDialog()
        dlg.Dispose()
        dlg = Nothing

    End Sub

#End Region
#Region " Scroller "
    Private Sub ICONSCROLLER_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ICONSCROLLER.Scroll
        ' IconWahl is a Byte, so the scroller value must fit in 0..255 and must also be a valid
        ' index into the icon position tables used by the preview paint.
        IconWahl = ICONSCROLLER.Value
        ICONSHOWTEXT.Text = IconWahl.ToString
        ICONSCHOWPIC.Refresh()
    End Sub

    Private Sub SPRITESCROLLER_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SPRITESCROLLER.Scroll
        SpriteWahl = SPRITESCROLLER.Value
        SPRITESHOWTEXT.Text = SpriteWahl.ToString
        SPRITESHOWPIC.Refresh()
    End Sub

#End Region
#Region " Edit-Button "
    Private Sub EditCheckMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCheckMode.CheckedChanged
        ' Checked selects the sprite layer for mouse edits; this handler itself only beeps in
        ' either case.
        If EditCheckMode.Checked = True Then
            Beep()
        Else
            Beep()
        End If
    End Sub

#End Region
#Region " Mouse-CLICK "
    Private Sub EDITORPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EDITORPIC.MouseDown

        Dim XOff As Integer
        Dim YOff As Integer
        Dim MPOS As Integer

        'Zeiger - Orientiertes Programmieren
        'Set Point
        XMaus = e.X
        ' The last pointer position feeds the yellow line that DrawSimpleRaster draws from the
        ' origin.
        YMaus = e.Y

        'Berechne X/Y
        XOff = 0 + (e.X \ 32)
        ' Integer division maps pixels to cells, and only columns 0..9 and rows 0..5 pass the
        ' check below: e.X = 70, e.Y = 40 gives column 2, row 1, which at Offsets = 0 becomes MPOS
        ' = 2 + 20 = 22.
        YOff = 0 + (e.Y \ 32)

        'Nur Zellen der Ansicht 10*6
        If e.X < 0 Or e.Y < 0 Or XOff > 9 Or YOff > 5 Then Exit Sub

        'Anzeige Kartensprung
        MPOS = Offsets + (XOff * 1 + YOff * 20)

        'Linke Maus-Taste
        If e.Button = MouseButtons.Left Then

            'Steuerung
            If EditCheckMode.Checked = False Then

                'Bau - A : Karte bauen
                PutKarte(MPOS, IconWahl)

            Else

                'Bau - B : Amal bewegen
                PutAmal(MPOS, SpriteWahl)

            End If

            'Refresh zeitgesteuert
            EDITORPIC.Refresh()

        End If

        'Rechte Maus-Taste
        If e.Button = MouseButtons.Right Then

            'Steuerung
            If EditCheckMode.Checked = False Then

                'Bau - A : Karte bauen
                PutKarte(MPOS, 0)

            Else

                'Bau - B : Amal bewegen
                PutAmal(MPOS, 0)

            End If

            'Refresh zeitgesteuert
            EDITORPIC.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' Dragging with a button held writes only to the terrain layer, so sprites are placed by
    ''' clicking; in sprite mode a move still repaints but writes nothing. e.Button must equal
    ''' exactly one button, so with both held nothing is written.
    ''' </summary>
    Private Sub EDITORPIC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EDITORPIC.MouseMove

        Dim XOff As Integer
        Dim YOff As Integer
        Dim MPOS As Integer

        'Zeiger - Orientiertes Programmieren
        'Set Point
        XMaus = e.X
        YMaus = e.Y

        'Berechne X/Y
        XOff = 0 + (e.X \ 32)
        YOff = 0 + (e.Y \ 32)

        'Nur Zellen der Ansicht 10*6
        If e.X < 0 Or e.Y < 0 Or XOff > 9 Or YOff > 5 Then Exit Sub

        'Anzeige Kartensprung
        MPOS = Offsets + (XOff * 1 + YOff * 20)

        'Linke Maus-Taste
        If e.Button = MouseButtons.Left Then

            'Steuerung
            If EditCheckMode.Checked = False Then

                'Bau - A : Karte bauen
                PutKarte(MPOS, IconWahl)

            End If

            'Refresh zeitgesteuert
            EDITORPIC.Refresh()

        End If

        'Rechte Maus-Taste
        If e.Button = MouseButtons.Right Then

            'Steuerung
            If EditCheckMode.Checked = False Then

                'Bau - A : Karte bauen
                PutKarte(MPOS, 0)

            End If

            'Refresh zeitgesteuert
            EDITORPIC.Refresh()

        End If
    End Sub

#End Region
#Region " Bew. der Map "
    Private Sub XSCROLLER_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles XSCROLLER.Scroll
        XOffsetIcon = XSCROLLER.Value
        ' Both scrollers rebuild the same Offsets from both values with stride 20: X = 3, Y = 2
        ' gives 43.
        Offsets = XSCROLLER.Value + YSCROLLER.Value * 20
        EDITORPIC.Refresh()
    End Sub

    Private Sub YSCROLLER_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles YSCROLLER.Scroll
        YOffsetIcon = YSCROLLER.Value
        Offsets = XSCROLLER.Value + YSCROLLER.Value * 20
        EDITORPIC.Refresh()
    End Sub

#End Region
#Region " Button-Klicks "
    Private Sub CLEARBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLEARBUTTON.Click
        If MsgBox("Willst Du wirklich alles löschen ???", MsgBoxStyle.Question + MsgBoxStyle.OKCancel, "Programm-Meldung") = MsgBoxResult.Cancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Clear fills the terrain with the currently chosen icon rather than zero, and empties the
        ' sprite layer.
        ClrKarte(IconWahl)
        ClrAmal(0)
        EDITORPIC.Refresh()
        Beep()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub IMPORTICONBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMPORTICONBUTTON.Click
        If MsgBox("Willst Du wirklich andere Icons laden ???", MsgBoxStyle.Question + MsgBoxStyle.OKCancel, "Programm-Meldung") = MsgBoxResult.Cancel Then Exit Sub
        If MYLOADDIALOG.ShowDialog() <> DialogResult.OK Then Exit Sub
        If MYLOADDIALOG.FileName = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The old sheet in slot 1 is freed before the new file is read into it; only the preview
        ' is repainted, and the editor picture picks up the new sheet on its next paint.
        MYGDI.LöscheBitMap(1)
        MYGDI.LeseBitMap(1, MYLOADDIALOG.FileName)
        ICONSCHOWPIC.Refresh()
        Beep()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub IMPORTSPRITEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMPORTSPRITEBUTTON.Click
        If MsgBox("Willst Du wirklich andere Sprites laden ???", MsgBoxStyle.Question + MsgBoxStyle.OKCancel, "Programm-Meldung") = MsgBoxResult.Cancel Then Exit Sub
        If MYLOADDIALOG.ShowDialog() <> DialogResult.OK Then Exit Sub
        If MYLOADDIALOG.FileName = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        MYGDI.LöscheBitMap(2)
        MYGDI.LeseBitMap(2, MYLOADDIALOG.FileName)
        SPRITESHOWPIC.Refresh()
        Beep()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LOADBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOADBUTTON.Click
        If MsgBox("Willst Du wirklich die Karte laden ???", MsgBoxStyle.Question + MsgBoxStyle.OKCancel, "Programm-Meldung") = MsgBoxResult.Cancel Then Exit Sub
        If MYLOADDIALOG.ShowDialog() <> DialogResult.OK Then Exit Sub
        If MYLOADDIALOG.FileName = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' LoadMap overwrites both layers in place, and the repaint shows the result at the current
        ' Offsets.
        LoadMap(MYLOADDIALOG.FileName)
        EDITORPIC.Refresh()
        Beep()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SAVEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVEBUTTON.Click
        If MsgBox("Willst Du wirklich die Karte speichern ???", MsgBoxStyle.Question + MsgBoxStyle.OKCancel, "Programm-Meldung") = MsgBoxResult.Cancel Then Exit Sub
        If MYSAVEDIALOG.ShowDialog() <> DialogResult.OK Then Exit Sub
        If MYSAVEDIALOG.FileName = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' No repaint follows, because saving leaves both layers unchanged.
        SaveMap(MYSAVEDIALOG.FileName)
        Beep()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

    Private Sub MYKARTENAMALEDITORFORM_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Beep()
        ' Only OK lets the form close; Cancel, or dismissing the box, sets e.Cancel and keeps the
        ' editor open.
        If MsgBox("Soll das Programm wirklich beendet werden ???", MsgBoxStyle.Question + MsgBoxStyle.OKCancel, "System-Meldung") = MsgBoxResult.Ok Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub MYTIMER_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYTIMER.Tick

    End Sub

    Private Sub REGBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REGBUTTON.Click
        Dim dlg As New REGFORM
        Beep()
        dlg.ShowDialog()
        dlg.Dispose()
        dlg = Nothing
    End Sub

    Private Sub MYKARTENAMALEDITORFORM_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

End Class
