' Drives a 40-bit output chain and reads an 8-bit input chain through the control lines of a
' serial port, with this form as the control panel. Forty generated check boxes hold the output
' bits. A click rebuilds the '0'/'1' string ausstring from them, finds the changed box by
' comparing with ausstring_mov, shows a matching image, and clocks the whole string out with DTR
' as data and RTS pulses as clock. Input bits are sampled from CD between RTS pulses, either on a
' button press or on each timer tick while polling is on. TextBox1 mirrors ausstring, and its
' TextChanged handler is what stores a new value in ausstring, so several methods write TextBox1
' instead of the field.
Option Explicit On
Imports System
Imports System.IO.Ports
Imports System.Text
Public Class Form1
    Dim bytewert As Byte
    Dim wertY, wertX, breite, hoch As Integer
    Dim bmap As Image
    ''' <summary>
    ''' Counts of output bits (40) and picture radio buttons (8), set in Form1_Load before ini runs;
    ''' they bound every loop over cbo and rb1.
    ''' </summary>
    Dim auszahlstring, anzahl_rodiobutt As Byte
    ''' <summary>
    ''' ausstring is the current output bit string, with one '0' or '1' per box and position 1
    ''' first; ausstring_mov is the string before the last change, which check_aus compares against
    ''' to find the box that changed.
    ''' </summary>
    Dim ausstring, ausstring_mov, empfang As String
    Dim Zeile, Spalte, i As Integer
    Dim zeichen As Char
    ''' <summary>
    ''' Index 0 is left empty; Form1_Load fills indexes 1 to anzahl_rodiobutt.
    ''' </summary>
    Private rb1(9) As RadioButton
    Private pic As Button
    ''' <summary>
    ''' The boxes are stored from index 1, so cbo(i) matches character i of ausstring.
    ''' </summary>
    Dim cbo(41), cb4095(3) As CheckBox
    Dim daten, timerwert As Byte
    Dim t_zahl, zahl As Integer
    Dim comwert, texx, strImgFile As String
    ''' <summary>
    ''' Together with ae, these select the image file name built in laden_test and laden.
    ''' </summary>
    Dim bildnr, biteinaus As Integer 'bildnr bestimmt den aufbau
    Dim ae As Char 'einschalt bild = ae
    Dim value As Boolean = My.Computer.FileSystem.FileExists(strImgFile)
    Private blocktest_bit As Byte = 1
    ''' <summary>
    ''' Opens COM1 for this one call at 2400 baud, no parity and 8 data bits, writes data as Windows
    ''' code page 1252 bytes, and closes the port when the Using block ends; SerialPort0 is not
    ''' touched.
    ''' </summary>
    Public Sub SendSerialData01xxxx(ByVal data As String)

        Dim xpk As Encoding = Encoding.GetEncoding(1252)
        'Diese dreie sorgen für die porteinstellung
        Using com1 As SerialPort = My.Computer.Ports.OpenSerialPort("COM1", 2400, Parity.None, 8)
            'Die nächste zeile für portdiagramm mit auszuwertene daten
            com1.Encoding = xpk
            com1.Write(data)

        End Using
    End Sub
#Region " message "
    ''' <summary>
    ''' Called when opening SerialPort0 fails; the two questions are shown in turn, and no answer
    ''' changes any state.
    ''' </summary>
    Private Sub message()
        If MessageBox.Show("  com nicht öffnenxxx ?", _
        "Bild speichern?", _
        MessageBoxButtons.YesNo, _
         MessageBoxIcon.Question) = DialogResult.Yes Then

            If MessageBox.Show("Bilddatei mit dem Standardprogramm öffnen?", _
            "Bilddatei öffnen?", _
            MessageBoxButtons.YesNo, _
             MessageBoxIcon.Question) = DialogResult.Yes Then

            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Any exception from setting the name or opening is caught, so the form keeps running with the
    ''' port closed, while later Write calls need it open. Setting TextBox1 afterwards always runs
    ''' TextBox1_TextChanged, which stores this pattern in ausstring; only Form1_Load copies it into
    ''' the check boxes.
    ''' </summary>
    Private Sub ini()
        'einstellungen und öffnen des com ports

        Try

            ' comwert comes from Form1_Load ('com2') or from the RadioButton1/RadioButton2
            ' handlers, which close the port first because the name cannot be changed while it is
            ' open.
            SerialPort0.PortName = comwert  'comwert = com2

            SerialPort0.BaudRate = 9600
            SerialPort0.Parity = Parity.None
            SerialPort0.DataBits = 8
            SerialPort0.Open()
        Catch
            message()
        End Try
        ' Eight 0s, eight 1s, eight 0s, eight 1s, then 0000 and 1111: exactly auszahlstring
        ' characters.
        TextBox1.Text = "0000000011111111000000001111111100001111"
    End Sub
    ''' <summary>
    ''' Restores the normal view after Button9: the picture goes to the top-left at 420 by 230 and
    ''' all four group boxes are shown again. The old image is disposed after the new one is set,
    ''' because Image.FromFile keeps its file open until the image is disposed.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        PictureBox1.Location = New Point(0, 0)
        PictureBox1.Size = New Size(420, 230)
        GroupBox1.Visible = True
        GroupBox2.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        Dim alt As Image = PictureBox1.Image
        PictureBox1.Image = Image.FromFile("bild\n_bahn.gif")
        If alt IsNot Nothing Then alt.Dispose()

    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        SerialPort0.Close()
    End Sub
#Region "ini"
    ''' <summary>
    ''' Places the form so that its bottom-right corner sits at the cursor: a 400 by 300 form with
    ''' the cursor at (900, 700) goes to (500, 400).
    ''' </summary>
    Private Sub SetFormPositionTopFromCursor()
        Me.Location = New Drawing.Point(Cursor.Position.X - Me.Size.Width, Cursor.Position.Y - Me.Size.Height)
    End Sub
    Private Sub SetFormPosition()

        ' Point(0) packs X and Y into one integer, so zero puts the form at the top-left corner
        ' (0, 0).
        Me.Location = New Drawing.Point(0)
    End Sub

    ''' <summary>
    ''' Order matters here. auszahlstring must be set before ini, because ini's write to TextBox1
    ''' runs TextBox1_TextChanged, which compares the text length with it. The check boxes must also
    ''' exist before they are filled from ausstring.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ausstring_mov = ausstring
        anzahl_rodiobutt = 8
        auszahlstring = 40
        comwert = "com2"
        texx = "Timer  "
        ini()
        TextBox5.Text = "tasten ausgabe wenn der Focus aktiv"
        TextBox6.Text = "1-40 enter"
        TextBox6.Text = "04"
        ' Yes on the first question or No on the second ends the program. Application.Exit returns
        ' to this method, so the rest of the set-up still runs before the windows close.
        If MessageBox.Show("Wenn du nicht Erika Muster bist Breche das Programm ab ?", _
        "Warnung", _
        MessageBoxButtons.YesNo, _
         MessageBoxIcon.Question) = DialogResult.Yes Then

            Application.Exit()
        End If
        If MessageBox.Show("Wilst du wirklich das Demo Testen", _
        "Warnung", _
        MessageBoxButtons.YesNo, _
         MessageBoxIcon.Question) = DialogResult.Yes Then

        Else
            Application.Exit()

        End If
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.Image = Image.FromFile("bild\n_bahn.gif")
        ' These locals hide the field hoch. breit is the 1-based column and hoch the Y position in
        ' pixels.
        Dim hoch, breit As Integer
        hoch = 15
        breit = 1
        For i = 1 To 8
        Next
        hoch = 15
        breit = 1
        ' Lays out 40 boxes in five rows of eight. X = 50 * breit - 50 gives 0, 50, ... 350, and
        ' after boxes 8, 16, 24 and 32 the row moves down 25, giving Y = 15, 40, 65, 90 and 115.
        ' Box 12, for example, is in row two, column four, at (150, 40).
        For i = 1 To auszahlstring 'Senkrecht Dann Waagrecht
            cbo(i) = New CheckBox
            cbo(i).Size = New Size(40, 16)
            cbo(i).Text = i
            ' Tag holds the box's bit weight 2^(i-1): box 1 gets 1 and box 9 gets 256.
            cbo(i).Tag = 2 ^ (i - 1)
            cbo(i).Location = New Point((50 * breit) - 50, hoch)
            GroupBox2.Controls.Add(cbo(i))
            ' Click is used rather than CheckedChanged, so only a user click reaches check_aus. By
            ' the time Click is raised, the box has already toggled its Checked state.
            AddHandler cbo(i).Click, AddressOf CheckBox_CheckedChanged
            breit = breit + 1
            If i = 8 Then ' Zeilenumbruch
                hoch = hoch + 25
                breit = 1
            End If
            If i = 16 Then ' Zeilenumbruch
                hoch = hoch + 25
                breit = 1
            End If
            If i = 24 Then ' Zeilenumbruch
                hoch = hoch + 25
                breit = 1
            End If
            If i = 32 Then ' Zeilenumbruch
                hoch = hoch + 25
                breit = 1
            End If
        Next i
        breit = 1
        hoch = 15

        ' With eight buttons only the first row is used, at X = 0 to 350 and Y = 15; the breaks at
        ' 16, 24 and 32 are never reached.
        For i = 1 To anzahl_rodiobutt ' RadioButton das ist das bild was angezeicht wird.
            rb1(i) = New RadioButton
            rb1(i).Size = New Size(30, 16)
            rb1(i).Text = i
            rb1(i).Tag = i
            rb1(i).Location = New Point((50 * breit) - 50, hoch)
            GroupBox1.Controls.Add(rb1(i))
            AddHandler rb1(i).Click, AddressOf RadioButton_CheckedChanged
            breit = breit + 1
            If i = 8 Then ' Zeilenumbruch
                hoch = hoch + 25
                breit = 1
            End If
            If i = 16 Then ' Zeilenumbruch
                hoch = hoch + 25
                breit = 1
            End If
            If i = 24 Then ' Zeilenumbruch
                hoch = hoch + 25
                breit = 1
            End If
            If i = 32 Then ' Zeilenumbruch
                hoch = hoch + 25
                breit = 1
            End If
        Next i

        ' Box i is checked when character i is '1', so the screen starts in step with ausstring.
        ausstring = TextBox1.Text
        'Checkboxen entsprechen dem string

        For i = 1 To auszahlstring
            zeichen = CChar(Mid(ausstring, i, 1))
            If zeichen = "1" Then
                cbo(i).Checked = True
            Else : cbo(i).Checked = False
            End If
        Next i

        ' CheckBox1 and CheckBox2 switch DTR and RTS by hand, so both lines are driven low here to
        ' match the unchecked boxes.
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        SerialPort0.DtrEnable = False
        SerialPort0.RtsEnable = False
        ausstring = TextBox1.Text
        ' The boxes now show ausstring, so the first click is compared with it.
        ausstring_mov = ausstring
        'Checkboxen entsprechen dem string

        For i = 1 To auszahlstring ' aktivierung der Checkboxen abhängih  von der ersichen textbox            'lesen einstellige checkboxen

            zeichen = CChar(Mid(ausstring, i, 1))
            If zeichen = "1" Then
                cbo(i).Checked = True
            Else : cbo(i).Checked = False
            End If
        Next i

        ' Setting Checked in code raises no Click, so the port opened by ini stays open and only
        ' the display marks COM2.
        RadioButton2.Checked = True

    End Sub

    'lade demobild im Picturebox2
    Private Sub laden_test() 'Bilder Namen
        ' The name is bild\bild plus the box number plus ae: box 7 switched on gives
        ' bild\bild7a.bmp, and switched off gives bild\bild7e.bmp. With biteinaus = 2 the suffix
        ' is dropped.
        strImgFile = "bild\bild" & bildnr & ae & ".bmp"
        If biteinaus = 2 Then
            strImgFile = "bild\bild" & bildnr & ".bmp"
        End If
        ' A missing file only produces a status message. The previous image in PictureBox2 is
        ' replaced without being disposed.
        If My.Computer.FileSystem.FileExists(strImgFile) Then
            TextBox3.Text = strImgFile & " gefunden"
            PictureBox2.Image = Image.FromFile(strImgFile)
        Else
            TextBox3.Text = strImgFile & " nicht gefunden"
        End If
    End Sub

    ''' <summary>
    ''' Builds the same name, but with biteinaus = 2 it also drops the bild\ folder. bildnr 1 loads
    ''' into PictureBox1 and 2 into PictureBox2; any other number loads nothing. There is no
    ''' existence check, so a missing file makes Image.FromFile throw.
    ''' </summary>
    Private Sub laden() 'Bilder Namen
        strImgFile = "bild\bild" & bildnr & ae & ".bmp"
        If biteinaus = 2 Then
            strImgFile = "bild" & bildnr & ".bmp"
        End If
        Select Case bildnr
            Case Is = 1

                PictureBox1.Image = Image.FromFile(strImgFile)
            Case Is = 2

                PictureBox2.Image = Image.FromFile(strImgFile)
        End Select
    End Sub
    ''' <summary>
    ''' Shared by the check-box clicks and by the keyboard paths ausg_str and ausg_1_bismax, which
    ''' set a box's Checked themselves before calling. It rebuilds ausstring from the boxes, finds
    ''' the first position that differs from ausstring_mov, reports it, shows its image and sends
    ''' the whole string.
    ''' </summary>
    Private Sub check_aus() ' gleiche teil zum ausgeben checkrlick und str_ausg
        Dim i, nummer As Integer
        Dim zahl As Long
        zahl = 0 ' für string modfikation
        ausstring = "" 'Solange Bitte die werte einlesen bis die stringlänge erreicht wird
        ' Box 1 becomes the first character: boxes 1 and 3 checked and the rest clear give '101'
        ' followed by 37 zeros.
        For i = 1 To auszahlstring
            If cbo(i).Checked Then
                zeichen = "1"
            Else
                zeichen = "0"
            End If
            ausstring = ausstring & zeichen
        Next i
        ' Only the first difference is taken, which is enough because each caller changes one box.
        ' Example: ausstring_mov is all zeros and box 3 was clicked on, so nummer = 3 and zeichen
        ' = '1'. If nothing differs, nummer stays 0 and zeichen keeps box 40's value from the loop
        ' above.
        For i = 1 To auszahlstring 'abfrage welche checkbox wurde geändert
            If Mid(ausstring_mov, i, 1) <> (Mid(ausstring, i, 1)) Then
                zeichen = CChar(Mid(ausstring, i, 1))
                nummer = i
                Exit For
            End If
        Next
        ' Dialog1 is the default form instance, and its controls are written even when it is not
        ' shown.
        Dialog1.TextBox1.Text = "nummer der checkbox   " & nummer
        Dialog1.Label1.Text = zeichen & "   " & nummer
        Dialog1.Button1.Text = zeichen
        ' Saving the new state here makes the next call compare against it.
        ausstring_mov = ausstring
        biteinaus = 0
        ' ae picks the image variant: 'a' for a box just switched on, 'e' for one just switched
        ' off.
        If zeichen = "1" Then
            ae = "a"
        Else : ae = "e"
        End If
        bildnr = nummer
        laden_test()
        Label1.Text = nummer
        ' Writing TextBox1 runs TextBox1_TextChanged, which checks the string again and stores it
        ' back into ausstring unchanged.
        TextBox1.Text = ausstring

        ' All 40 bits are sent, not only the changed one, so the chain always receives the full
        ' state.
        SendSerialData4094(ausstring)

    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        check_aus()
    End Sub
    ''' <summary>
    ''' Scans the radio buttons for the checked one. Because this runs from a button's Click, zahl
    ''' is at least 1. The image bild\testN.bmp is then shown: button 3 loads bild\test3.bmp if that
    ''' file exists.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim zahl As Long
        zahl = 0 ' für string modfikation
        For i = 1 To anzahl_rodiobutt
            If rb1(i).Checked Then
                zahl = i
            End If
        Next i
        TextBox2.Text = zahl
        Dim char_als_bild As Char
        'siehe str_ausg()
        zeichen = CChar(Mid(ausstring, zahl, 1))

        If zeichen = "0" Then
            char_als_bild = "1"
        Else : If zeichen = "1" Then
            char_als_bild = "0"
        End If
        End If
        strImgFile = "bild\test" & zahl & ".bmp"
        If My.Computer.FileSystem.FileExists(strImgFile) Then
            TextBox3.Text = strImgFile & " gefunden"
            PictureBox2.Load(strImgFile)
        Else
            TextBox3.Text = strImgFile & " nicht gefunden"
        End If
        Label2.Text = zahl
    End Sub

    Private Sub TextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        TextBox2.Text = "textfeld-Click"
    End Sub
