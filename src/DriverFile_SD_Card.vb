' Reads and writes the recipe file kept on a removable card, a text file where each line starts
' with a tag: one <H> header line holding the recipe count, then for each recipe an <R> line with
' name and counts followed by its <S> step lines and <I> ingredient lines. The drive scan with
' selection, run while loading recipe names, sets Drive_Card_Select, and the save, read and delete
' routines rescan without selecting and reuse that drive, so the name load has to run first.
' Writes rebuild the whole file in an in-memory list of lines: the routine copies lines it keeps,
' drops or regenerates the rest, then overwrites the file in one UTF-8 write. The in-memory recipe
' (NomeNuovaRicetta, Array_StepRicetta, Array_StepIngredienti and the counters) is both the source
' for the line builder and the target of the recipe reader. Each long operation shows the wait
' form and advances frmWork.ProgressBar1 by the characters it handles.
Imports System.IO

Module DriverFile_SD_Card
    ''' <summary>
    ''' Relative path appended to a drive root such as E:\, giving E:\USER\USER.XML; the name load
    ''' uses it directly while the other routines receive their relative path as FileSave.
    ''' </summary>
    Public Const PATH_SAVE_RICETTA = "USER\USER.XML"

    Public Const CAMPO_HEADER_FILE = "<H>"
    Public Const CAMPO_HEADER_RICETTA = "<R>"
    Public Const CAMPO_HEADER_STEP = "<S>"
    Public Const CAMPO_HEADER_INGREDIENTE = "<I>"

    ''' <summary>
    ''' Parallel lists rebuilt by the drive scan: the same index holds the root name (for example
    ''' E:\) and the volume label of one ready removable drive.
    ''' </summary>
    Public Array_DriveRemovibili As New ArrayList
    Public Array_DriveRemovibili_Nomi As New ArrayList
    ''' <summary>
    ''' Recipe names found on the selected card, in file order, as cut from the Y field up to the
    ''' first double underscore.
    ''' </summary>
    Public Array_NomiRicetteCard As New ArrayList
    ''' <summary>
    ''' Names of recipes to drop from the file; the delete routine reads this list but does not
    ''' clear it.
    ''' </summary>
    Public Array_NomiRicetteDaCancellare As New ArrayList

    ''' <summary>
    ''' Counts seconds from the time-of-day part only, so the date is ignored: 01:02:03 gives 3 +
    ''' 2*60 + 1*3600 = 3723. Recupera_TempoOrario_da_file does the reverse.
    ''' </summary>
    Private Function Converti_tempo_To_Secondi(ByVal Valore As Date) As Long
        Dim SecondiTempo As Long
        SecondiTempo = 0

        SecondiTempo = Second(Valore)
        SecondiTempo = SecondiTempo + Minute(Valore) * 60
        SecondiTempo = SecondiTempo + Hour(Valore) * 3600
        Converti_tempo_To_Secondi = SecondiTempo
    End Function


    ''' <summary>
    ''' Returns True when at least one ready removable drive exists. If SelezionaDrive is set, a
    ''' drive must also have been chosen. With SelezionaDrive False, Drive_Card_Select is left as it
    ''' was, so callers passing False rely on an earlier call with True.
    ''' </summary>
    Public Function SD_card_TabellaDrive_Removibili(ByVal SelezionaDrive As Boolean) As Boolean
        Dim TUTTIDRIVE() As DriveInfo
        Dim DriveLetto As DriveInfo

        Dim ErrorePulsanteOK As Boolean = False
        ' Drives that are not ready (for example an empty card reader) are skipped before
        ' VolumeLabel is read, because DriveInfo throws when it reads the label of a drive that is
        ' not ready.
        TUTTIDRIVE = DriveInfo.GetDrives()
        ' Both lists are cleared together so their indexes stay paired.
        Array_DriveRemovibili.Clear()
        Array_DriveRemovibili_Nomi.Clear()
        For Each DriveLetto In TUTTIDRIVE
            If DriveLetto.IsReady Then
                If DriveLetto.DriveType = DriveType.Removable Then
                    Array_DriveRemovibili.Add(DriveLetto.Name)
                    Array_DriveRemovibili_Nomi.Add(DriveLetto.VolumeLabel)
                End If
            End If
        Next DriveLetto

        If Array_DriveRemovibili.Count > 0 Then
            ErrorePulsanteOK = True
            If SelezionaDrive Then
                ' With several cards the choice goes to the modal dialog. Conferma_SDCard and
                ' Drive_Card_Select are cleared first, so the result depends only on what they
                ' hold after the dialog closes; a False confirmation makes the whole result False.
                If Array_DriveRemovibili.Count > 1 Then
                    'apro schermata di scelta della card da usare
                    Conferma_SDCard = False
                    Drive_Card_Select = ""
                    FrmSel_SDCard.ShowDialog()
                    If Conferma_SDCard = False Then
                        ErrorePulsanteOK = False
                    End If
                ElseIf Array_DriveRemovibili.Count = 1 Then
                    Drive_Card_Select = CStr(Array_DriveRemovibili(0))
                End If
            End If
        End If


        SD_card_TabellaDrive_Removibili = ErrorePulsanteOK
    End Function

    ''' <summary>
    ''' Fills Array_NomiRicetteCard and IndiceGenerale_Ricette from the recipe file on the chosen
    ''' card, and asks the user to pick a card when several are inserted. Returns True only when a
    ''' card was found, no line failed to parse, and the stored count is below MAX_RICETTE_MEMORIA.
    ''' A card without the file leaves the list empty and the count 0, and still goes through the
    ''' same checks.
    ''' </summary>
    Public Function SD_Card_CaricaNomiRicette() As Boolean
        Dim Campi() As String
        Dim Indice As Integer
        Dim IndiceDrive As Integer
        Dim Path_Drive As String
        Dim FileTrovato As Boolean = False
        Dim ErroreScrivi As Boolean

        Dim Lettura As String
        Dim CampoTest As String

        ErroreScrivi = False


        ' Reset first, so a card with no file reports zero recipes instead of the previous card's
        ' count.
        IndiceGenerale_Ricette = 0 'reset numero ricette caricate in memoria

        Array_NomiRicetteCard.Clear()

        'recupero la tabella delle Drive removibili.
        If SD_card_TabellaDrive_Removibili(True) = True Then
            Call AvvioFormAttesa()
            ' Every removable drive is visited, but the file is opened only on the one whose root
            ' matches Drive_Card_Select, and the loop stops after that one.
            For IndiceDrive = 1 To Array_DriveRemovibili.Count
                Application.DoEvents()
                Path_Drive = CStr(Array_DriveRemovibili(IndiceDrive - 1) + PATH_SAVE_RICETTA)
                If File.Exists(Path_Drive) And CStr(Array_DriveRemovibili(IndiceDrive - 1)) = Drive_Card_Select Then
                    ' Progress is measured in characters of the parsed fields against the file
                    ' length in bytes.
                    frmWork.ProgressBar1.Maximum = CInt(FileLen(Path_Drive))
                    Using reader As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(Path_Drive)
                        Application.DoEvents()
                        reader.TextFieldType = FileIO.FieldType.Delimited
                        ' Splitting on '<' turns a line like <H><U>003 into the fields "", "H>"
                        ' and "U>003", so every field except the first begins with its letter and
                        ' '>'.
                        reader.SetDelimiters("<")
                        ' aggiungo alla tabella ricette il contenuto delle varie linee del file
                        While reader.EndOfData <> True

                            Try
                                Application.DoEvents()
                                Campi = reader.ReadFields

                                ' processo contenuto riga
                                ' per ogni campo faccio qualcosa
                                For Indice = 1 To Campi.Length
                                    frmWork.ProgressBar1.Value = frmWork.ProgressBar1.Value + Len(Campi(Indice - 1))
                                    CampoTest = Mid(Campi(Indice - 1), 1, 2)
                                    ' Y> fields occur only on recipe lines. The stored name is
                                    ' padded with a double underscore and hash marks, so the text
                                    ' before the first double underscore is the name: Y>PANE__###
                                    ' gives PANE.
                                    If CampoTest = "Y>" Then
                                        Lettura = Mid(Campi(Indice - 1), 3)
                                        Array_NomiRicetteCard.Add(Mid(Lettura, 1, InStr(1, Lettura, "__") - 1))
                                    End If
                                    ' U> occurs only on the file header and holds the recipe count
                                    ' written by the save routines; Val stops at the first
                                    ' non-digit, so 003 gives 3.
                                    If CampoTest = "U>" Then
                                        IndiceGenerale_Ricette = CInt(Val(Mid(Campi(Indice - 1), 3)))
                                    End If
                                Next Indice
                            Catch ex As Exception
                                ErroreScrivi = True
                            End Try
                        End While
                    End Using
                    ' Only the chosen card is read, the one that later saves and loads use.
                    Exit For
                End If
            Next

            ' chiudo finestra attesa

            Call ChiudiFormAttesa()

            If ErroreScrivi = True Then
                Call Generic_Error_Message(Array_TabellaLingue(LinguaSelezionata, 85))
            End If

            ' A count at or above the memory limit is treated as an error, so the caller gets
            ' False even though the names were loaded.
            If IndiceGenerale_Ricette >= MAX_RICETTE_MEMORIA Then
                ErroreScrivi = True
                Call Generic_Error_Message(Array_TabellaLingue(LinguaSelezionata, 86))
            End If

            If ErroreScrivi = False Then
                FileTrovato = True  ' tutto ok
            End If
        Else
            'NON HO TROVATO SD CARD
            Call Generic_Error_Message(Array_TabellaLingue(LinguaSelezionata, 87))
        End If
        SD_Card_CaricaNomiRicette = FileTrovato
    End Function

    Public Function SD_card_Converti_CampoRicetta(ByVal Selezione As String, ByVal IndiceCampo As Integer) As String
        Dim Riga As String
        Dim Intestazione As String
        Dim TipoMisura As String

        Dim Flag As Byte


        Riga = ""

        ' Fifty hash marks of padding. Left(text & "__" & padding, 52) gives 52 characters
        ' whenever the text has 50 or fewer, for example PANE becomes PANE__ followed by 46 hash
        ' marks.
        Intestazione = New String("#"c, 50)
        Try
            Select Case Selezione
                Case CAMPO_HEADER_FILE
                    Riga = CAMPO_HEADER_FILE

                    ' The count is written with three digits, so 7 gives the line <H><U>007.
                    Riga = Riga & "<U>" & Format(IndiceGenerale_Ricette, "000")
                Case CAMPO_HEADER_RICETTA
                    Riga = CAMPO_HEADER_RICETTA & IndiceCampo.ToString

                    ' Name and description share the 52-character layout, and Y comes before K, W,
                    ' Z and O; the recipe reader depends on that order when it compares the name
                    ' within one pass.
                    Riga = Riga & "<Y>" & Left(NomeNuovaRicetta & "__" & Intestazione, 52).ToUpper
                    Riga = Riga & "<K>" & Left(DescrizioneNuovaRicetta & "__" & Intestazione, 52).ToUpper

                    ' Counts of used steps, ingredients and operations for this recipe, two digits
                    ' each; the recipe reader loads them back into the same globals.
                    Riga = Riga & "<W>" & Format(IndiceGenerale_StepRicetta, "00")
                    Riga = Riga & "<Z>" & Format(IndiceGenerale_StepIngrediente, "00")
                    Riga = Riga & "<O>" & Format(IndiceGenerale_Operazioni, "00")
                Case CAMPO_HEADER_STEP
                    ' The digit after <S> marks the step active (1) or not (0); the recipe reader
                    ' skips steps marked 0 entirely.
                    If Array_StepRicetta(IndiceCampo).StepATTIVO = True Then
                        Riga = CAMPO_HEADER_STEP & "1"
                    Else
                        Riga = CAMPO_HEADER_STEP & "0"
                    End If
                    ' The tool field is 32 characters wide, shorter than the 52 of the other text
                    ' fields.
                    Riga = Riga & "<L>" & Left(Array_StepRicetta(IndiceCampo).Utensile & "__" & Intestazione, 32).ToUpper
                    Riga = Riga & "<V>" & Format(Array_StepRicetta(IndiceCampo).Velocita, "00")
                    ' Only a step that waits for temperature can keep a NULL time, written as the
                    ' literal NULL_ that the time reader checks for. Every other time becomes a
                    ' five-digit count of seconds, so 00:01:30 gives 00090.
                    If Array_StepRicetta(IndiceCampo).WaitTemp = True Then
                        If Array_StepRicetta(IndiceCampo).Tempo = CDate(Tempo_Valore_NULL) Then
                            Riga = Riga & "<T>NULL_"
                        Else
                            Riga = Riga & "<T>" & Format(Converti_tempo_To_Secondi(Array_StepRicetta(IndiceCampo).Tempo), "00000")
                        End If
                    Else
                        Riga = Riga & "<T>" & Format(Converti_tempo_To_Secondi(Array_StepRicetta(IndiceCampo).Tempo), "00000")
                    End If

                    ' An inactive step always writes 0000. An active step set to
                    ' Const_OFFTemperatura writes -300, which Recupera_Temperatura_da_file maps
                    ' back to the off value.
                    If Array_StepRicetta(IndiceCampo).StepATTIVO = True Then
                        If Array_StepRicetta(IndiceCampo).Temperatura = Const_OFFTemperatura Then
                            Riga = Riga & "<C>-300"
                        Else
                            Riga = Riga & "<C>" & Format(Array_StepRicetta(IndiceCampo).Temperatura, "0000")
                        End If
                    Else
                        Riga = Riga & "<C>" & "0000"
                    End If


                    ' Step options are packed into one byte: bit0 for Pulse 1, bit3 for Pulse 2,
                    ' bit1 for WaitTemp, bit2 for FunzioneNext. Pulse 2 with WaitTemp and
                    ' FunzioneNext gives 8 Or 2 Or 4 = 14, written as <F>E.
                    Flag = 0
                    Select Case Array_StepRicetta(IndiceCampo).Pulse
                        Case 1  'pulse con funzione ON-OFF
                            Flag = (Flag Or 1) 'bit0
                        Case 2  'pulse multiplo
                            Flag = (Flag Or 8) 'bit3
                    End Select

                    If Array_StepRicetta(IndiceCampo).WaitTemp = True Then
                        Flag = (Flag Or 2) 'bit1
                    End If


                    If Array_StepRicetta(IndiceCampo).FunzioneNext = True Then
                        Flag = (Flag Or 4) 'bit2
                    End If
                    ' At most the four bits are set, so the value is at most 15 and Hex yields a
                    ' single digit.
                    Riga = Riga & "<F>" & Hex(Flag)

                Case CAMPO_HEADER_INGREDIENTE
                    Riga = CAMPO_HEADER_INGREDIENTE
                    ' X> holds the number of the step this ingredient belongs to.
                    Riga = Riga & "<X>" & Format(Array_StepIngredienti(IndiceCampo).StepRiferimento, "00")
                    Riga = Riga & "<M>" & Left(Array_StepIngredienti(IndiceCampo).Ingrediente & "__" & Intestazione, 52).ToUpper
                    Riga = Riga & "<Q>" & Format(Array_StepIngredienti(IndiceCampo).Quantita, "0000")
                    ' Unit codes 0 to 3 become text. Any other code leaves the text empty, so the
                    ' field starts with the double underscore, which the reader also maps to 0.
                    TipoMisura = ""

                    If Array_StepIngredienti(IndiceCampo).TipoMisura = 0 Then 'SPAZIO 
                        TipoMisura = " "
                    End If
                    If Array_StepIngredienti(IndiceCampo).TipoMisura = 1 Then 'G
                        TipoMisura = "G"
                    End If
                    If Array_StepIngredienti(IndiceCampo).TipoMisura = 2 Then 'NUMERO
                        ' The reader maps units by their first character only, so N° comes back as
                        ' 2 and DL as 3.
                        TipoMisura = "N°"
                    End If
                    If Array_StepIngredienti(IndiceCampo).TipoMisura = 3 Then 'DOSELABLE
                        TipoMisura = "DL"
                    End If

                    Riga = Riga & "<D>" & Left(TipoMisura & "__" & Intestazione, 52).ToUpper

            End Select
        Catch ex As Exception
            Select Case Selezione
                Case CAMPO_HEADER_FILE
                    Riga = CAMPO_HEADER_FILE
                    Riga = Riga & "<U>000"
                Case CAMPO_HEADER_RICETTA
                    Riga = CAMPO_HEADER_RICETTA & IndiceCampo.ToString
                    Riga = Riga & "<Y>" & Left(NomeNuovaRicetta & "__" & Intestazione, 52).ToUpper
                    Riga = Riga & "<K>" & Left(DescrizioneNuovaRicetta & "__" & Intestazione, 52).ToUpper
                    Riga = Riga & "<W>" & Format(IndiceGenerale_StepRicetta, "00")
                    Riga = Riga & "<Z>" & Format(IndiceGenerale_StepIngrediente, "00")
                    Riga = Riga & "<O>" & Format(IndiceGenerale_Operazioni, "00")
                Case CAMPO_HEADER_STEP
                    Riga = CAMPO_HEADER_STEP & "0"
                    Riga = Riga & "<L>" & Left("__" & Intestazione, 32).ToUpper
                    Riga = Riga & "<V>" & "00"
                    Riga = Riga & "<T>" & "00000"
                    Riga = Riga & "<C>" & "0000"
                    Riga = Riga & "<F>" & "0"
                Case CAMPO_HEADER_INGREDIENTE
                    Riga = CAMPO_HEADER_INGREDIENTE
                    Riga = Riga & "<X>" & "00"
                    Riga = Riga & "<M>" & Left("__" & Intestazione, 52).ToUpper
                    Riga = Riga & "<Q>" & "0000"
                    Riga = Riga & "<D>" & Left("__" & Intestazione, 52).ToUpper
            End Select

        End Try

        SD_card_Converti_CampoRicetta = Riga
    End Function

    ''' <summary>
    ''' Adds the in-memory recipe to the file on the selected card and raises the stored count by
    ''' one. The recipe fills the first block numbered 0, or is appended at the end when there is
    ''' none; a missing file is created with a header of count 1. Drive_Card_Select must already be
    ''' set by an earlier selecting scan. The file is overwritten only after the whole read has
    ''' succeeded.
    ''' </summary>
    Public Function SD_card_SalvaNuovaRicetta(ByVal FileSave As String) As Boolean
        Dim Path_Cartella As String
        Dim Campi() As String
        Dim PathNome As String
        Dim FileTrovato As Boolean = False
        Dim FileNoHeaderDeleteRicetta As Boolean
        Dim Letto As String
        Dim IndiceCampoRicetta As Byte

        Dim Array_StampaFileDiTesto As New ArrayList
        Dim Riga As String
        Dim TestoCampoFile As String

        Dim Std_Formata_Invio_Ricetta As Boolean = False

        Dim x As Integer
        Dim reader As IO.StreamReader = Nothing




        Path_Cartella = IO.Path.GetDirectoryName(FileSave)
        FileNoHeaderDeleteRicetta = False
        ' The function's own return variable serves as a flag meaning the recipe is not yet
        ' written, until the last line replaces it with FileTrovato.
        SD_card_SalvaNuovaRicetta = True


        ' controllo se file già esiste
        ' se esiste cancello e lo ricreo aggiungendo la nuova ricetta, se non esiste lo creo e alla prima stringa aggiungo intestazione tipo file

        'recupero il nome della sd card da usare.
        Dim CarsoreLettoGenerale As Boolean = True
        Dim CampoTest As String
        Dim TestoFile As String = ""
        Try
            Array_StampaFileDiTesto.Clear()

            If SD_card_TabellaDrive_Removibili(False) = True Then
                'recupero il path da utilizare per il salvataggio della ricetta.
                PathNome = Drive_Card_Select

                Call AvvioFormAttesa()

                ' For a new file the folder is created first.
                ' My.Computer.FileSystem.CreateDirectory also creates missing parent folders and
                ' accepts a folder that already exists.
                If File.Exists(PathNome & FileSave) = False Then
                    'Devo creare i percorsi e inserir prima riga
                    frmWork.ProgressBar1.Maximum = 4000
                    Path_Cartella = IO.Path.GetDirectoryName(PathNome & FileSave)
                    My.Computer.FileSystem.CreateDirectory(Path_Cartella)
                    IndiceGenerale_Ricette = 1

                    Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_FILE, 0)
                    Array_StampaFileDiTesto.Add(Riga)
                Else

                    IndiceGenerale_Ricette = 0 'reset numero ricette caricate in memoria

                    ' Twice the file length covers the characters counted while reading and again
                    ' while writing.
                    frmWork.ProgressBar1.Maximum = CInt(FileLen(PathNome & FileSave) * 2 + 4000)

                    reader = New IO.StreamReader(PathNome & FileSave, System.Text.Encoding.UTF8)
                    While reader.EndOfStream = False
                        Letto = reader.ReadLine
                        frmWork.ProgressBar1.Value = frmWork.ProgressBar1.Value + Len(Letto)
                        Application.DoEvents()
                        Campi = Split(Letto, "<")
                        ' leggo il contenuto del campo file (STD)
                        TestoCampoFile = Mid(Letto, 1, 3)
                        ' The header is rebuilt rather than copied, with the stored count plus
                        ' one, for example U>004 becomes <H><U>005.
                        If TestoCampoFile = CAMPO_HEADER_FILE Then
                            For x = 1 To Campi.Length
                                CampoTest = Mid(Campi(x - 1), 1, 2)
                                If CampoTest = "U>" Then
                                    IndiceGenerale_Ricette = CInt(Val(Mid(Campi(x - 1), 3)))
                                End If
                            Next x
                            ' incrementare file ricette
                            IndiceGenerale_Ricette = IndiceGenerale_Ricette + 1
                            Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_FILE, 0)
                            Array_StampaFileDiTesto.Add(Riga)
                        ElseIf TestoCampoFile = CAMPO_HEADER_RICETTA Then
                            ' The R number defaults to 1, so a recipe line without an R> field
                            ' counts as a used block.
                            IndiceCampoRicetta = 1
                            For x = 1 To Campi.Length
                                CampoTest = Mid(Campi(x - 1), 1, 2)
                                If CampoTest = "R>" Then
                                    IndiceCampoRicetta = CByte(Val(Mid(Campi(x - 1), 3)))
                                End If
                            Next x
                            Std_Formata_Invio_Ricetta = False
                            ' Only the first block numbered 0 is taken over. CarsoreLettoGenerale
                            ' then stays False, so later blocks numbered 0 are copied unchanged.
                            If IndiceCampoRicetta = 0 And CarsoreLettoGenerale = True Then 'scopro dove scrivere la ricetta
                                CarsoreLettoGenerale = False
                                Std_Formata_Invio_Ricetta = True ' faccio scrittura testine_ ricetta ecc. 
                            End If
                            If Std_Formata_Invio_Ricetta = False Then
                                'altrimenti salvo le linee attuali
                                Array_StampaFileDiTesto.Add(Letto)
                            Else 'scrivo header
                                ' Writes R1, then one line for every step slot and every
                                ' ingredient slot, used or not, so every saved recipe has the same
                                ' number of lines.
                                If SD_card_SalvaNuovaRicetta = True Then ' la ricetta non è ancora stata scritta
                                    SD_card_SalvaNuovaRicetta = False 'metto flag a false per evitare di mandare in esecuzione piu volte l'aggiunta della ricetta

                                    ' prima riga caricamento ricetta
                                    Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_RICETTA, 1)
                                    Array_StampaFileDiTesto.Add(Riga)

                                    'scrivo gli step
                                    For x = 1 To MAX_STEP_RICETTA
                                        Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_STEP, x - 1)
                                        Array_StampaFileDiTesto.Add(Riga)
                                    Next x


                                    'scrivo gli ingredienti
                                    For x = 1 To MAX_STEP_INGREDIENTE
                                        Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_INGREDIENTE, x - 1)
                                        Array_StampaFileDiTesto.Add(Riga)
                                    Next x

                                End If
                            End If
                        Else
                            ' Lines outside a replaced block are copied as they are, including
                            ' lines before the first R line other than the header.
                            If Std_Formata_Invio_Ricetta = False Then
                                'se carsore non è stato avviato salvo altre linee normali
                                Array_StampaFileDiTesto.Add(Letto)
                            End If
                        End If
                    End While
                    reader.Close()
                End If
                ' Still True means no block numbered 0 took the recipe (or the file is new), so it
                ' goes after the last line read.
                If SD_card_SalvaNuovaRicetta = True Then
                    ' se sn qua dopo l'incremento significa che la ricetta sn nell'ultimo aggiornamento.............

                    ' prima riga caricamento ricetta
                    Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_RICETTA, 1)
                    Array_StampaFileDiTesto.Add(Riga)

                    'scrivo gli step
                    For x = 1 To MAX_STEP_RICETTA
                        Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_STEP, x - 1)
                        Array_StampaFileDiTesto.Add(Riga)
                    Next x
                    'scrivo gli ingredienti
                    For x = 1 To MAX_STEP_INGREDIENTE
                        Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_INGREDIENTE, x - 1)
                        Array_StampaFileDiTesto.Add(Riga)
                    Next x
                End If

                'salvo linea file nella cartella e su sd card

                TestoFile = ""
                ' Late-bound ADODB.Stream: Charset UTF-8 makes WriteText encode the text, and save
                ' option 2 overwrites an existing file. Every line is uppercased and ended with
                ' CRLF before the single write.
                Dim FileFlag As Byte = 2
                Dim FileWriter As Object = CreateObject("ADODB.Stream")

                FileWriter.Charset = "UTF-8"
                FileWriter.open()
                For x = 1 To Array_StampaFileDiTesto.Count
                    frmWork.ProgressBar1.Value = frmWork.ProgressBar1.Value + Len(Array_StampaFileDiTesto(x - 1))
                    TestoFile = TestoFile + UCase(Array_StampaFileDiTesto(x - 1)) + vbCrLf
                Next x
                FileWriter.WriteText(TestoFile)
                FileWriter.SaveToFile(PathNome & FileSave, FileFlag)
                FileWriter.Close()
                FileWriter = Nothing
                ' Reaching here means the file on the card now holds the new recipe; this value is
                ' what the function returns.
                FileTrovato = True  ' tutto ok , ho caricato il file. e ho scritto la ricetta corrente
            Else
                'salvataggio fallito
                Call Generic_Error_Message(Array_TabellaLingue(LinguaSelezionata, 87))
            End If
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            Call AggiornaFileLOG()
            Call SendErrorMessage()
        End Try

        ' chiudo finestra attesa
        Call ChiudiFormAttesa()
        SD_card_SalvaNuovaRicetta = FileTrovato
    End Function

    ''' <summary>
    ''' Drops the two-character tag and returns the text before the first double underscore, or the
    ''' whole rest when there is none: Y&gt;PANE__### gives PANE, and a unit field starting with a
    ''' space gives just the space.
    ''' </summary>
    Public Function Recupera_testo_da_file(ByVal Valore As String) As String
        Dim riga As String = ""
        Dim Risultato As String = ""
        riga = Mid(Valore, 3) 'tolgo i primi due caratteri
        If InStr(1, riga, "__") > 0 Then
            Risultato = Mid(riga, 1, InStr(1, riga, "__") - 1)
        Else
            Risultato = riga
        End If
        Recupera_testo_da_file = Risultato
    End Function
    ''' <summary>
    ''' Val reads leading digits and stops at the first other character, so V&gt;05 gives 5 and a
    ''' field with no digits gives 0.
    ''' </summary>
    Public Function Recupera_valore_da_file(ByVal Valore As String) As Integer
        Dim Risultato As Integer = 0
        Risultato = CInt(Val(Mid(Valore, 3)))
        Recupera_valore_da_file = Risultato
    End Function


    ''' <summary>
    ''' Turns a count of seconds back into a time on today's date: T&gt;03723 gives 1 hour with 123
    ''' seconds left, then 2 minutes and 3 seconds, so 01:02:03.
    ''' </summary>
    Public Function Recupera_TempoOrario_da_file(ByVal Valore As String) As Date
        Dim numTempo As Long
        Dim Ore, minuti, secondi As Byte
        Dim Risultato As Date = CDate(Tempo_Valore_NULL)
        numTempo = CLng(Val(Mid(Valore, 3)))

        ' The literal NULL_ gives back Tempo_Valore_NULL, the same value the line builder compares
        ' a step time against; numTempo is 0 here and unused.
        If Mid(Valore, 3) = "NULL_" Then
            Risultato = CDate(Tempo_Valore_NULL)
        Else
            'calcolo numero ore intere di tempo
            Ore = CByte(numTempo \ 3600)
            numTempo = numTempo - (CInt(Ore) * 3600)

            minuti = CByte(numTempo \ 60)
            secondi = CByte(numTempo - (CInt(minuti) * 60))

            Risultato = CDate(Now.Date & " " & Format(Ore, "00") & ":" & Format(minuti, "00") & ":" & Format(secondi, "00"))
        End If


        Recupera_TempoOrario_da_file = Risultato
    End Function

    ''' <summary>
    ''' -300 is the value the line builder writes for an active step whose temperature is off; any
    ''' other text is read as a number.
    ''' </summary>
    Public Function Recupera_Temperatura_da_file(ByVal Valore As String) As Integer
        Dim Risultato As Integer = Const_OFFTemperatura
        Dim ValoreLetto As String
        ValoreLetto = Mid(Valore, 3)   'tolgo i primi due caratteri
        If ValoreLetto = ("-300") Then
            Risultato = Const_OFFTemperatura
        Else
            Risultato = CInt(Val(ValoreLetto))
        End If
        Recupera_Temperatura_da_file = Risultato
    End Function

    Public Sub SD_card_LeggiRicetta_da_File(ByVal FileSave As String, ByVal NomeRicetta As String)
        Dim Path_Cartella As String
        Dim Campi() As String
        Dim PathNome As String

        Dim FileNoHeaderDeleteRicetta As Boolean

        Dim ValoreLetto As String
        Dim TestoCampoFile As String

        Dim Indice As Integer
        Dim indice_Step As Integer
        Dim indice_ingrediente As Integer
        Dim Valore_Flag As Integer
        Dim reader As IO.StreamReader = Nothing

        Path_Cartella = IO.Path.GetDirectoryName(FileSave)
        FileNoHeaderDeleteRicetta = False

        Try
            If SD_card_TabellaDrive_Removibili(False) = True Then

                'recupero il path da utilizare per la lettura della ricetta.
                PathNome = Drive_Card_Select

                Call AvvioFormAttesa()

                ResetTabelleRicetta()
                If File.Exists(PathNome & FileSave) Then
                    frmWork.ProgressBar1.Maximum = CInt(FileLen(PathNome & FileSave) * 2)
                    reader = New IO.StreamReader(PathNome & FileSave, System.Text.Encoding.UTF8)
                    While reader.EndOfStream = False
                        ValoreLetto = reader.ReadLine
                        frmWork.ProgressBar1.Value = frmWork.ProgressBar1.Value + Len(ValoreLetto)
                        Application.DoEvents()
                        Campi = Split(ValoreLetto, "<")
                        ' leggo il contenuto del campo file (STD)
                        TestoCampoFile = Mid(ValoreLetto, 1, 3)
                        ' The header line matches none of the tags checked here, so it is ignored.
                        If TestoCampoFile = CAMPO_HEADER_RICETTA Then 'ho trovato testata che mi indica inizio di una ricetta
                            ' memorizzo il nome della ricetta e controllo che esista.
                            For Indice = 1 To Campi.Length
                                ' Y> precedes the other fields as the line builder writes them, so
                                ' the name is known before K>, W>, Z> and O> are checked in the
                                ' same pass.
                                If Mid(Campi(Indice - 1), 1, 2) = "Y>" Then
                                    NomeNuovaRicetta = Recupera_testo_da_file(Campi(Indice - 1))
                                End If

                                ' se NomeRicetta ok leggo parametri
                                If NomeNuovaRicetta = NomeRicetta Then
                                    If Mid(Campi(Indice - 1), 1, 2) = "K>" Then
                                        DescrizioneNuovaRicetta = Recupera_testo_da_file(Campi(Indice - 1))
                                    End If
                                    If Mid(Campi(Indice - 1), 1, 2) = "W>" Then
                                        IndiceGenerale_StepRicetta = Recupera_valore_da_file(Campi(Indice - 1))
                                    End If
                                    If Mid(Campi(Indice - 1), 1, 2) = "Z>" Then
                                        IndiceGenerale_StepIngrediente = Recupera_valore_da_file(Campi(Indice - 1))
                                    End If
                                    If Mid(Campi(Indice - 1), 1, 2) = "O>" Then
                                        IndiceGenerale_Operazioni = Recupera_valore_da_file(Campi(Indice - 1))
                                    End If

                                End If
                            Next Indice
                            ' Reset on every recipe line, so if the name occurs more than once the
                            ' later block is read over the earlier one from index 0.
                            indice_Step = 0 ' reset indice step 
                            indice_ingrediente = 0 ' reset indice ingrediente
                            If NomeNuovaRicetta <> NomeRicetta Then
                                FileNoHeaderDeleteRicetta = True
                            Else
                                FileNoHeaderDeleteRicetta = False
                            End If
                        ElseIf TestoCampoFile = CAMPO_HEADER_STEP Then
                            If FileNoHeaderDeleteRicetta = False Then 'leggo solo se è la ricetta cercata
                                ' Campi(0) is the empty text before the first '<', so Campi(1) is
                                ' the "S>" field. Steps marked 0 are skipped and active steps are
                                ' packed from index 0, so a step's index in memory can differ from
                                ' its position in the file.
                                If Recupera_valore_da_file(Campi(1)) <> 0 Then 'salto tutti gli step non attivi
                                    indice_Step = indice_Step + 1
                                    Array_StepRicetta(indice_Step - 1).StepATTIVO = True
                                    For Indice = 1 To Campi.Length
                                        If Mid(Campi(Indice - 1), 1, 2) = "L>" Then
                                            Array_StepRicetta(indice_Step - 1).Utensile = Recupera_testo_da_file(Campi(Indice - 1))
                                        End If
                                        If Mid(Campi(Indice - 1), 1, 2) = "V>" Then
                                            Array_StepRicetta(indice_Step - 1).Velocita = Recupera_valore_da_file(Campi(Indice - 1))
                                        End If
                                        If Mid(Campi(Indice - 1), 1, 2) = "T>" Then
                                            Array_StepRicetta(indice_Step - 1).Tempo = Recupera_TempoOrario_da_file(Campi(Indice - 1))
                                        End If
                                        If Mid(Campi(Indice - 1), 1, 2) = "C>" Then
                                            Array_StepRicetta(indice_Step - 1).Temperatura = Recupera_Temperatura_da_file(Campi(Indice - 1))
                                        End If
                                        If Mid(Campi(Indice - 1), 1, 2) = "F>" Then
                                            ' The hex digit becomes a number through Val with the
                                            ' &H prefix and & suffix, so E gives 14 and sets Pulse
                                            ' 2, WaitTemp and FunzioneNext. Pulse 2 is checked
                                            ' after Pulse 1 and wins if both bits are set; options
                                            ' whose bits are clear keep the value left by the
                                            ' reset.
                                            Valore_Flag = CInt(Val("&H" & Recupera_testo_da_file(Campi(Indice - 1)) & "&"))
                                            'ok leggo testato il flag che mi dice al campo STD che tipologia
                                            If (Valore_Flag And 1) <> 0 Then
                                                Array_StepRicetta(indice_Step - 1).Pulse = 1
                                            End If
                                            If (Valore_Flag And 8) <> 0 Then
                                                Array_StepRicetta(indice_Step - 1).Pulse = 2
                                            End If
                                            If (Valore_Flag And 2) <> 0 Then
                                                Array_StepRicetta(indice_Step - 1).WaitTemp = True
                                            End If
                                            If (Valore_Flag And 4) <> 0 Then
                                                Array_StepRicetta(indice_Step - 1).FunzioneNext = True
                                            End If
                                        End If
                                    Next Indice
                                End If
                            End If
                        ElseIf TestoCampoFile = CAMPO_HEADER_INGREDIENTE Then
                            If FileNoHeaderDeleteRicetta = False Then 'leggo solo se è la ricetta cercata
                                ' Unlike steps, every ingredient line counts, blank slots
                                ' included, so each ingredient keeps its position from the file.
                                indice_ingrediente = indice_ingrediente + 1
                                For Indice = 1 To Campi.Length
                                    If Mid(Campi(Indice - 1), 1, 2) = "X>" Then
                                        Array_StepIngredienti(indice_ingrediente - 1).StepRiferimento = Recupera_valore_da_file(Campi(Indice - 1))
                                    End If
                                    If Mid(Campi(Indice - 1), 1, 2) = "M>" Then
                                        Array_StepIngredienti(indice_ingrediente - 1).Ingrediente = Recupera_testo_da_file(Campi(Indice - 1))
                                    End If
                                    If Mid(Campi(Indice - 1), 1, 2) = "Q>" Then
                                        Array_StepIngredienti(indice_ingrediente - 1).Quantita = Recupera_valore_da_file(Campi(Indice - 1))
                                    End If
                                    If Mid(Campi(Indice - 1), 1, 2) = "D>" Then
                                        ValoreLetto = Recupera_testo_da_file(Campi(Indice - 1))

                                        ' The unit is chosen by the first character of the stored
                                        ' text; a character not listed leaves 0.
                                        Array_StepIngredienti(indice_ingrediente - 1).TipoMisura = 0
                                        If Mid(ValoreLetto, 1, 1) = "_" Then 'SPAZIO
                                            Array_StepIngredienti(indice_ingrediente - 1).TipoMisura = 0
                                        End If
                                        If Mid(ValoreLetto, 1, 1) = " " Then 'SPAZIO
                                            Array_StepIngredienti(indice_ingrediente - 1).TipoMisura = 0
                                        End If
                                        If Mid(ValoreLetto, 1, 1) = "G" Then 'G
                                            Array_StepIngredienti(indice_ingrediente - 1).TipoMisura = 1
                                        End If
                                        If Mid(ValoreLetto, 1, 1) = "N" Then 'NUMERO
                                            Array_StepIngredienti(indice_ingrediente - 1).TipoMisura = 2
                                        End If
                                        If Mid(ValoreLetto, 1, 1) = "D" Then 'DOSELABLE
                                            Array_StepIngredienti(indice_ingrediente - 1).TipoMisura = 3
                                        End If

                                    End If
                                Next Indice

                            End If
                        End If
                    End While
                    reader.Close()
                    ' Each header read overwrote the name; the loaded recipe keeps its own.
                    NomeNuovaRicetta = NomeRicetta
                Else
                    'non c'è nessun file
                    Call Generic_Error_Message(Array_TabellaLingue(LinguaSelezionata, 88))
                End If
            Else
                'sd card non trovata
                Call Generic_Error_Message(Array_TabellaLingue(LinguaSelezionata, 87))
            End If
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            Call AggiornaFileLOG()
            Call SendErrorMessage()
        End Try

        Call ChiudiFormAttesa()
    End Sub

    ''' <summary>
    ''' Removes from the file each recipe whose name is in Array_NomiRicetteDaCancellare, together
    ''' with any block numbered 0 or without a name, and lowers the header count by the number of
    ''' listed names. Returns True when the list is empty (nothing touched), when the card has no
    ''' file, or when the rewrite succeeds.
    ''' </summary>
    Public Function SD_card_CancellaRicette_Esistenti(ByVal FileSave As String) As Boolean
        Dim NumeroFile As Integer
        Dim Path_Cartella As String
        Dim Campi() As String
        Dim PathNome As String

        Dim i As Integer

        Dim FileTrovato As Boolean = False
        Dim FileNoHeaderDeleteRicetta As Boolean
        Dim Letto As String
        Dim Lettura As String
        Dim IndiceCampoRicetta As Byte

        Dim Array_StampaFileDiTesto As New ArrayList
        Dim TestoCampoFile As String
        Dim NomeRicetta As String

        Path_Cartella = IO.Path.GetDirectoryName(FileSave)
        FileNoHeaderDeleteRicetta = False

        Dim Riga As String
        Dim reader As IO.StreamReader = Nothing
        Dim CampoTest As String

        Try
            ' Returns before the drive scan and the wait form, so on this path there is nothing to
            ' close.
            If Array_NomiRicetteDaCancellare.Count <= 0 Then
                ' non hanno aggiunto ricette da cancellare dalla lista
                'Esco senza forzare
                FileTrovato = True
                Exit Function
            End If

            'recupero la tabella delle Drive removibili.

            Array_StampaFileDiTesto.Clear()
            If SD_card_TabellaDrive_Removibili(False) = True Then

                'recupero il path da utilizare.
                PathNome = Drive_Card_Select

                Call AvvioFormAttesa()

                If File.Exists(PathNome & FileSave) Then
                    ' The reset matters only if the file has no header line; otherwise the header
                    ' read sets the count.
                    IndiceGenerale_Ricette = 0 'reset numero ricette caricate in memoria

                    frmWork.ProgressBar1.Maximum = CInt(FileLen(PathNome & FileSave) * 2 + 4000)

                    ' inizio letura file per cancellare ricetta
                    reader = New IO.StreamReader(PathNome & FileSave, System.Text.Encoding.UTF8)
                    While reader.EndOfStream = False
                        Letto = reader.ReadLine
                        frmWork.ProgressBar1.Value = frmWork.ProgressBar1.Value + Len(Letto)
                        Application.DoEvents()
                        Campi = Split(Letto, "<")
                        ' leggo il contenuto del campo file (STD)
                        TestoCampoFile = Mid(Letto, 1, 3)
                        If TestoCampoFile = CAMPO_HEADER_FILE Then
                            For i = 1 To Campi.Length
                                CampoTest = Mid(Campi(i - 1), 1, 2)
                                If CampoTest = "U>" Then
                                    IndiceGenerale_Ricette = CInt(Val(Mid(Campi(i - 1), 3)))
                                End If
                            Next i
                            ' decremento numero ricette
                            IndiceGenerale_Ricette = IndiceGenerale_Ricette - Array_NomiRicetteDaCancellare.Count
                            Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_FILE, 0)
                            Array_StampaFileDiTesto.Add(Riga)
                        ElseIf TestoCampoFile = CAMPO_HEADER_RICETTA Then 'ho trovato testata che mi indica inizio di una ricetta
                            IndiceCampoRicetta = 1
                            FileNoHeaderDeleteRicetta = False
                            NomeRicetta = ""
                            For i = 1 To Campi.Length
                                CampoTest = Mid(Campi(i - 1), 1, 2)
                                If CampoTest = "R>" Then
                                    IndiceCampoRicetta = CByte(Val(Mid(Campi(i - 1), 3)))
                                End If
                                If CampoTest = "Y>" Then
                                    Lettura = Mid(Campi(i - 1), 3)
                                    ' The name runs up to the first double underscore of the
                                    ' padded Y field, the same rule the name load uses.
                                    NomeRicetta = Mid(Lettura, 1, InStr(1, Lettura, "__") - 1)
                                End If
                            Next i
                            ' Blocks numbered 0 and blocks without a name are dropped along with
                            ' the ones listed for deletion.
                            If IndiceCampoRicetta = 0 Then
                                FileNoHeaderDeleteRicetta = True
                            End If
                            If NomeRicetta = "" Then
                                FileNoHeaderDeleteRicetta = True
                            End If
                            ' Names are compared exactly with each listed entry; the first match
                            ' is enough to drop the block.
                            For i = 1 To Array_NomiRicetteDaCancellare.Count
                                If NomeRicetta = Array_NomiRicetteDaCancellare(i - 1) Then
                                    FileNoHeaderDeleteRicetta = True
                                    Exit For 'esco facilitando
                                End If
                            Next i
                            If FileNoHeaderDeleteRicetta = False Then 'non trovato ricetta, metto in tabella di testo
                                Array_StampaFileDiTesto.Add(Letto)
                            End If
                        Else
                            If FileNoHeaderDeleteRicetta = False Then 'non trovato ricetta, metto in tabella di testo
                                Array_StampaFileDiTesto.Add(Letto)
                            End If
                        End If

                    End While
                    reader.Close()

                    'salvo linea file nella cartella e su sd card

                    Dim TestoFile As String = ""
                    Dim FileFlag As Byte = 2
                    Dim FileWriter As Object = CreateObject("ADODB.Stream")

                    FileWriter.Charset = "UTF-8"
                    FileWriter.open()
                    For i = 1 To Array_StampaFileDiTesto.Count
                        frmWork.ProgressBar1.Value = frmWork.ProgressBar1.Value + Len(Array_StampaFileDiTesto(i - 1))
                        TestoFile = TestoFile + UCase(Array_StampaFileDiTesto(i - 1)) + vbCrLf
                    Next i
                    FileWriter.WriteText(TestoFile)
                    FileWriter.SaveToFile(PathNome & FileSave, FileFlag)
                    FileWriter.Close()
                    FileWriter = Nothing

                End If
                ' Also reached when the card has no file; in that case nothing is written and the
                ' result is still True.
                FileTrovato = True  ' tutto ok
            Else
                'salvataggio fallito
                Call Generic_Error_Message(Array_TabellaLingue(LinguaSelezionata, 87))
            End If
        Catch ex As Exception
            FileClose(NumeroFile)
            If reader IsNot Nothing Then reader.Close()
            Call AggiornaFileLOG()
            Call SendErrorMessage()
        End Try
        Call ChiudiFormAttesa()
        SD_card_CancellaRicette_Esistenti = FileTrovato
    End Function


    ''' <summary>
    ''' Replaces the block of the recipe named NomeRicettaDaModificare with the in-memory recipe at
    ''' the same place in the file, keeping the header count. If the file is missing, the work goes
    ''' to SD_card_SalvaNuovaRicetta. Blocks numbered 0 or without a name are dropped during the
    ''' rewrite.
    ''' </summary>
    Public Function SD_card_SalvaRicettaEsistente(ByVal FileSave As String) As Boolean
        Dim NumeroFile As Integer
        Dim Path_Cartella As String
        Dim Campi() As String
        Dim PathNome As String

        Dim i As Integer

        Dim FileTrovato As Boolean = False
        Dim FileNoHeaderDeleteRicetta As Boolean
        Dim Letto As String
        Dim Lettura As String
        Dim IndiceCampoRicetta As Byte

        Dim Array_StampaFileDiTesto As New ArrayList
        Dim TestoCampoFile As String
        Dim NomeRicetta As String

        Path_Cartella = IO.Path.GetDirectoryName(FileSave)
        FileNoHeaderDeleteRicetta = False

        Dim Riga As String
        Dim reader As IO.StreamReader = Nothing
        Dim CampoTest As String
        Dim RicettaModificata As Boolean

        ' controllo se file già esiste
        ' se esiste lo riscrivo sostituendo la ricetta modificata, se non esiste lo creo con la nuova ricetta


        'recupero la tabella delle Drive removibili.

        Try
            Array_StampaFileDiTesto.Clear()
            If SD_card_TabellaDrive_Removibili(False) = True Then

                'recupero il path da utilizare.
                PathNome = Drive_Card_Select

                Call AvvioFormAttesa()
                If File.Exists(PathNome & FileSave) = False Then
                    ' The delegate scans the drives again, opens and closes its own wait form, and
                    ' creates the file with this recipe as its first entry.
                    FileTrovato = SD_card_SalvaNuovaRicetta(FileSave)
                Else
                    IndiceGenerale_Ricette = 0 'reset numero ricette caricate in memoria

                    frmWork.ProgressBar1.Maximum = CInt(FileLen(PathNome & FileSave) * 2 + 4000)

                    reader = New IO.StreamReader(PathNome & FileSave, System.Text.Encoding.UTF8)
                    While reader.EndOfStream = False
                        Letto = reader.ReadLine
                        frmWork.ProgressBar1.Value = frmWork.ProgressBar1.Value + Len(Letto)
                        Application.DoEvents()
                        Campi = Split(Letto, "<")
                        ' leggo il contenuto del campo file (STD)
                        TestoCampoFile = Mid(Letto, 1, 3)
                        If TestoCampoFile = CAMPO_HEADER_FILE Then
                            For i = 1 To Campi.Length
                                CampoTest = Mid(Campi(i - 1), 1, 2)
                                If CampoTest = "U>" Then
                                    IndiceGenerale_Ricette = CInt(Val(Mid(Campi(i - 1), 3)))
                                End If
                            Next i
                            ' The count is written back unchanged, because editing a recipe does
                            ' not change how many there are.
                            IndiceGenerale_Ricette = IndiceGenerale_Ricette
                            Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_FILE, 0)
                            Array_StampaFileDiTesto.Add(Riga)
                        ElseIf TestoCampoFile = CAMPO_HEADER_RICETTA Then 'ho trovato testata che mi indica inizio di una ricetta
                            IndiceCampoRicetta = 1
                            FileNoHeaderDeleteRicetta = False
                            NomeRicetta = ""
                            RicettaModificata = False
                            For i = 1 To Campi.Length
                                CampoTest = Mid(Campi(i - 1), 1, 2)
                                If CampoTest = "R>" Then
                                    IndiceCampoRicetta = CByte(Val(Mid(Campi(i - 1), 3)))
                                End If
                                If CampoTest = "Y>" Then
                                    Lettura = Mid(Campi(i - 1), 3)
                                    NomeRicetta = Mid(Lettura, 1, InStr(1, Lettura, "__") - 1)
                                End If
                            Next i
                            If IndiceCampoRicetta = 0 Then
                                FileNoHeaderDeleteRicetta = True
                            End If
                            If NomeRicetta = "" Then
                                FileNoHeaderDeleteRicetta = True
                            End If
                            ' The matching block's old lines are dropped and freshly built lines
                            ' go where it stood. If the name appears twice, both places get the
                            ' new content; if it is absent, nothing is added.
                            If NomeRicetta = NomeRicettaDaModificare Then
                                RicettaModificata = True
                                FileNoHeaderDeleteRicetta = True
                            End If

                            If FileNoHeaderDeleteRicetta = False Then 'non trovato ricetta, metto in tabella di testo
                                Array_StampaFileDiTesto.Add(Letto)
                            End If

                            If RicettaModificata = True Then
                                RicettaModificata = False 'reset flag
                                ' Written with R number 1 and every step and ingredient slot, the
                                ' same layout the new-recipe save uses.
                                Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_RICETTA, 1)
                                Array_StampaFileDiTesto.Add(Riga)

                                For i = 1 To MAX_STEP_RICETTA
                                    Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_STEP, i - 1)
                                    Array_StampaFileDiTesto.Add(Riga)
                                Next i

                                For i = 1 To MAX_STEP_INGREDIENTE
                                    Riga = SD_card_Converti_CampoRicetta(CAMPO_HEADER_INGREDIENTE, i - 1)
                                    Array_StampaFileDiTesto.Add(Riga)
                                Next i
                            End If
                        Else
                            If FileNoHeaderDeleteRicetta = False Then 'non trovato ricetta, metto in tabella di testo
                                Array_StampaFileDiTesto.Add(Letto)
                            End If
                        End If

                    End While
                    reader.Close()

                    'salvo linea file nella cartella e su sd card

                    Dim TestoFile As String = ""
                    Dim FileFlag As Byte = 2
                    Dim FileWriter As Object = CreateObject("ADODB.Stream")

                    FileWriter.Charset = "UTF-8"
                    FileWriter.open()
                    For i = 1 To Array_StampaFileDiTesto.Count
                        frmWork.ProgressBar1.Value = frmWork.ProgressBar1.Value + Len(Array_StampaFileDiTesto(i - 1))
                        TestoFile = TestoFile + UCase(Array_StampaFileDiTesto(i - 1)) + vbCrLf
                    Next i
                    ' Late-bound ADODB.Stream writes the whole uppercased text as UTF-8, and save
                    ' option 2 overwrites the file on the card.
                    FileWriter.WriteText(TestoFile)
                    FileWriter.SaveToFile(PathNome & FileSave, FileFlag)
                    FileWriter.Close()
                    FileWriter = Nothing
                    FileTrovato = True  ' tutto ok , ho caricato il file. e ho scritto la ricetta corrente
                End If
            Else
                'salvataggio fallito
                Call Generic_Error_Message(Array_TabellaLingue(LinguaSelezionata, 87))
            End If
        Catch ex As Exception
            FileClose(NumeroFile)
            If reader IsNot Nothing Then reader.Close()
            Call AggiornaFileLOG()
            Call SendErrorMessage()
        End Try
        Call ChiudiFormAttesa()
        SD_card_SalvaRicettaEsistente = FileTrovato
    End Function

End Module
