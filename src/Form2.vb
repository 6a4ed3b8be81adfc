''' <summary>
''' On form load, reads three numbered bitmaps from the startup folder's bild subfolder into Images,
''' then each Button1 click draws the loaded ones down the form; Images is the handlers' only shared
''' state.
''' </summary>
Public Class Form2
    Dim strImgFile As String

    Dim Images(2) As Bitmap

        Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            LoadImagesToArray(Application.StartupPath)
            Me.CenterToScreen()
        End Sub

        Private Sub LoadImagesToArray(ByVal Path As String)
            Try
                If Not Path.EndsWith("\") Then Path = Path & "\"
                For i As Integer = 0 To 2
                    ' A load failure jumps to the Catch and ends the loop, so any later slots stay
                    ' Nothing.
                    Images(i) = New Bitmap(Path & "bild\bild" & (i + 1).ToString & ".bmp")
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Info")
            End Try
        End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim g As Graphics = Me.CreateGraphics
        Dim y As Integer = 10
        For Each Bitmap As Bitmap In Images
            If Bitmap IsNot Nothing Then
                g.DrawImage(Bitmap, 50, y, Bitmap.Width, Bitmap.Height)
                ' Top edges land at 10, 60, 110, whatever each image's height.
                y += 50
            End If
        Next
        g.Dispose()
    End Sub
End Class
