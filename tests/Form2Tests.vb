Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

Public Class Form2Tests
    Inherits Ui

    Private Shared Function Images() As Bitmap()
        ' Reads Form2's private Images array by reflection from the default Form2 instance, the
        ' one the buttons act on.
        Return GetType(Form2).GetField("Images", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Global.WindowsApplication1.My.MyProject.Forms.Form2)
    End Function

    <Fact>
    Public Sub GrafikInArrayLoadsThePicturesBesideTheProgram()
        Dim names = Enumerable.Range(1, 3).Select(Function(i) Application.StartupPath & "\bild\bild" & i & ".bmp").ToList()
        Try
            ' Three copies of one picture, bild1.bmp to bild3.bmp, under the program's start-up
            ' folder, overwriting older ones.
            names.ForEach(Sub(n) File.Copy("bild/bild1.bmp", n, True))
            Dim f As Form1 = Start()
            Raise(f.Button10, "Click")
            Raise(Global.WindowsApplication1.My.MyProject.Forms.Form2.Button1, "Click")
            ' No message beyond the two start warnings, and every array entry is loaded.
            Assert.Equal({"Warnung", "Warnung"}, Captions)
            Assert.All(Images(), Sub(b) Assert.NotNull(b))
        Finally
            names.ForEach(Sub(n) File.Delete(n))
        End Try
    End Sub

    <Fact>
    Public Sub AMissingPictureEndsTheLoadingWithAMessage()
        Dim f As Form1 = Start()
        Answer("OK")
        Raise(f.Button10, "Click")
        ' Without those files Button10 alone raises one Info message, answered OK, and leaves
        ' every entry empty.
        Assert.Equal({"Warnung", "Warnung", "Info"}, Captions)
        Assert.All(Images(), Sub(b) Assert.Null(b))
    End Sub
End Class