#End Region
#Region "Konvertierungstabelle string"

    ''' <summary>
    ''' Reads up to eight characters, the first as the highest bit: '10000001' gives 128 + 1 = 129.
    ''' Missing characters and anything other than '1' count as 0, since Mid returns an empty string
    ''' past the end.
    ''' </summary>
    Private Function String2Byte(ByVal Wert As String) As Byte
        Dim i As Integer
        For i = 0 To 7
            If Mid(Wert, i + 1, 1) = "1" Then
                String2Byte = String2Byte + 2 ^ (7 - i)
            End If
        Next

    End Function

    ''' <summary>
    ''' Always emits eight characters, highest bit first, subtracting each weight that fits: 5 gives
    ''' '00000101'.
    ''' </summary>
    Private Function Byte2String(ByVal Wert As Byte) As String
        Dim i As Integer
        For i = 7 To 0 Step -1
            If Wert >= 2 ^ i Then
                Byte2String = Byte2String & "1"
                Wert = Wert - 2 ^ i
            Else
                Byte2String = Byte2String & "0"
            End If
        Next i
    End Function

    Public Function Decimal2Binary _
            (ByVal Dec As Integer) As String
        ' No padding is added: 5 gives '101'. For a negative number, Convert.ToString shows all 32
        ' bits of its two's complement.
        Return Convert.ToString(Dec, 2)
    End Function

    ''' <summary>
    ''' Shifts left and adds each digit, first character highest: '101' goes 1, then 2, then 5. A
    ''' non-digit makes Int32.Parse throw a FormatException, and an empty string gives 0.
    ''' </summary>
    Public Function Binary2Decimal _
            (ByVal Bin As String) As Integer
        Dim Dec As Integer
        Dim i As Integer
        For i = 0 To Bin.Length - 1
            Dec = (Dec << 1) + Int32.Parse(Bin.Substring(i, 1))
        Next
        Return Dec
    End Function

    Public Function Decimal2Hex(ByVal Dec As Integer) _
                       As String
        ' Upper-case hex without padding: 255 gives 'FF' and 10 gives 'A'.
        Return Dec.ToString("X")
    End Function

#End Region
#Region " Seriell Empfangen und Senden "
    ''' <summary>
    ''' Reads eight bits from CD, sampling before each RTS pulse, so the first bit is read before
    ''' any clock. The first sample goes to the left of the string but to weight 1 of the number:
    ''' samples 1,1,0,0,0,0,0,0 give '11000000' and 3, shown as 'DEZ 3   HEX 3'.
    ''' </summary>
    Private Sub EmpfangSerialData4021()
        Dim antwortstr As String
        Dim antwortzahl As Integer
        Dim i, bitanzahl As Integer
        bitanzahl = 8
        If True Then
            antwortstr = ""
            antwortzahl = 0
            For i = 1 To bitanzahl
                If SerialPort0.CDHolding Then
                    antwortstr = antwortstr & "1"
                    antwortzahl = antwortzahl + 2 ^ (i - 1)
                Else : antwortstr = antwortstr & "0"
                End If
                SerialPort0.RtsEnable = True
                SerialPort0.RtsEnable = False

            Next i
            TextBox4.Text = antwortstr
        End If
        ' These boxes are checked when the line is low; an active CD or CTS leaves them clear.
        If SerialPort0.CDHolding Then CheckBox4.Checked = False Else CheckBox4.Checked = True
        If SerialPort0.CtsHolding Then CheckBox5.Checked = False Else CheckBox5.Checked = True

        Label2.Text = "DEZ " & antwortzahl & "   HEX " & Decimal2Hex(antwortzahl)
    End Sub
    ''' <summary>
    ''' Clocks the bits out one at a time. DTR takes the value of character i, and an RTS
    ''' high-then-low pulse moves it on, first character first; '101' gives DTR high, pulse, low,
    ''' pulse, high, pulse. Afterwards both lines rest low and one zero character is written on the
    ''' data line, which needs SerialPort0 to be open.
    ''' </summary>
    Public Sub SendSerialData4094(ByVal data As String)
        Dim i As Integer
        Dim zeiche As Char
        For i = 1 To auszahlstring
            zeiche = CChar(Mid(data, i, 1))
            If zeiche = "1" Then
                SerialPort0.DtrEnable = True
            Else
                SerialPort0.DtrEnable = False
            End If
            SerialPort0.RtsEnable = True
            SerialPort0.RtsEnable = False
        Next i
        SerialPort0.DtrEnable = False
        SerialPort0.RtsEnable = False
        SerialPort0.Write(Chr(0))

    End Sub
