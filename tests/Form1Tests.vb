Imports System.IO
Imports WindowsApplication1

Public Class Form1Tests
    Inherits Ui

    ''' <summary>
    ''' Box n shows character n of this string: boxes 9 to 16, 25 to 32 and 37 to 40 are on.
    ''' </summary>
    Private Const Default40 As String = "0000000011111111000000001111111100001111"

    <Fact>
    Public Sub StartShowsFortyBoxesFromTheDefaultString()
        Dim f As Form1 = Start()
        Assert.True(f.Visible)
        ' Start answers the first warning No and the second Yes, so the form stays up after
        ' exactly two prompts.
        Assert.Equal({"Warnung", "Warnung"}, Captions)
        Assert.Equal(Default40, f.TextBox1.Text)
        Assert.Equal(40, f.GroupBox2.Controls.OfType(Of CheckBox).Count())
        Assert.False(Box(f, 8).Checked)
        Assert.True(Box(f, 9).Checked)
        Assert.Equal(8, f.GroupBox1.Controls.OfType(Of RadioButton).Count())
        Assert.Equal(New Size(64, 36), f.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub StartPromptsEndTheProgram()
        ' Yes to the first warning, or No to the second, ends the program and disposes the form;
        ' Captions keeps growing across both starts, one caption plus two.
        Assert.True(Start("Yes").IsDisposed)
        Assert.True(Start("No", "No").IsDisposed)
        Assert.Equal({"Warnung", "Warnung", "Warnung"}, Captions)
    End Sub

    <Fact>
    Public Sub ClickingABoxSendsTheNewStringAndShowsItsPicture()
        Dim f As Form1 = Start()
        ' Box 7 starts off, so the click turns it on and character 7 of the string becomes 1.
        Raise(Box(f, 7), "Click")
        Assert.Equal("0000001011111111000000001111111100001111", f.TextBox1.Text)
        Assert.Equal({"com2 4094: " & f.TextBox1.Text}, Sent())
        Assert.Equal("7", f.Label1.Text)
        Assert.Equal("bild\bild7a.bmp gefunden", f.TextBox3.Text)
        Assert.NotNull(f.PictureBox2.Image)
        ' The dialog gets prefix 1 because the box is now on.
        Assert.Equal("1   7", Dialog.Label1.Text)
        Assert.Equal("nummer der checkbox   7", Dialog.TextBox1.Text)
        Assert.Equal("1", Dialog.Button1.Text)
    End Sub

    <Fact>
    Public Sub AMissingPictureIsReported()
        Dim f As Form1 = Start()
        Raise(Box(f, 12), "Click")
        ' Box 12 starts on, so the click turns it off and asks for suffix e, which is not among
        ' the copied pictures.
        Assert.Equal("bild\bild12e.bmp nicht gefunden", f.TextBox3.Text)
    End Sub

    <Fact>
    Public Sub TypedStringIsCheckedAndSent()
        Dim f As Form1 = Start()
        Dim typed As String = "1010101010101010101010101010101010101010"
        f.TextBox1.Text = typed
        ' Assigning Text alone triggers the length check; nothing is sent until Button1.
        Assert.StartsWith("Gleich  40  zeichen", f.TextBox2.Text)
        Raise(f.TextBox1, "KeyPress", New KeyPressEventArgs("x"c))
        Assert.Equal("falsches Zeichen", f.TextBox3.Text)
        Raise(f.Button1, "Click")
        Assert.Equal({"com2 4094: " & typed}, Sent())
    End Sub

    <Fact>
    Public Sub WrongLengthIsReportedAndAWrongCharacterKeepsTheLastValidString()
        Dim f As Form1 = Start()
        f.TextBox1.Text = "0101"
        Assert.StartsWith("Es sind 4  zeichen", f.TextBox2.Text)
        f.TextBox1.Text = "0101x" & Default40
        Assert.Contains("Falsche zeichen im string", f.TextBox2.Text)
        Raise(f.Button1, "Click")
        ' The 45-character string with an x is rejected, so the last valid one, 0101, is sent,
        ' padded with 36 zeros to 40.
        Assert.Equal({"com2 4094: 0101" & New String("0"c, 36)}, Sent())
    End Sub

    <Fact>
    Public Sub AllOnAndAllOffSetEveryBoxAndTheStringThatFollows()
        Dim f As Form1 = Start()
        Raise(f.Button3, "Click")
        Assert.True(f.GroupBox2.Controls.OfType(Of CheckBox).All(Function(c) c.Checked))
        Raise(Box(f, 12), "Click")
        Assert.Equal("12", f.Label1.Text)
        Raise(f.Button4, "Click")
        Assert.True(f.GroupBox2.Controls.OfType(Of CheckBox).All(Function(c) Not c.Checked))
        Raise(f.Button1, "Click")
        ' Four strobes in order: all on, box 12 off (11 ones, a 0, 28 ones), all off, and Button1
        ' resending the all-off string.
        Assert.Equal({"com2 4094: " & New String("1"c, 40), "com2 4094: " & New String("1"c, 11) & "0" & New String("1"c, 28), "com2 4094: " & New String("0"c, 40), "com2 4094: " & New String("0"c, 40)}, Sent())
    End Sub

    <Fact>
    Public Sub KeysToggleBoxes()
        Dim f As Form1 = Start()
        ' Key 7 toggles box 7 on; Enter in TextBox6 toggles the box whose number it holds, here
        ' 12, which starts on.
        Raise(f.TextBox5, "KeyPress", New KeyPressEventArgs("7"c))
        Assert.True(Box(f, 7).Checked)
        f.TextBox6.Text = "12"
        Raise(f.TextBox6, "KeyPress", New KeyPressEventArgs(Chr(13)))
        Assert.False(Box(f, 12).Checked)
        ' Only characters 7 and 12 differ from Default40, and each toggle sent once.
        Assert.Equal("0000001011101111000000001111111100001111", f.TextBox1.Text)
        Assert.Equal(2, Sent().Length)
    End Sub

    <Fact>
    Public Sub KeyRules()
        Dim f As Form1 = Start()
        Raise(f.TextBox5, "KeyPress", New KeyPressEventArgs("A"c))
        ' Box 16 was already on in Default40, so only character 17 changes.
        Assert.True(Box(f, 17).Checked AndAlso Box(f, 16).Checked)
        Assert.Equal("0000000011111111100000001111111100001111", f.TextBox1.Text)
        Raise(f.TextBox5, "KeyPress", New KeyPressEventArgs("0"c))
        Raise(f.TextBox5, "KeyPress", New KeyPressEventArgs("Y"c))
        f.TextBox6.Text = "45"
        Raise(f.TextBox6, "KeyPress", New KeyPressEventArgs(Chr(13)))
        ' Keys 0 and Y and box number 45 send nothing; the single line is the one from key A.
        Assert.Single(Sent())
        Raise(f.TextBox5, "KeyPress", New KeyPressEventArgs("e"c))
        Assert.Equal("com2 4094: " & New String("0"c, 40), Sent().Last())
        Raise(f.TextBox6, "KeyPress", New KeyPressEventArgs("a"c))
        Assert.Equal("com2 4094: " & New String("1"c, 40), Sent().Last())
        Assert.Equal("00", f.TextBox6.Text)
    End Sub

    <Fact>
    Public Sub ReadingTheInputsShowsTheBitsFirstInputFirst()
        Environment.SetEnvironmentVariable("SERIAL_4021", "10100000")
        Environment.SetEnvironmentVariable("SERIAL_CTS", "1")
        Dim f As Form1 = Start()
        Raise(f.Button2, "Click")
        Assert.Equal("10100000", f.TextBox4.Text)
        ' Input 1 is the lowest bit: inputs 1 and 3 give 1 + 4 = 5; below, 11110001 gives 1+2+4+8
        ' + 128 = 143, hex 8F.
        Assert.Equal("DEZ 5   HEX 5", f.Label2.Text)
        Assert.False(f.CheckBox4.Checked)
        Assert.False(f.CheckBox5.Checked)
        Environment.SetEnvironmentVariable("SERIAL_4021", "11110001")
        Raise(f.Button2, "Click")
        Assert.Equal("DEZ 143   HEX 8F", f.Label2.Text)
    End Sub

    <Fact>
    Public Sub TimerPollsOnlyWhileOn()
        Environment.SetEnvironmentVariable("SERIAL_4021", "01000000")
        Dim f As Form1 = Start()
        f.TextBox4.Text = ""
        ' A tick before Button11 is clicked reads nothing.
        Raise(f.Timer1, "Tick")
        Assert.Equal("", f.TextBox4.Text)
        Raise(f.Button11, "Click")
        Raise(f.Timer1, "Tick")
        Assert.StartsWith("EIN   ", f.Button11.Text)
        Assert.Equal("01000000", f.TextBox4.Text)
        Raise(f.Button11, "Click")
        f.TextBox4.Text = ""
        Raise(f.Timer1, "Tick")
        Assert.Equal("", f.TextBox4.Text)
    End Sub

    <Fact>
    Public Sub SingleLines()
        Dim f As Form1 = Start()
        ' DTR goes high first, then the RTS rising edge shifts that 1 into the 40 zeros the chain
        ' starts with; CheckBox3 strobes, giving 39 zeros and a 1.
        Raise(f.CheckBox1, "Click")
        Raise(f.CheckBox2, "Click")
        Assert.True(f.SerialPort0.DtrEnable)
        Assert.True(f.SerialPort0.RtsEnable)
        Raise(f.CheckBox3, "Click")
        Assert.Equal({"com2 4094: " & New String("0"c, 39) & "1"}, Sent())
    End Sub

    <Fact>
    Public Sub DatInBoxesShowTheirOwnLine()
        Dim f As Form1 = Start()
        Environment.SetEnvironmentVariable("SERIAL_4021", "11111111")
        Raise(f.CheckBox4, "Click")
        Assert.False(f.CheckBox4.Checked)
        Raise(f.CheckBox6, "Click")
        Assert.True(f.CheckBox6.Checked)
        Environment.SetEnvironmentVariable("SERIAL_DSR", "1")
        Raise(f.CheckBox6, "Click")
        Assert.False(f.CheckBox6.Checked)
        Raise(f.CheckBox5, "Click")
        Assert.True(f.CheckBox5.Checked)
    End Sub

    <Fact>
    Public Sub ChoosingCom1ReopensThePortOnThatName()
        Dim f As Form1 = Start()
        f.RadioButton1.Checked = True
        ' The click reopens the port as Com1, which the next strobe line shows in place of com2.
        Raise(f.RadioButton1, "Click")
        Raise(f.Button1, "Click")
        Assert.Equal({"Com1 4094: " & Default40}, Sent())
    End Sub

    <Fact>
    Public Sub PictureButtonShowsItsTestPicture()
        Dim f As Form1 = Start()
        Raise(f.GroupBox1.Controls.OfType(Of RadioButton).First(Function(r) r.Text = "3"), "Click")
        Assert.Equal("3", f.TextBox2.Text)
        Assert.Equal("3", f.Label2.Text)
        Assert.Equal("bild\test3.bmp gefunden", f.TextBox3.Text)
        Assert.NotNull(f.PictureBox2.Image)
    End Sub

    <Fact>
    Public Sub HelpHidesTheGroupsUntilTheBigPictureIsClicked()
        Dim f As Form1 = Start()
        Raise(f.Button9, "Click")
        Assert.False(f.GroupBox2.Visible)
        Assert.Equal(New Size(600, 400), f.PictureBox1.Size)
        Assert.Equal(New Size(16, 16), f.PictureBox1.Image.Size)
        Raise(f.PictureBox1, "Click")
        Assert.True(f.GroupBox2.Visible)
        Assert.Equal(New Size(64, 36), f.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub SmallerTogglesTheWindowAndShowsDialog1()
        Dim f As Form1 = Start()
        Raise(f.B2, "Click")
        Assert.Equal(New Size(410, 440), f.Size)
        Assert.True(Dialog.Visible)
        Raise(f.B2, "Click")
        Assert.Equal(New Size(700, 680), f.Size)
        Dialog.Hide()
        Raise(f.PictureBox1, "DoubleClick")
        Assert.True(Dialog.Visible)
    End Sub

    <Fact>
    Public Sub BlockPictureToggles()
        Dim f As Form1 = Start()
        Raise(f.PictureBox3, "Click")
        Assert.Equal(New Size(8, 8), f.PictureBox3.Image.Size)
        Raise(f.PictureBox3, "Click")
        Assert.Equal(New Size(16, 16), f.PictureBox3.Image.Size)
    End Sub

    <Fact>
    Public Sub HintsExplainTheParts()
        Dim f As Form1 = Start()
        Dim move As New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)
        ' One MouseMove over each part fills the hint box; the dialog's hint goes to its own
        ' TextBox1.
        Raise(f.PictureBox1, "MouseMove", move)
        Assert.StartsWith("Das ist nur ein Demo", f.TextBox7.Text)
        Raise(f.Button2, "MouseMove", move)
        Assert.StartsWith("wenn Timer abgeschaltet", f.TextBox7.Text)
        Raise(Dialog.PictureBox2, "MouseMove", move)
        Assert.Equal("DoppelClick Speichern und sehen", Dialog.TextBox1.Text)
    End Sub
End Class
