Imports System.IO
Imports WindowsApplication1

Public Class Dialog1Tests
    Inherits Ui

    ''' <summary>
    ''' Plays one left-button drag on PictureBox1 through the protected handlers: a press at from, a
    ''' single move to to, and a release at to, so the dialog sees exactly one move between press
    ''' and release.
    ''' </summary>
    Private Shared Sub Drag(ByVal d As Dialog1, ByVal from As Point, ByVal [to] As Point)
        Raise(d.PictureBox1, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, from.X, from.Y, 0))
        Raise(d.PictureBox1, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, [to].X, [to].Y, 0))
        Raise(d.PictureBox1, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, [to].X, [to].Y, 0))
    End Sub

    <Fact>
    Public Sub DraggingUpAndRightCutsTheRectangle()
        Dialog.Show()
        Dim picture As New Bitmap(64, 36)
        picture.SetPixel(10, 10, Color.Red)
        Dialog.PictureBox1.Image = picture
        ' From (10,30) to (40,10) spans 40-10 = 30 across and 30-10 = 20 up, so the cut is 30x20
        ' and its top-left pixel is source pixel (10,10), the red one.
        Drag(Dialog, New Point(10, 30), New Point(40, 10))
        Assert.Equal(New Size(30, 20), Dialog.PictureBox2.Image.Size)
        Assert.Equal(Color.Red.ToArgb(), CType(Dialog.PictureBox2.Image, Bitmap).GetPixel(0, 0).ToArgb())
    End Sub

    <Fact>
    Public Sub DraggingUpAndLeftOrAlongALineCutsNothing()
        Dialog.Show()
        Dim before As Image = Dialog.PictureBox2.Image
        ' The first drag goes up and left, the second has zero height; Assert.Same then shows
        ' neither replaced the image reference.
        Drag(Dialog, New Point(40, 30), New Point(10, 10))
        Drag(Dialog, New Point(10, 10), New Point(20, 10))
        Assert.Same(before, Dialog.PictureBox2.Image)
    End Sub

    <Fact>
    Public Sub GetPicturePartCopiesTheRegion()
        Dim source As New Bitmap(4, 4)
        source.SetPixel(2, 1, Color.Red)
        ' Part pixel (0,0) maps to source (2,1), the red one; part pixel (1,1) maps to source
        ' (3,2), which was never set, so the new Bitmap's zero alpha remains.
        Dim part As Bitmap = Dialog.GetPicturePart(source, New Rectangle(2, 1, 2, 3))
        Assert.Equal(New Size(2, 3), part.Size)
        Assert.Equal(Color.Red.ToArgb(), part.GetPixel(0, 0).ToArgb())
        Assert.Equal(0, part.GetPixel(1, 1).A)
    End Sub

    <Fact>
    Public Sub DoubleClickSavesTheCutAsTheThumbnailOfTheLabelsNumber()
        Dialog.Show()
        Dialog.Label1.Text = "1   5"
        ' This drag spans 8 across and 16 up, the size later checked on the thumbnail.
        Drag(Dialog, New Point(0, 20), New Point(8, 4))
        Answer("Yes", "OK", "No")
        Try
            Raise(Dialog.PictureBox2, "DoubleClick")
            Assert.Equal({"Bild speichern?", "Bild wurde gespeichert", "Bilddatei öffnen?"}, Captions)
            ' Changing the label text while it still names number 5 makes the dialog load again;
            ' as number 3 fills PictureBox6 in the next test, number n fills PictureBox n+3, here
            ' PictureBox8.
            Dialog.Label1.Text = "1   05"
            Assert.Equal(New Size(8, 16), Dialog.PictureBox8.Image.Size)
        Finally
            File.Delete("bild\bild5a.bmp")
        End Try
    End Sub

    <Fact>
    Public Sub SwitchedOutputShowsItsPictureAndThumbnail()
        Dim f As Form1 = Start()
        ' Box 3 starts off in Default40, so two clicks switch it on and back off; the final off
        ' state gives label prefix 0 and picture suffix e.
        Raise(Box(f, 3), "Click")
        Raise(Box(f, 3), "Click")
        Assert.Equal("bild\bild3e.bmp gefunden", f.TextBox3.Text)
        Assert.Equal("0   3", Dialog.Label1.Text)
        Assert.Equal("bild\bild3e.bmp gefunden", Dialog.TextBox3.Text)
        Assert.NotNull(Dialog.PictureBox6.Image)
        Assert.Null(Dialog.PictureBox7.Image)
    End Sub

    <Fact>
    Public Sub LabelGivesNumberAndSuffixAndOnlyOneToEightGetAThumbnail()
        Dialog.Label1.Text = "1   12"
        ' Prefix 1 picks suffix a and prefix 0 suffix e; bild12a.bmp is not among the copied
        ' pictures.
        Assert.Equal("bild\bild12a.bmp nicht gefunden", Dialog.TextBox3.Text)
        Try
            File.Copy("bild/bild1e.bmp", "bild\bild12e.bmp")
            Dialog.Label1.Text = "0   12"
            Assert.Equal("bild\bild12e.bmp gefunden", Dialog.TextBox3.Text)
            Assert.NotNull(Dialog.PictureBox2.Image)
            ' Number 12 lies outside 1 to 8, so every thumbnail slot stays empty even though the
            ' picture was found.
            Assert.All({Dialog.PictureBox4, Dialog.PictureBox5, Dialog.PictureBox6, Dialog.PictureBox7, Dialog.PictureBox8, Dialog.PictureBox9, Dialog.PictureBox10, Dialog.PictureBox11}, Sub(p) Assert.Null(p.Image))
        Finally
            Dialog.PictureBox2.Image.Dispose()
            File.Delete("bild\bild12e.bmp")
        End Try
    End Sub

    <Fact>
    Public Sub MenuAndButtons()
        Dialog.Show()
        Raise(Dialog.Bild01ToolStripMenuItem, "Click")
        Assert.Equal("bild\weichenansteuerung_01.gif gefunden", Dialog.TextBox3.Text)
        Raise(Dialog.Bild03ToolStripMenuItem, "Click")
        Assert.Equal("bild\weichenansteuerung_03.gif gefunden", Dialog.TextBox3.Text)
        Assert.NotNull(Dialog.PictureBox1.Image)
        Raise(Dialog.B2, "Click")
        Assert.Equal(165, Dialog.Height)
        Raise(Dialog.B2, "Click")
        Assert.Equal(650, Dialog.Height)
        Raise(Dialog.Button1, "Click")
        Assert.Equal(New Point(60, 56), Dialog.Button1.Location)
        Raise(Dialog.PictureBox3, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Raise(Dialog.PictureBox3, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 2, 2, 0))
        Assert.Equal(Control.MousePosition, Dialog.PointToScreen(Dialog.PictureBox3.Location))
        ' Holds the instance that receives the click, so the checks below look at that one rather
        ' than at whatever the default-instance property returns afterwards.
        Dim d As Dialog1 = Dialog
        Raise(d.OK_Button, "Click")
        Assert.Equal(DialogResult.OK, d.DialogResult)
        Assert.False(d.Visible)
    End Sub
End Class
