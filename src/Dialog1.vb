''' <summary>
''' Cuts a rectangle out of a picture, shows the cut and saves it as a numbered bitmap, and loads
''' saved cuts into a row of small picture boxes. A left-button drag on PictureBox1 fills ptStart,
''' ptEnd and rect, and releasing the button puts the cut into PictureBox2. A double-click on
''' PictureBox2 saves that image under a name built from bytewert and ae. Label1's text sets
''' bytewert and ae and then loads the matching file into PictureBox2 and one of PictureBox4 to
''' PictureBox11. strImgFile is shared state: each caller sets it immediately before laden_test01 or
''' message01 reads it, so that order must be kept.
''' </summary>
Public Class Dialog1

    Public Sub New()
        InitializeComponent()
        AddHandler PictureBox1.MouseMove, AddressOf PictureBox1_MouseMove
    End Sub

    Private Sub PictureBox3_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseClick


    End Sub

    ''' <summary>
    ''' Begins a drag of PictureBox3, which lasts until MouseUp clears the flag.
    ''' </summary>
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox3.MouseDown
        isTracking = True
    End Sub

    Private Sub PictureBox3_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox3.MouseMove
        If isTracking Then
            ' MousePosition is in screen coordinates, so it is turned into the form's own before it
            ' becomes Location; the box's corner follows the cursor.
            PictureBox3.Location = PointToClient(MousePosition)


        End If
        ' This hint is written on every move over PictureBox3, whether or not a drag is running.
        TextBox1.Text = "Linke maustaste dann nach oben ziehen noch Fehle"
        TextBox1.ForeColor = Color.Red
    End Sub

    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox3.MouseUp

        isTracking = False
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' Crops the current rect out of PictureBox1's image and shows the result in PictureBox2,
        ' which resizes to it through AutoSize. A selection without width or height cuts nothing.
        If ((ptStart.X <= ptEnd.X) Or (ptStart.Y <= ptEnd.Y)) And rect.Width > 0 And rect.Height > 0 Then PictureBox2.Image = GetPicturePart(PictureBox1.Image, rect)

    End Sub

    ''' <summary>
    ''' Copies the pixels inside Region into a new bitmap of exactly Region's size, placed at its
    ''' origin. For example, Region (10, 20, 30, 40) gives a 30 by 40 bitmap holding source pixels x
    ''' 10 to 39 and y 20 to 59. The caller passes PictureBox1's client coordinates, so these match
    ''' image pixels only when the image is drawn unscaled from the top-left corner.
    ''' </summary>
    Function GetPicturePart(ByVal SourceImage As Image, ByVal Region As Rectangle) As Bitmap


        Dim Result As Bitmap = New Bitmap(Region.Width, Region.Height)

        ' Using disposes the Graphics object once drawing ends; the bitmap itself stays with the
        ' caller.
        Using g As Graphics = Graphics.FromImage(Result)
            g.DrawImage(SourceImage, New Rectangle(0, 0, Region.Width, Region.Height), Region, GraphicsUnit.Pixel)
        End Using

        Return Result
    End Function

    ''' <summary>
    ''' Only the left button starts a selection, matching the left-button test in the MouseMove
    ''' handler.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown

        If e.Button = MouseButtons.Left Then
            ' Repainting drops anything drawn over the box before the new start point is taken.
            PictureBox1.Refresh()
            ptStart.X = e.X
            ptStart.Y = e.Y
            End If


    End Sub

    ''' <summary>
    ''' This handler is wired in the constructor rather than through Handles.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' While the left button is held, rect spans ptStart and the cursor, whichever way it moves.
        If e.Button = MouseButtons.Left Then
            ptEnd = e.Location
            rect = New Rectangle(Math.Min(ptStart.X, ptEnd.X), Math.Min(ptStart.Y, ptEnd.Y), Math.Abs(ptEnd.X - ptStart.X), Math.Abs(ptEnd.Y - ptStart.Y))
        End If
    End Sub
    Private Sub Speichern01()

        ' Saves whatever PictureBox2 currently shows, meaning the last cut or the image loaded by
        ' laden_test or laden_test01.
        bmap = PictureBox2.Image
        ' With bytewert 7 and ae "a" this gives "bild\bild7a.bmp", the name that laden_test loads.
        strImgFile = "bild\bild" & bytewert & ae & ".bmp"

        message01()

    End Sub
    ''' <summary>
    ''' Records PictureBox3's current position and size in wertX, wertY, hoch and breite.
    ''' </summary>
    Private Sub hatnichtgeklappt()


        wertY = PictureBox3.Location.Y
        wertX = PictureBox3.Location.X
        hoch = PictureBox3.Height
        breite = PictureBox3.Width
    End Sub
    ''' <summary>
    ''' Reads bmap and strImgFile, so both must be set before the call, as Speichern01 and Speichern
    ''' do. Nothing is written unless the user answers Yes. The second question then opens the file
    ''' with whatever program the shell associates with .bmp.
    ''' </summary>
    Private Sub message01()


        If (MessageBox.Show("Bild speichern als " + strImgFile + " ?", "Bild speichern?", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
            bmap.Save(strImgFile, Imaging.ImageFormat.Bmp)
            ' The confirmation shows only the number, not the full path.
            MessageBox.Show("Bild wurde gespeichert als " & bytewert, "Bild wurde gespeichert", MessageBoxButtons.OK, _
       MessageBoxIcon.Information)
            If (MessageBox.Show("Bilddatei mit dem Standardprogramm öffnen?", _
                "Bilddatei öffnen?", MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                'Bilddatei öffnen, falls der Nutzer "Ja" geklickt hat.
                System.Diagnostics.Process.Start(strImgFile)
            End If
        End If
    End Sub

    Private Sub Speichern()

        bmap = PictureBox2.Image
        ' Unlike Speichern01, this writes to a fixed absolute folder and leaves ae out of the
        ' name.
        strImgFile = "C:\aaaa\bild" & bytewert & ".bmp"

        message01()

    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        TextBox1.Text = "DoppelClick Speichern und sehen"
        TextBox1.ForeColor = Color.Blue

    End Sub

    Private Sub PictureBox2_ContextMenuStripChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.ContextMenuStripChanged


    End Sub

    ''' <summary>
    ''' Double-clicking the cut is the only path in this class to saving.
    ''' </summary>
    Private Sub PictureBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.DoubleClick
        Speichern01()

    End Sub

    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        TextBox1.Text = "DoppelClick Speichern und sehen"
        TextBox1.ForeColor = Color.Blue

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        TextBox1.ForeColor = Color.Green
        TextBox1.Text = "Linke Maustaste und Rechteck ziehen"

    End Sub

    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick


    End Sub

    Private ptStart As Point
    Private ptEnd As Point
    Private RptStart As Point
    Private RptEnd As Point
    Dim rect As Rectangle
    Private bytewert As Byte
    Private wertY As Integer
    Private wertX As Integer
    Private breite As Integer
    Private hoch As Integer
    Dim bmap As Image

    Private auszahlstring As Byte
    'Definitionen für das Array Rb1
    Private anzahl_rodiobutt As Byte
    Private rb1(9) As RadioButton
    Private ausstring As String
    Private ausstring_mov As String
    Private empfang As String

    Private strImgFile As String

    Private Zeile, Spalte As Integer

    Private i As Integer

    Private zeichen As Char
    ' Label1 sets "a" or "e"; until then a saved cut gets "e".
    Private ae As Char = "e"
    Dim pic As Button
    Dim isTracking As Boolean
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' The start image goes into both boxes, so a cut can be made before any other image is chosen.
    ''' Setting bytewert to 255 means a save made before Label1 changes is named
    ''' "bild\bild255e.bmp".
    ''' </summary>
    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PictureBox1.Image = Image.FromFile("bild\n_bahn.gif")
        PictureBox2.Image = Image.FromFile("bild\n_bahn.gif")

        bytewert = 255


        SetFormPosition()


    End Sub
    ''' <summary>
    ''' Maps numbers 1 to 8 onto PictureBox4 to PictureBox11, so the slot is PictureBox(nummer + 3).
    ''' Any other number, including the 255 set at load, loads nothing. The path is rebuilt from the
    ''' same values laden_test used, so it names the file already checked there.
    ''' </summary>
    Private Sub laden()
        ' Bytewert vom Label1 geben
        Dim nummer As Integer
        nummer = bytewert
        strImgFile = "bild\bild" & nummer & ae & ".bmp"
        Select Case nummer
            Case 1
                PictureBox4.Image = Image.FromFile(strImgFile)

            Case 2
                PictureBox5.Image = Image.FromFile(strImgFile)

            Case 3
                PictureBox6.Image = Image.FromFile(strImgFile)

            Case 4
                PictureBox7.Image = Image.FromFile(strImgFile)

            Case 5
                PictureBox8.Image = Image.FromFile(strImgFile)

            Case 6
                PictureBox9.Image = Image.FromFile(strImgFile)

            Case 7
                PictureBox10.Image = Image.FromFile(strImgFile)

            Case 8
                PictureBox11.Image = Image.FromFile(strImgFile)

            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Uses whatever strImgFile the menu handler set just before the call. The file goes into both
    ''' boxes, so later cuts are taken from the new image.
    ''' </summary>
    Private Sub laden_test01()


        If My.Computer.FileSystem.FileExists(strImgFile) Then
            TextBox3.Text = strImgFile & " gefunden"


            PictureBox2.Image = Image.FromFile(strImgFile)
            PictureBox1.Image = Image.FromFile(strImgFile)


        Else

            TextBox3.Text = strImgFile & " nicht gefunden"
        End If
    End Sub
    ''' <summary>
    ''' Only an existing file is loaded; otherwise TextBox3 reports the missing name and both boxes
    ''' keep their images.
    ''' </summary>
    Private Sub laden_test()


        strImgFile = "bild\bild" & bytewert & ae & ".bmp"

        If My.Computer.FileSystem.FileExists(strImgFile) Then
            TextBox3.Text = strImgFile & " gefunden"
            'aktualisieren anzeigen
            PictureBox2.Image = Image.FromFile(strImgFile)

            laden()

        Else

            TextBox3.Text = strImgFile & " nicht gefunden"
        End If
    End Sub

    ''' <summary>
    ''' Characters 5 and 6 of Label1's text give the number, and the first character picks the
    ''' suffix. For example, the text "1abc07" gives bytewert 7, ae "a" and the file
    ''' "bild\bild7a.bmp". A first character other than "1" gives "e".
    ''' </summary>
    Private Sub Label1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
        bytewert = Val(Mid(Label1.Text, 5, 2))
        ae = Mid(Label1.Text, 1, 1)

        If ae = "1" Then ae = "a" Else ae = "e"
        ' Runs on every text change, so each new label value tries to load its file at once.
        laden_test()

    End Sub

    Private Sub Button1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.TextChanged


    End Sub


    ''' <summary>
    ''' Moves the cursor one pixel right and down, then back by one pixel. This raises mouse-move
    ''' events without leaving the cursor in a new place.
    ''' </summary>
    Private Sub mauszeiger()
        '1.Neuen Punkt anlegen. Ermitteln Sie mit der  Point-Methode 
        'die absolute Mausposition.
        Dim newPos As Point = New Point()
        'Verschieben 
        newPos.X = System.Windows.Forms.Cursor.Position.X + 1
        newPos.Y = System.Windows.Forms.Cursor.Position.Y + 1
        System.Windows.Forms.Cursor.Position = newPos
        newPos.X = System.Windows.Forms.Cursor.Position.X - 1
        newPos.Y = System.Windows.Forms.Cursor.Position.Y - 1
        System.Windows.Forms.Cursor.Position = newPos
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The click puts the button back at x 60; moving the mouse over it pushes it to x 160.
        Button1.Location = New Point(60, 56)
    End Sub

    Private Sub Button1_MouseMove(ByVal sender As System.Object, _
 ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove

        Button1.Location = New Point(160, 56)
    End Sub


    ''' <summary>
    ''' Toggles between the small height 165 and the full height 650. Any height other than 165,
    ''' such as 500 set by a menu item, counts as expanded, so the next click shrinks the form.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        If Me.Height = 165 Then
            Me.Height = 650
            B2.Text = "Reduzieren"
        Else

            Me.Height = 165
            B2.Text = "Erweitern"
        End If


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click

    End Sub
   
    Private Sub SetFormPosition()


        ' Point's single-integer constructor takes X from the low 16 bits and Y from the high 16
        ' bits, so 420 places the form at X 420, Y 0.
        Me.Location = New Point(420)

    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' The size is set before loading, so the form is large enough even when the file is not found
    ''' and the boxes keep their old images.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Me.Height = 650
        Me.Width = 750
        strImgFile = "bild\n_bahn.gif"

        laden_test01()
    End Sub

    Private Sub Bild01ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bild01ToolStripMenuItem.Click
        Me.Height = 500
        Me.Width = 450
        strImgFile = "bild\weichenansteuerung_01.gif"
        laden_test01()
        
    End Sub

    Private Sub Bild02ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bild02ToolStripMenuItem.Click
        Me.Height = 580
        Me.Width = 500
        strImgFile = "bild\weichenansteuerung_02.gif"
        laden_test01()
       
    End Sub

    ''' <summary>
    ''' Unlike the other menu items, this one keeps the current form size.
    ''' </summary>
    Private Sub Bild03ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bild03ToolStripMenuItem.Click
        strImgFile = "bild\weichenansteuerung_03.gif"
        laden_test01()
    End Sub
End Class
