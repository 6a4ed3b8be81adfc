''' <summary>
''' Placeholder routines with fixed results: one returns 200, one "12345", and the rest do nothing.
''' </summary>
Module Module1

    Public Function Lese_InputByte() As Byte
        Dim Input As Byte
        Input = 200

        Return Input

    End Function
    Private Sub Schreibe_DatenString()

    End Sub
    Public Sub Schreibe_Kontroll(ByVal Wert As String)


    End Sub

    ''' <summary>
    ''' Returns 0 for any input, since ByteBuffer is never assigned.
    ''' </summary>
    Private Function String2Byte(ByVal Wert As String) As Byte
        Dim ByteBuffer As Byte

        Return ByteBuffer
    End Function

    Public Function String_zuordnung(ByVal ausgabe As String) As String

        String_zuordnung = ("12345")


    End Function
End Module
