' Stand-in for the COM class ADODB.Stream, which CreateObject("ADODB.Stream") asks for when the
' recipe file is written. There is no COM here: CreateObject finds this class by its ProgId.
' Only the members the writers call: Charset, Open, WriteText, SaveToFile and Close. The text is
' written in the charset set, with its byte-order mark, as ADODB.Stream does.

<System.Runtime.InteropServices.ProgId("ADODB.Stream")> _
Public Class ADODB_Stream

    Public Charset As String = "Unicode"

    Private Testo As New System.Text.StringBuilder

    Public Sub Open()
        Testo.Length = 0
    End Sub

    Public Sub WriteText(ByVal Data As String)
        Testo.Append(Data)
    End Sub

    ' Options: 1 creates the file only if it does not exist, 2 overwrites it.
    Public Sub SaveToFile(ByVal FileName As String, ByVal Options As Integer)
        Dim Codifica As System.Text.Encoding = System.Text.Encoding.GetEncoding(Charset)
        Dim Modo As IO.FileMode = IO.FileMode.CreateNew
        If Options = 2 Then Modo = IO.FileMode.Create

        Using File As New IO.FileStream(FileName, Modo)
            Dim Preambolo() As Byte = Codifica.GetPreamble()
            Dim Dati() As Byte = Codifica.GetBytes(Testo.ToString)
            File.Write(Preambolo, 0, Preambolo.Length)
            File.Write(Dati, 0, Dati.Length)
        End Using
    End Sub

    Public Sub Close()
        Testo.Length = 0
    End Sub

End Class
