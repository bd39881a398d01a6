''' <summary>
''' Shows error and information message boxes, appends the current Err details to Status.log, and
''' loads or saves the selected language index in Configurazione.cfg, with every path built from
''' PathApplication. The index loaded by Caricamento_ConfigurazioneSoftware picks the row of
''' Array_TabellaLingue that the two generic message helpers read.
''' Salvataggio_ConfigurazioneSoftware writes the index back, and if that fails it logs through
''' AggiornaFileLOG.
''' </summary>
Module Funzioni_Generiche

    ''' <summary>
    ''' Ends with a backslash so a bare file name can be appended directly.
    ''' </summary>
    Public PathApplication As String = My.Application.Info.DirectoryPath & "\"

    Public Sub SendErrorMessage()
       Dim Msg As String
        ' Reads the global Err object, so it is only meaningful while an error is current, such as
        ' inside a Catch block.
        Msg = "Error # " & Str(Err.Number) & " generate " & Err.Source & vbCrLf & Err.Description


        MsgBox(Msg, MsgBoxStyle.Information, "Error")
    End Sub

    Public Sub Generic_Error_Message(ByVal MyTesto As String)
        ' Columns 61 and 62 hold the translated headers, so LinguaSelezionata must be a valid row
        ' index before either helper runs.
        Dim MyMsg As String = Array_TabellaLingue(LinguaSelezionata, 61) + " " & vbCrLf + MyTesto

        MsgBox(MyMsg, MsgBoxStyle.Critical, "Error")
    End Sub
    Public Sub Generic_Info_Message(ByVal MyTesto As String)
        Dim MyMsg As String = Array_TabellaLingue(LinguaSelezionata, 62) + " " & vbCrLf + MyTesto

        MsgBox(MyMsg, MsgBoxStyle.Information, "Info")
    End Sub

    Public Sub AggiornaFileLOG()
         Dim ff As Integer 'FreeFile number
        Dim Msg As String


        Msg = "Error # " & Str(Err.Number) & " generate " & Err.Source & vbCrLf & Err.Description

        Try
            ff = FreeFile() 'get a free file handle
            ' Append mode creates the log when absent and keeps earlier entries.
            FileOpen(ff, PathApplication + "Status.log", OpenMode.Append) 'open the file

            PrintLine(ff, Format(Now, "dd/MM/yyyy HH:mm:ss") & " - " & Msg) 'write out data - you can totally define what gets written here  

            FileClose(ff) 'always close!
        Catch ex As Exception

        End Try


    End Sub

    Public Sub Caricamento_ConfigurazioneSoftware()
        Dim ff As Integer 'FreeFile number

        ' A missing or unreadable file leaves LinguaSelezionata at its default 0.
        Try
            ff = FreeFile()
            FileOpen(ff, PathApplication + "Configurazione.cfg", OpenMode.Input)

            ' Only the first line is read; Val turns non-numeric text into 0.
            LinguaSelezionata = CInt(Val(LineInput(ff)))

            FileClose(ff)
        Catch ex As Exception
            FileClose(ff)
        End Try

    End Sub

    Public Sub Salvataggio_ConfigurazioneSoftware()
        Dim ff As Integer 'FreeFile number

        Try
            ff = FreeFile()
            ' Output mode truncates the file, so the single saved line replaces the previous
            ' contents.
            FileOpen(ff, PathApplication + "Configurazione.cfg", OpenMode.Output)

            PrintLine(ff, LinguaSelezionata.ToString)

            FileClose(ff)
        Catch ex As Exception
            ' Inside this Catch the Err object describes the caught exception, which is what gets
            ' logged.
            Call AggiornaFileLOG()
        End Try

    End Sub
End Module