#End Region
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        TextBox2.Text = " Textstring wurde senden"
        ' Sends ausstring as it stands, which may have been typed into TextBox1 rather than set by
        ' the boxes.
        SendSerialData4094(ausstring)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        EmpfangSerialData4021()

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        allesaus()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        allesein()
    End Sub


#Region " Button5 Serielle Schnittstele "
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

    End Sub

    ''' <summary>
    ''' CheckBox1 and CheckBox2 drive DTR and RTS directly, so a bit can be set and clocked by hand:
    ''' set CheckBox1 for the data, then tick and untick CheckBox2.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If CheckBox1.Checked = True Then
            SerialPort0.DtrEnable = True
        Else : SerialPort0.DtrEnable = False
        End If

    End Sub
    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox2.Checked = True Then
            SerialPort0.RtsEnable = True
        Else

            SerialPort0.RtsEnable = False
        End If
    End Sub
    Private Sub CheckBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        SerialPort0.Write(Chr(0))
    End Sub
#End Region

    ''' <summary>
    ''' Checks TextBox1 on every change and reports the length and any bad characters in TextBox2.
    ''' Any character other than '0' or '1' makes Wert fall back to the previous ausstring, so
    ''' ausstring only takes text made of 0s and 1s. Length is reported but not enforced. Example:
    ''' '0102' reports 4 characters plus the error text and keeps the old ausstring. The check boxes
    ''' are not updated from here.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        'strIng für schieberegister überprüfen auf 1 und 0
        Dim Wert, comm As String
        Dim i As Byte
        Dim errz As String
        Wert = TextBox1.Text

        If Wert.Length = auszahlstring Then
            comm = "Gleich  " & auszahlstring & "  zeichen"
        Else : comm = "Es sind " & Wert.Length & "  zeichen"
        End If
        For i = 1 To Wert.Length
            zeichen = CChar(Mid(Wert, i, 1))
            If zeichen = "1" Or zeichen = "0" Then
            Else
                errz = "      Falsche zeichen im string"
                Wert = ausstring
            End If
        Next i
        TextBox2.Text = comm & "   " & errz
        ausstring = Wert
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Closing first lets ini change the port name. ini also rewrites TextBox1, which resets
        ' ausstring to its pattern.
        SerialPort0.Close()

        If RadioButton1.Checked = True Then
            comwert = "Com1"
        End If

        ini()
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        SerialPort0.Close()

        If RadioButton2.Checked = True Then
            comwert = "Com2"
        End If
        ini()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Switches to the large view: PictureBox1 grows to 600 by 400 and the group boxes stay
        ' hidden until PictureBox1 is clicked. Audio.Play starts the sound and returns while it
        ' plays.
        PictureBox2.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox2.Image = Image.FromFile("bild\Text.bmp")
        PictureBox1.Location = New Drawing.Point(10, 10)
        PictureBox1.Size = New Size(600, 400)
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        GroupBox3.Visible = False
        GroupBox4.Visible = False
        PictureBox1.Image = Image.FromFile("bild\Text.gif")

        My.Computer.Audio.Play("sound\sprache.wav")

    End Sub


    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Toggles between 1 and 0. blocktest_bit starts at 1, so the first click shows blocktest3e.bmp.
        Dim alt As Image = PictureBox3.Image
        blocktest_bit = blocktest_bit Xor 1
        If blocktest_bit = 1 Then
            PictureBox3.Image = Image.FromFile("bild\blocktest3a.bmp")
        Else
            PictureBox3.Image = Image.FromFile("bild\blocktest3e.bmp")
        End If
        ' The picture shown before is released, and with it its file.
        If alt IsNot Nothing Then alt.Dispose()
    End Sub
    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        MsgBox("Sie haben A gedrückt!")
    End Sub
    ''' <summary>
    ''' Only reports a wrong key. e.Handled stays False, so the character still enters the box, and
    ''' TextBox1_TextChanged then rejects the text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim Taste As Char
        Taste = e.KeyChar()
        Select Case Taste
            Case "0", "1"
            Case Else
                TextBox3.ForeColor = Color.Blue
                TextBox3.Text = "falsches Zeichen"
        End Select
    End Sub

    ''' <summary>
    ''' 'a' sets every bit to '1' through allesaus, and 'e' sets every bit to '0' through allesein;
    ''' any other key goes to ausg_str to toggle one box.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        Dim Taste As Char
        Taste = e.KeyChar()
        Select Case Taste
            Case "a" 'Alles aus
                allesaus()
            Case "e" 'Alles ein
                allesein()
            Case Else
                ausg_str(Taste)
        End Select
    End Sub
    Private Sub TextBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.Click
        TextBox3.ForeColor = Color.Red
        TextBox2.Text = "Hier müssen werte von 1-40 eingegeben mit Enter bestätigr noch Fehler"
    End Sub
    ''' <summary>
    ''' KeyPress runs before the key is inserted, so the text is first cut to two characters. 'a' or
    ''' 'e' run allesaus or allesein and reset the text to '00'. Enter passes the text to
    ''' ausg_1_bismax, so '04' toggles box 4.
    ''' </summary>
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        Dim Taste As Char
        Taste = e.KeyChar()

        TextBox6.Text = Mid(TextBox6.Text, 1, 2)
        If Val(TextBox6.Text) < 1 Or Val(TextBox6.Text) > auszahlstring Then 'abfrage doppel
            Select Case Taste
                Case "a" 'Alles aus
                    allesaus()
                    TextBox6.Text = "00"
                Case "e" 'Alles ein
                    allesein()
                    TextBox6.Text = "00"
            End Select
        Else
        End If
        Select Case Taste
            Case "a" 'Alles aus
                allesaus()
                TextBox6.Text = "00"
            Case "e" 'Alles ein
                allesein()
                TextBox6.Text = "00"
        End Select

        If e.KeyChar = Chr(13) Then
            ausg_1_bismax(TextBox6.Text)
        End If
    End Sub
    ''' <summary>
    ''' Checks all boxes, sets every bit to '1' and sends the result. xstring is longer than needed,
    ''' and Mid takes only the first auszahlstring characters.
    ''' </summary>
    Private Sub allesaus()
        Dim xstring As String
        xstring = "1111111111111111111111111111111111111111111111111"
        For i = 1 To auszahlstring
            ' Setting Checked raises no Click, so TextBox1 (and through it ausstring) and
            ' ausstring_mov are set below.
            cbo(i).Checked = True  'muß ein <- bit sein
        Next i
        TextBox1.Text = Mid(xstring, 1, auszahlstring)
        ' This has to follow the TextBox1 write, because that write is what puts the new string
        ' into ausstring.
        ausstring_mov = ausstring
        SendSerialData4094(Mid(xstring, 1, auszahlstring))
    End Sub
    ''' <summary>
    ''' Mirrors allesaus with all boxes cleared and all bits '0', keeping the same order: TextBox1
    ''' first, then ausstring_mov.
    ''' </summary>
    Private Sub allesein()
        Dim xstring As String
        xstring = "00000000000000000000000000000000000000000000000000000"
        For i = 1 To auszahlstring
            cbo(i).Checked = False  'muß ein <- bit sein
        Next i
        TextBox1.Text = Mid(xstring, 1, auszahlstring)
        ausstring_mov = ausstring
        SendSerialData4094(Mid(xstring, 1, auszahlstring))
    End Sub
    ''' <summary>
    ''' Turns the key into a box number as its character code minus 48: '1' to '9' give 1 to 9, ':'
    ''' gives 10, and so on up to 'X', which gives 40. Results outside 1 to 40, '0' among them, do
    ''' nothing.
    ''' </summary>
    Public Function ausg_str(ByVal taste As Char) As Integer
        Dim zeiche As String
        Dim zeichen As Char
        Dim nr As Integer
        zeiche = "0"
        If zeichen = "0" Then  'schieberegister an pin 10 =1 bzw 5 volt siehe eingangbedingug
            zeiche = "1"
            biteinaus = 0
        Else
            If zeichen = "1" Then
                zeiche = "0"
                biteinaus = 1
            End If
        End If
        nr = Asc(taste) - 48 'Taste von 0--40
        If nr < 1 Or nr > auszahlstring Then
        Else
            ' Changing Checked in code raises no Click, so check_aus is called here to rebuild,
            ' show and send.
            If cbo(nr).Checked = False Then
                cbo(nr).Checked = True
            Else : cbo(nr).Checked = False
            End If
            check_aus()
        End If
    End Function
    Public Function ausg_1_bismax(ByVal Tastr As String) As Integer
        Dim bb As Byte
        ' Val reads the leading number, so '04' gives 4 and text without a number gives 0, which
        ' is rejected along with other out-of-range values.
        bb = Val(Tastr)  'Taste von 0--40 str to num

        If bb < 1 Or bb > auszahlstring Then 'abfrage doppel
            Exit Function
        Else
            If cbo(bb).Checked = False Then
                cbo(bb).Checked = True
            Else : cbo(bb).Checked = False
            End If
        End If

        check_aus()

    End Function

    Private Sub CheckBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        ' A click only refreshes the box from CD, overwriting the user's toggle. Checked means
        ' CD is low.
        If SerialPort0.CDHolding Then CheckBox4.Checked = False Else CheckBox4.Checked = True
    End Sub

    Private Sub CheckBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        If SerialPort0.CtsHolding Then CheckBox5.Checked = False Else CheckBox5.Checked = True
    End Sub

    Private Sub CheckBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.Click
        If SerialPort0.DsrHolding Then CheckBox6.Checked = False Else CheckBox6.Checked = True
    End Sub

    ''' <summary>
    ''' A double click is preceded by PictureBox1_Click, so the normal layout is restored before
    ''' Dialog1 appears.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Dialog1.Show()
    End Sub

    ''' <summary>
    ''' Height is the switch: at exactly 440 the form grows to 700 by 680, and at any other height
    ''' it shrinks to 410 by 440. Either way it then moves to the top-left corner and shows Dialog1.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click

        If Me.Height = 440 Then
            Me.Height = 680
            Me.Width = 700
            Me.Top = 10

            B2.Text = "Reduzieren"
        Else
            Me.Width = 410
            Me.Height = 440
            B2.Text = "Erweitern"
        End If
        SetFormPosition()
        Dialog1.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Form2.Show()
        SetFormPosition()
    End Sub

    ''' <summary>
    ''' The MouseMove handlers put a help text for the control under the mouse into TextBox7.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        TextBox7.Text = "Das ist nur ein Demo mit Misbrauchter ser.com schnittstellees werden damit schieberegister Angesteuert Und Ausgelesen.Achtung es sind Kaum Fehlerabfangungen eingesetzt.Benutuung auf Eigene GefaHr"
    End Sub

    ''' <summary>
    ''' timerwert starts at 0, counts 1 to 99 and wraps, because 100 is reset to 1. Each tick shows
    ''' texx and the count on Button11, and only while texx is exactly 'EIN' followed by three
    ''' spaces does it read the input bits.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        timerwert = timerwert + 1
        If timerwert > 99 Then
            timerwert = 1
        End If
        Button11.Text = texx & timerwert
        If texx = "EIN   " Then
            EmpfangSerialData4021()
        End If

    End Sub

    ''' <summary>
    ''' Any other text, including the 'Timer' text from Form1_Load, switches polling on.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If texx = "EIN   " Then
            texx = "Aus   "
        Else
            texx = "EIN   "
        End If
    End Sub

    Private Sub Button11_ContextMenuChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.ContextMenuChanged
        ' Any change of the context menu puts a text here that stops polling until Button11 is
        ' clicked again.
        texx = "xxxxx "
    End Sub

    Private Sub Button11_ContextMenuStripChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.ContextMenuStripChanged

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If MessageBox.Show("Test picturebox_clickxxx ?", _
        "Bi", _
        MessageBoxButtons.YesNo, _
         MessageBoxIcon.Question) = DialogResult.Yes Then

        End If
    End Sub

    Private Sub PictureBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseClick

    End Sub

    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        TextBox7.Text = "Anzeige der zu ladenten Bilder  könnte zum speichern benutzt werden"
    End Sub

    Private Sub GroupBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseMove
        TextBox7.Text = "Aufruf von ablaufprogrammen bildern,fotos usw"
    End Sub

    Private Sub GroupBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseMove
        TextBox7.Text = "z.Z 40 Bit Ausgaben welche über die Serielle Schnittstelle zum schieberegister direkt geschickt werde"
    End Sub

    Private Sub Button11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button11.MouseMove
        TextBox7.Text = "die Abfrage (z.B 4021)durch den Timer Kann abgeschaltet werden. Timer läut weiter     Diese texte sollten aus Dateien gelesen werden"
    End Sub

    Private Sub Button2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove
        TextBox7.Text = "wenn Timer abgeschaltet dann hier Manuelle Abfrage       Diese texte sollten aus Dateien gelesen werden"
    End Sub

End Class
