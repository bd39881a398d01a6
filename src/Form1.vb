Public Class Form1

    ''' <summary>
    ''' Selezionato is compared against the integers 0 to 8, so the string passed in must convert to
    ''' one of them. It sets the thread cultures, reapplies Form1's localized resources to the
    ''' controls, then rebuilds both lists from Array_TabellaLingue using the same language index as
    ''' its row.
    ''' </summary>
    Public Sub ChangeLanguage(ByVal Selezionato As String) ' Cambia lingua in funzione dell'indice passato
        Dim i As Integer
        Dim CodLingua As String = ""

        ' Imposta Lingua

        Select Case Selezionato
            ' Index 0 and any unlisted value leave the culture name empty, which CultureInfo takes
            ' as the invariant culture, so the form's default resources are used.
            Case 0
                CodLingua = ""
            Case 1
                CodLingua = "en-gb"
            Case 2
                CodLingua = "fr-fr"
            Case 3
                CodLingua = "de-de"
            Case 4
                CodLingua = "nl-nl"
            Case 5
                CodLingua = "nb-NO"
            Case 6
                CodLingua = "es-ES"
            Case 7
                CodLingua = "tr-TR"
            Case 8
                CodLingua = "pt"
            Case Else
                CodLingua = ""
        End Select

        ' Both cultures are set so that later formatting and resource lookups follow the chosen
        ' language, not just the texts applied below.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(CodLingua)
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(CodLingua)
        ' update text

        For Each comp As Control In Me.Controls
            Dim t As Type = comp.GetType
            Dim tstr As String = t.Name

            ' The manager reads the resources compiled for Form1. Each control is looked up by its
            ' Name, and the culture is passed explicitly, so the result does not depend on the
            ' thread setting above.
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))

            ' The exact type name is matched, so only controls that are exactly GroupBox have
            ' their children updated, and only one level deep. Controls nested further inside keep
            ' their old text.
            Select Case tstr
                Case "GroupBox"
                    resources.ApplyResources(comp, comp.Name, New System.Globalization.CultureInfo(CodLingua))
                    For Each comp2n As Control In comp.Controls
                        resources.ApplyResources(comp2n, comp2n.Name, New System.Globalization.CultureInfo(CodLingua))
                    Next
                Case Else
                    resources.ApplyResources(comp, comp.Name, New System.Globalization.CultureInfo(CodLingua))
            End Select
        Next

        ' Compila la tendina Utensili

        Step_Utensile.Items.Clear()
        ' The blank first item shifts every tool by one. This matches the stored-step lookup in
        ' LeggiSchermata_StepRicetta, where index 1 is the first real tool.
        Step_Utensile.Items.Add("")

        ' Loop passes 0 to 4 add table entries 18 to 22, and pass 5 adds entry 38, so the list
        ' ends with seven items including the blank one.
        For i = 0 To 5

            Select Case i
                Case 0, 1, 2, 3, 4
                    Step_Utensile.Items.Add(Array_TabellaLingue(Selezionato, 18 + i))

                Case 5
                    Step_Utensile.Items.Add(Array_TabellaLingue(Selezionato, 38))

            End Select
        Next

        ListSelMod.Items.Clear()

        ' Entries 31 to 37 give seven choices, whose positions 0 to 6 are the cases handled in
        ' Gestione_SceltaModifica.
        For i = 0 To 6
            ListSelMod.Items.Add(Array_TabellaLingue(Selezionato, 31 + i))
        Next

    End Sub

    ''' <summary>
    ''' Switches to the screen MyGruppo. It hides all eight boxes first, so at most one is visible
    ''' afterwards; PictureBox8_Click relies on that to know which screen is active.
    ''' </summary>
    Private Sub FinestraSelezionata(ByVal MyGruppo As GroupBox)

        Me.GroupBox_Principale.Visible = False
        Me.GroupBox_Mem1.Visible = False
        Me.GroupBox_Mem2.Visible = False
        Me.GroupBox_Mem3.Visible = False
        Me.GroupBox_Mem4.Visible = False
        Me.GroupBox_Canc1.Visible = False
        Me.GroupBox_Modify1.Visible = False
        Me.GroupBox_Modify2.Visible = False

        ' gestione grafica dei tasti

        If IndiceGenerale_Ricette >= MAX_RICETTE_MEMORIA Then
            ' The record, new-step and new-ingredient buttons go disabled once their counters
            ' reach the limits. The counters are read as they stand now, before callers that add
            ' an item increment them.
            btn_Memorizza.Enabled = False
        Else
            btn_Memorizza.Enabled = True

        End If

        If IndiceGenerale_StepRicetta >= MAX_STEP_RICETTA Then
            btn_NewStep.Enabled = False
        Else
            btn_NewStep.Enabled = True

        End If

        If IndiceGenerale_StepIngrediente >= MAX_STEP_INGREDIENTE Then
            btn_NewIngrediente.Enabled = False
        Else
            btn_NewIngrediente.Enabled = True

        End If


        ' The box fills the band between PictureBox12 and TastiBox. With PictureBox12 at Top 10
        ' and Height 50, Top becomes 10 + 50 + 10 = 70, and Height becomes TastiBox.Top minus 70.
        MyGruppo.Top = PictureBox12.Top + PictureBox12.Height + PictureBox12.Height * 1 / 5
        MyGruppo.Left = Me.TastiBox.Left
        MyGruppo.Width = Me.TastiBox.Width
        MyGruppo.Height = Me.TastiBox.Top - MyGruppo.Top
        MyGruppo.Visible = True
        MyGruppo.Enabled = True

        ' The header texts depend on the current state, so callers must set
        ' StatoEsecuzioneProgramma before calling if the header should match. CANCELLAZIONE leaves
        ' both labels unchanged.
        Select Case StatoEsecuzioneProgramma

            Case EnumEsecuzioneProgramma.MEMORIZZAZIONE
                lbl_Header_TitoloRicetta.Text = Array_TabellaLingue(LinguaSelezionata, 1)
                lbl_NameNewOP.Text = Array_TabellaLingue(LinguaSelezionata, 1)

            Case EnumEsecuzioneProgramma.MODIFICA
                lbl_Header_TitoloRicetta.Text = Array_TabellaLingue(LinguaSelezionata, 2)
                lbl_NameNewOP.Text = Array_TabellaLingue(LinguaSelezionata, 2)

            Case EnumEsecuzioneProgramma.CANCELLAZIONE
        End Select


        ' Gestione Variabili semplici
        If Me.GroupBox_Principale.Visible Then StatoEsecuzioneProgramma = EnumEsecuzioneProgramma.ATTESA
        ' These tests read Visible, which in Windows Forms is only true when the form itself is
        ' shown as well. When the form is on screen, the main box returns the state to ATTESA and
        ' each entry screen puts focus on its first field.
        If Me.GroupBox_Mem1.Visible Then Me.TextBox1.Focus()
        If Me.GroupBox_Mem2.Visible Then Me.ComboBox_Velocita.Focus()
        If Me.GroupBox_Mem3.Visible Then Me.Step_Ingrediente.Focus()
    End Sub

    ''' <summary>
    ''' Blanks the step screen for a new step. The header shows "STEP Indice/MaxIndice"; callers
    ''' pass the new count twice, so a third step reads "STEP 3/3". In MODIFICA the header is only
    ''' rewritten for NUOVO_STEP, so OperazioneModificaRicetta must be set before calling.
    ''' </summary>
    Private Sub ResetSchermata_StepRicetta(ByVal Indice As Integer, ByVal MaxIndice As Integer)


        If StatoEsecuzioneProgramma = EnumEsecuzioneProgramma.MEMORIZZAZIONE Then
            Me.lbl_HeaderRicetta.Text = Array_TabellaLingue(LinguaSelezionata, 1) & " - STEP " & Indice.ToString & "/" & MaxIndice.ToString

        ElseIf StatoEsecuzioneProgramma = EnumEsecuzioneProgramma.MODIFICA Then
            If OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_STEP Then
                Me.lbl_HeaderRicetta.Text = Array_TabellaLingue(LinguaSelezionata, 2) & " - STEP " & Indice.ToString & "/" & MaxIndice.ToString
            End If
        End If

        ' Speed index 1 is used because index 0 is refused while the temperature box is unchecked;
        ' see ComboBox_Velocita_SelectedIndexChanged.
        Me.ComboBox_Velocita.SelectedIndex = 1
        ' Midnight of the current day serves as the "no time" value; PictureBox8_Click compares
        ' against the same expression.
        Me.Step_Tempo.Value = CDate(Now.Date & " 00:00:00")
        Me.Step_SetTemperatura.Value = Me.Step_SetTemperatura.Minimum
        ' -1 leaves no tool chosen, so Enter on this screen reports a message until the user picks
        ' an item.
        Me.Step_Utensile.SelectedIndex = -1
        Me.Step_SetTemperatura.Enabled = False
        Me.Step_Tempo.Enabled = False
        Me.CheckState_Temp.CheckState = CheckState.Unchecked
        Me.CheckState_Time.CheckState = CheckState.Unchecked
        Me.Combo_PULSE.SelectedIndex = 0
        Me.CheckState_WaitTemp.CheckState = CheckState.Unchecked
        Me.CheckState_Next.CheckState = CheckState.Unchecked

    End Sub

    ''' <summary>
    ''' Loads step Indice (1-based, slot Indice - 1) into the controls. The header uses table entry
    ''' 3 when deleting and entry 2 otherwise, for example "STEP 2/5".
    ''' </summary>
    Private Sub LeggiSchermata_StepRicetta(ByVal Indice As Integer, ByVal MaxIndice As Integer)

        Dim MyException As System.Exception


        If OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_STEP Then
            Me.lbl_HeaderRicetta.Text = Array_TabellaLingue(LinguaSelezionata, 3) & " - STEP " & Indice.ToString & "/" & MaxIndice.ToString
        Else
            Me.lbl_HeaderRicetta.Text = Array_TabellaLingue(LinguaSelezionata, 2) & " - STEP " & Indice.ToString & "/" & MaxIndice.ToString
        End If

        ' Gestione temperatura
        If Array_StepRicetta(Indice - 1).Temperatura = Const_OFFTemperatura Then
            Me.CheckState_Temp.CheckState = CheckState.Unchecked
            Me.Step_SetTemperatura.Enabled = False
            Me.Step_SetTemperatura.Value = Me.Step_SetTemperatura.Minimum
        Else
            Me.CheckState_Temp.CheckState = CheckState.Checked
            Me.Step_SetTemperatura.Enabled = True

            ' A stored temperature outside the control's range is clamped, not rejected. If the
            ' Maximum were 200 and the stored value 250, 200 is shown, and saving the step would
            ' write back the clamped value.
            If Array_StepRicetta(Indice - 1).Temperatura < Me.Step_SetTemperatura.Minimum Then
                Me.Step_SetTemperatura.Value = Me.Step_SetTemperatura.Minimum
            ElseIf Array_StepRicetta(Indice - 1).Temperatura > Me.Step_SetTemperatura.Maximum Then
                Me.Step_SetTemperatura.Value = Me.Step_SetTemperatura.Maximum
            Else
                Me.Step_SetTemperatura.Value = Array_StepRicetta(Indice - 1).Temperatura
            End If

        End If

        ' The speed comes after the temperature box, which speed 0 needs checked.
        Me.ComboBox_Velocita.SelectedIndex = Array_StepRicetta(Indice - 1).Velocita

        ' Gestione Tempo

        If Array_StepRicetta(Indice - 1).Tempo = CDate(Tempo_Valore_NULL) Then
            Me.Step_Tempo.Value = CDate(Now.Date & " 00:00:00")
            Me.Step_Tempo.Enabled = False
            Me.CheckState_Time.CheckState = CheckState.Unchecked
        Else
            Me.Step_Tempo.Value = Array_StepRicetta(Indice - 1).Tempo
            Me.Step_Tempo.Enabled = True
            Me.CheckState_Time.CheckState = CheckState.Checked
        End If

        ' Gestione Utensile
        Try
            ' Tools are matched by their text in the current language, as the card keeps it: upper
            ' case and cut to 32 characters. A text not in the list shows index 1, which is the
            ' first tool after the blank entry.
            Me.Step_Utensile.SelectedIndex = 1
            ' The loop does not stop at the first match, so if two items match, the last one stays
            ' selected.
            For Each Voce As Object In Me.Step_Utensile.Items
                If UCase(Mid(Voce.ToString, 1, 32)) = UCase(Mid(Array_StepRicetta(Indice - 1).Utensile, 1, 32)) Then Me.Step_Utensile.SelectedItem = Voce
            Next
        Catch MyException

            Me.Step_Utensile.SelectedIndex = 1
        End Try

        ' Gestione Pulse
        Me.Combo_PULSE.SelectedIndex = Array_StepRicetta(Indice - 1).Pulse

        ' Gestione WaitTemp
        Me.CheckState_WaitTemp.CheckState = CheckState.Unchecked
        If Array_StepRicetta(Indice - 1).WaitTemp = True Then Me.CheckState_WaitTemp.CheckState = CheckState.Checked

        ' Gestione Next
        Me.CheckState_Next.CheckState = CheckState.Unchecked
        If Array_StepRicetta(Indice - 1).FunzioneNext = True Then Me.CheckState_Next.CheckState = CheckState.Checked

    End Sub


    ''' <summary>
    ''' Loads ingredient Indice (1-based) into the controls. The header reads "entry
    ''' Indice/MaxIngrediente - STEP n", where n is the step the ingredient belongs to. For example,
    ''' the second of five ingredients tied to step 3 gives "2/5 - STEP 3".
    ''' </summary>
    Private Sub LeggiSchermata_StepIngrediente(ByVal Indice As Integer, ByVal MaxIngrediente As Integer)
        Dim MyException As System.Exception


        If OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_INGREDIENTE Then
            Me.lbl_HeaderIngrediente.Text = Array_TabellaLingue(LinguaSelezionata, 4) & " " & Indice.ToString & "/" & MaxIngrediente.ToString & " - STEP " & Array_StepIngredienti(Indice - 1).StepRiferimento.ToString
        Else
            Me.lbl_HeaderIngrediente.Text = Array_TabellaLingue(LinguaSelezionata, 5) & " " & Indice.ToString & "/" & MaxIngrediente.ToString & " - STEP " & Array_StepIngredienti(Indice - 1).StepRiferimento.ToString
        End If

        Me.Step_Ingrediente.Text = Array_StepIngredienti(Indice - 1).Ingrediente
        ' Quantita is assigned without a range check, so it must lie between the control's Minimum
        ' and Maximum.
        Me.Step_Quantita.Value = Array_StepIngredienti(Indice - 1).Quantita

        ' Gestione TipoMisura
        Try
            ' A stored measure type outside the combo's items throws; the Catch then falls back to
            ' the first item.
            Me.Combobox_Step_Quantita.SelectedIndex = Array_StepIngredienti(Indice - 1).TipoMisura
        Catch MyException

            Me.Combobox_Step_Quantita.SelectedIndex = 0
        End Try

    End Sub

    ''' <summary>
    ''' Blanks the ingredient screen. MyStep is the step the new ingredient will be tied to, and
    ''' Indice/MaxIndice is its position. For example, MyStep 2 and a count of 4 give "entry 6 2 -
    ''' entry 8 4/4" while recording.
    ''' </summary>
    Private Sub ResetSchermata_StepIngrediente(ByVal Indice As Integer, ByVal MaxIndice As Integer, ByVal MyStep As Integer)


        Select Case StatoEsecuzioneProgramma

            Case EnumEsecuzioneProgramma.MEMORIZZAZIONE

                Me.lbl_HeaderIngrediente.Text = Array_TabellaLingue(LinguaSelezionata, 6) & " " & MyStep.ToString & " - " & Array_TabellaLingue(LinguaSelezionata, 8) & " " & Indice.ToString & "/" & MaxIndice.ToString

            Case EnumEsecuzioneProgramma.MODIFICA

                ' In MODIFICA the header changes only for NUOVO_STEP or NUOVO_INGREDIENTE;
                ' otherwise the previous header text is kept.
                If OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_STEP Then Me.lbl_HeaderIngrediente.Text = Array_TabellaLingue(LinguaSelezionata, 7) & " " & MyStep.ToString & " - " & Array_TabellaLingue(LinguaSelezionata, 8) & " " & Indice.ToString & "/" & MaxIndice.ToString
                If OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_INGREDIENTE Then Me.lbl_HeaderIngrediente.Text = Array_TabellaLingue(LinguaSelezionata, 7) & " " & MyStep.ToString & " - " & Array_TabellaLingue(LinguaSelezionata, 8) & " " & Indice.ToString & "/" & MaxIndice.ToString

        End Select

        Me.Step_Ingrediente.Text = ""
        Me.Step_Quantita.Value = 0
        Me.Combobox_Step_Quantita.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Opens the selected recipe for editing. With nothing selected it does nothing. Once the read
    ''' call has run, TextBox2 shows whatever DescrizioneNuovaRicetta then holds.
    ''' </summary>
    Private Sub Inizio_Modifica_Ricetta()

        If ListBox1.SelectedIndex >= 0 Then

            NomeRicettaDaModificare = ListBox1.SelectedItem.ToString
            SD_card_LeggiRicetta_da_File(PATH_SAVE_RICETTA, NomeRicettaDaModificare)
            TextBox1.Text = NomeRicettaDaModificare
            TextBox2.Text = DescrizioneNuovaRicetta
            FinestraSelezionata(GroupBox_Mem1)
        End If
    End Sub

    ''' <summary>
    ''' Runs the choice picked in ListSelMod. Positions 0 to 6 are the seven entries built in
    ''' ChangeLanguage: new step, edit step, delete step, new ingredient, edit ingredient, delete
    ''' ingredient, and save.
    ''' </summary>
    Private Sub Gestione_SceltaModifica()
        If ListSelMod.SelectedIndex >= 0 Then


            Select Case ListSelMod.SelectedIndex

                Case 0
                    ' A recipe has 20 step slots; with all of them used nothing opens, as btn_NewStep
                    ' is disabled then.
                    If IndiceGenerale_StepRicetta >= MAX_STEP_RICETTA Then Exit Select
                    ' The operation is set before ResetSchermata_StepRicetta, which only writes
                    ' the header when it sees NUOVO_STEP. The counter rises after the screen
                    ' switch, so the button limits above were checked on the old count.
                    OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_STEP
                    FinestraSelezionata(GroupBox_Mem2)

                    IndiceGenerale_StepRicetta += 1
                    ResetSchermata_StepRicetta(IndiceGenerale_StepRicetta, IndiceGenerale_StepRicetta)

                Case 1, 2

                    If IndiceGenerale_StepRicetta > 0 Then
                        If ListSelMod.SelectedIndex = 1 Then OperazioneModificaRicetta = EnumModificaRicetta.MODIFICA_STEP
                        If ListSelMod.SelectedIndex = 2 Then OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_STEP
                        FinestraSelezionata(GroupBox_Mem2)

                        ' Editing and deleting both start at step 1. The plus and minus keys then
                        ' move IndiceModifica_StepRicetta between 1 and the step count.
                        IndiceModifica_StepRicetta = 1
                        LeggiSchermata_StepRicetta(IndiceModifica_StepRicetta, IndiceGenerale_StepRicetta)
                    Else
                        MsgBox(Array_TabellaLingue(LinguaSelezionata, 50))
                    End If

                Case 3

                    ' Likewise for the 20 ingredient slots.
                    If IndiceGenerale_StepIngrediente >= MAX_STEP_INGREDIENTE Then Exit Select
                    OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_INGREDIENTE
                    FinestraSelezionata(GroupBox_Mem3)
                    ' For a new ingredient, IndiceModifica_StepRicetta holds the step it will be
                    ' tied to, not a step being edited. It starts at 1, and the plus and minus
                    ' keys change it.
                    IndiceModifica_StepRicetta = 1

                    IndiceGenerale_StepIngrediente += 1
                    ResetSchermata_StepIngrediente(IndiceGenerale_StepIngrediente, IndiceGenerale_StepIngrediente, IndiceModifica_StepRicetta)

                Case 4, 5
                    If IndiceGenerale_StepIngrediente > 0 Then

                        If ListSelMod.SelectedIndex = 4 Then OperazioneModificaRicetta = EnumModificaRicetta.MODIFICA_INGREDIENTE
                        If ListSelMod.SelectedIndex = 5 Then OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_INGREDIENTE
                        FinestraSelezionata(GroupBox_Mem3)

                        IndiceModifica_StepIngrediente = 1
                        LeggiSchermata_StepIngrediente(IndiceModifica_StepIngrediente, IndiceGenerale_StepIngrediente)
                    Else
                        MsgBox(Array_TabellaLingue(LinguaSelezionata, 51))

                    End If

                Case 6

                    ' The editor returns to the main screen only when the save reports success; on
                    ' False it stays on the choice list.
                    If SD_card_SalvaRicettaEsistente(PATH_SAVE_RICETTA) = True Then
                        FinestraSelezionata(GroupBox_Principale)

                    End If

            End Select

        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is decided by state. In ATTESA the program ends at once. While recording, the
        ' user must confirm, and No is the default button. In every other state the close is
        ' refused, so the user must leave editing or deletion with ESC first.
        Select Case StatoEsecuzioneProgramma

            Case EnumEsecuzioneProgramma.ATTESA
                End

            Case EnumEsecuzioneProgramma.MEMORIZZAZIONE
                If MsgBox(Array_TabellaLingue(LinguaSelezionata, 52), MsgBoxStyle.Question + MsgBoxStyle.YesNo + _
                          MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    End
                Else
                    e.Cancel = True
                End If


            Case Else
                e.Cancel = True

        End Select
    End Sub

    ''' <summary>
    ''' The order matters here. The configuration is loaded before it is saved back. The language
    ''' table must be filled before ChangeLanguage reads it. The form is sized from TastiBox before
    ''' FinestraSelezionata places the main box inside that layout.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Caricamento_ConfigurazioneSoftware()
        Salvataggio_ConfigurazioneSoftware()

        ' Inizializzazione Variabili di Sistema

        CaricaTabellaLingue()

        ChangeLanguage(LinguaSelezionata)
        ' Str puts a leading space before positive numbers, which Trim removes, so version 2.5
        ' gives "Rel 2.5".
        Me.Text = "HotMix Gastro - Rel " & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor))


        ' The form is as tall as the bottom of TastiBox plus half of PictureBox12's height, and as
        ' wide as TastiBox with an equal margin on both sides.
        Me.Height = TastiBox.Top + TastiBox.Height + PictureBox12.Height / 2
        Me.Width = TastiBox.Width + TastiBox.Left * 2

        ' Integer division centres the form in the working area of the primary screen. For
        ' example, a 1000-wide area and a 600-wide form give Left 200.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) \ 2

        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) \ 2

        FinestraSelezionata(Me.GroupBox_Principale)
    End Sub

    ''' <summary>
    ''' Recording starts only if the recipe names could be loaded. The state is set before
    ''' FinestraSelezionata so that the headers show the recording label.
    ''' </summary>
    Private Sub btn_Memorizza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Memorizza.Click

        'Carica Nomi Ricette
        If SD_Card_CaricaNomiRicette() = True Then
            ResetTabelleRicetta()


            StatoEsecuzioneProgramma = EnumEsecuzioneProgramma.MEMORIZZAZIONE
            TextBox1.Text = ""
            TextBox2.Text = ""
            Me.TastiBox.Enabled = True

            FinestraSelezionata(Me.GroupBox_Mem1)
        End If


    End Sub

    ''' <summary>
    ''' Acts as the Enter key. Since only one box is visible at a time, the ElseIf chain picks the
    ''' action for the current screen.
    ''' </summary>
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click

        ' Gestione Tasto Enter

        If GroupBox_Mem1.Visible Then

            If Trim(TextBox1.Text) <> "" Then

                Select Case StatoEsecuzioneProgramma

                    Case EnumEsecuzioneProgramma.MEMORIZZAZIONE
                        ' Recording moves on only when ControllaPresenzaRicetta accepts the typed
                        ' name. Otherwise message 83 is shown and the name screen stays.
                        If ControllaPresenzaRicetta(Me.TextBox1.Text) = True Then
                            NomeNuovaRicetta = Trim(Me.TextBox1.Text)
                            DescrizioneNuovaRicetta = Trim(Me.TextBox2.Text)
                            FinestraSelezionata(Me.GroupBox_Mem2)

                            ' The step count rises after the screen switch, and the new step is
                            ' shown as "n/n".
                            IndiceGenerale_StepRicetta += 1
                            ResetSchermata_StepRicetta(IndiceGenerale_StepRicetta, IndiceGenerale_StepRicetta)
                        Else
                            Generic_Info_Message(Array_TabellaLingue(LinguaSelezionata, 83))

                        End If

                    Case EnumEsecuzioneProgramma.MODIFICA
                        NomeNuovaRicetta = Trim(Me.TextBox1.Text)
                        DescrizioneNuovaRicetta = Trim(Me.TextBox2.Text)

                        ' When editing, the name and description are only kept in memory here. The
                        ' choice list opens with its first entry selected and no operation
                        ' pending.
                        Me.ListSelMod.SelectedIndex = 0
                        OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                        FinestraSelezionata(Me.GroupBox_Modify2)


                End Select


            Else
                Generic_Info_Message(Array_TabellaLingue(LinguaSelezionata, 84))
            End If


        ElseIf GroupBox_Mem2.Visible Then

            ' SelectedIndex is -1 only when no item is picked, so the blank first entry passes
            ' this test like any tool.
            If Step_Utensile.SelectedIndex >= 0 Then

                ' A step without a time, or with the time left at midnight, needs confirmation. No
                ' is the default, and answering No keeps the step screen open unsaved.
                If Me.CheckState_Time.CheckState = CheckState.Unchecked Or Me.Step_Tempo.Value = CDate(Now.Date & " 00:00:00") Then
                    If MsgBox(Array_TabellaLingue(LinguaSelezionata, 63), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If


                Select Case OperazioneModificaRicetta

                    ' The edited step is written back into its own slot, and the editor returns to
                    ' the choice list.
                    Case EnumModificaRicetta.MODIFICA_STEP

                        MemorizzaStepRicetta(IndiceModifica_StepRicetta)
                        OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                        FinestraSelezionata(GroupBox_Modify2)

                    Case EnumModificaRicetta.ELIMINA_STEP
                        If MsgBox(Array_TabellaLingue(LinguaSelezionata, 53), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = _
                    MsgBoxResult.Yes Then


                            'Se confermato
                            If MsgBox(Array_TabellaLingue(LinguaSelezionata, 54), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = _
                                                   MsgBoxResult.Yes Then

                                ' effettua una pulizia
                                ' Ingredienti
                                Dim MyException As System.Exception
                                Dim i As Integer
                                Dim j As Integer
                                ' Pulizia index 20 AND index 1
                                Try
                                    ' Shifts every later step down one slot over the deleted one,
                                    ' across the 20-slot table (indices 0 to 19), and empties slot 20.
                                    For i = IndiceModifica_StepRicetta To 19
                                        ' Deleting step 2 copies slot 2 into 1, slot 3 into 2, and
                                        ' so on up to slot 19 into 18. The top slot is then
                                        ' emptied.
                                        Array_StepRicetta(i - 1) = Array_StepRicetta(i)
                                    Next
                                    Array_StepRicetta(19) = Nothing

                                    ' Removes every ingredient tied to the deleted step by
                                    ' shifting the ingredients that follow it down over it and
                                    ' emptying slot 20; a later step's ingredient goes down with
                                    ' its step.
                                    For i = 1 To MAX_STEP_INGREDIENTE
                                        If Array_StepIngredienti(i - 1).StepRiferimento = IndiceModifica_StepRicetta Then
                                            For j = i To 19
                                                Array_StepIngredienti(j - 1) = Array_StepIngredienti(j)
                                            Next
                                            Array_StepIngredienti(19) = Nothing
                                            ' Stepping i back makes the same slot be checked again
                                            ' after the shift. With ingredient step references 1,
                                            ' 2, 2, 3 and step 2 deleted, both step-2 ingredients
                                            ' go and the step-3 one is renumbered to 2, leaving 1,
                                            ' 2.
                                            i -= 1
                                            IndiceGenerale_StepIngrediente -= 1
                                        ElseIf Array_StepIngredienti(i - 1).StepRiferimento > IndiceModifica_StepRicetta Then
                                            Array_StepIngredienti(i - 1).StepRiferimento -= 1
                                        End If
                                    Next

                                    ' The step count only drops if both loops finish; if anything
                                    ' in the Try throws, the Catch swallows it and the count stays
                                    ' as it was.
                                    IndiceGenerale_StepRicetta -= 1

                                Catch MyException

                                End Try


                                OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                                FinestraSelezionata(GroupBox_Modify2)
                            End If

                        End If

                    Case Else
                        ' This branch covers recording and NUOVO_STEP. The step is stored in the
                        ' last counted slot, and the follow-up screen Mem4 opens; from there
                        ' btn_NewStep, btn_NewIngrediente or btn_EndMemorizza continue.
                        MemorizzaStepRicetta(IndiceGenerale_StepRicetta)
                        FinestraSelezionata(Me.GroupBox_Mem4)

                End Select
            Else
                Generic_Info_Message(Array_TabellaLingue(LinguaSelezionata, 80))
            End If

        ElseIf GroupBox_Mem3.Visible Then

            If Trim(Me.Step_Ingrediente.Text) <> "" Then

                Select Case OperazioneModificaRicetta
                    Case EnumModificaRicetta.NUOVO_INGREDIENTE

                        'Individuo il punto dove inserire Ingrediente nel posto corretto

                        Dim i As Integer
                        Dim j As Integer
                        Dim StepInserito As Boolean = False

                        ' Keeps ingredients ordered by step: the new one goes in front of the
                        ' first ingredient that belongs to a later step. With references 1, 1, 3
                        ' and target step 2, i becomes 3, the step-3 ingredient moves up one slot
                        ' and the new one is stored at position 3. With no later step's
                        ' ingredient it goes into the first free slot, the one just counted.
                        For i = 1 To MAX_STEP_INGREDIENTE

                            ' The insertion searches the full table and uses the first match only;
                            ' StepInserito together with Exit For keeps the insertion to one.
                            If (Array_StepIngredienti(i - 1).StepRiferimento > IndiceModifica_StepRicetta) And (StepInserito = False) Then

                                StepInserito = True ' Serve per uscire al ciclo successivo

                                ' Copying from the top down moves each slot before it is
                                ' overwritten, freeing slot i for the new ingredient.
                                For j = 19 To i Step -1
                                    Array_StepIngredienti(j) = Array_StepIngredienti(j - 1)
                                Next

                                ' Memorizza
                                MemorizzaStepIngrediente(i, IndiceModifica_StepRicetta)

                                Exit For

                            End If

                        Next
                        ' IndiceGenerale_StepIngrediente was already raised when this screen
                        ' opened, so it names the first free slot.
                        If StepInserito = False Then MemorizzaStepIngrediente(IndiceGenerale_StepIngrediente, IndiceModifica_StepRicetta)

                        OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                        FinestraSelezionata(GroupBox_Modify2)

                    Case EnumModificaRicetta.MODIFICA_INGREDIENTE
                        ' An edited ingredient keeps the step reference it already had; only its
                        ' name, quantity and measure change.
                        MemorizzaStepIngrediente(IndiceModifica_StepIngrediente, Array_StepIngredienti(IndiceModifica_StepIngrediente - 1).StepRiferimento)
                        OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                        FinestraSelezionata(GroupBox_Modify2)

                    Case EnumModificaRicetta.ELIMINA_INGREDIENTE
                        If MsgBox(Array_TabellaLingue(LinguaSelezionata, 55), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                            'Se confermato
                            If MsgBox(Array_TabellaLingue(LinguaSelezionata, 54), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                                ' effettua una pulizia

                                ' Ingredienti
                                Dim MyException As System.Exception
                                Dim i As Integer
                                ' Pulizia index 20 AND index 1
                                Try
                                    ' Shifts the later ingredients down one slot over the deleted
                                    ' one and empties slot 20.
                                    For i = IndiceModifica_StepIngrediente To 19
                                        Array_StepIngredienti(i - 1) = Array_StepIngredienti(i)
                                    Next
                                    Array_StepIngredienti(19) = Nothing
                                    ' The later ingredients keep their step references. Only their
                                    ' slot positions move down by one.
                                    IndiceGenerale_StepIngrediente -= 1
                                Catch MyException
                                End Try

                                OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                                FinestraSelezionata(GroupBox_Modify2)
                            End If
                        End If

                    Case Else

                        ' A zero quantity needs confirmation; any answer other than Yes leaves the
                        ' screen open unsaved.
                        If Step_Quantita.Value = 0 Then
                            If MsgBox(Array_TabellaLingue(LinguaSelezionata, 56), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then
                                Exit Sub
                            End If
                        End If
                        ' While recording, a new ingredient is always tied to the most recent
                        ' step, IndiceGenerale_StepRicetta.
                        MemorizzaStepIngrediente(IndiceGenerale_StepIngrediente, IndiceGenerale_StepRicetta)
                        FinestraSelezionata(Me.GroupBox_Mem4)

                End Select

            Else
                Generic_Info_Message(Array_TabellaLingue(LinguaSelezionata, 81))
            End If

        ElseIf GroupBox_Canc1.Visible Then

            Dim i As Integer

            ' The delete list is rebuilt from the ticked items each time Enter is pressed, so
            ' unticking an item takes it out.
            Array_NomiRicetteDaCancellare.Clear()

            For i = 1 To CheckedListBox1.Items.Count
                If CheckedListBox1.GetItemChecked(i - 1) Then Array_NomiRicetteDaCancellare.Add(CheckedListBox1.Items(i - 1).ToString)
            Next

            If Array_NomiRicetteDaCancellare.Count > 0 Then
                If MsgBox(Array_TabellaLingue(LinguaSelezionata, 57), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes _
                Then
                    If MsgBox(Array_TabellaLingue(LinguaSelezionata, 54), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        ' Both confirmations must be Yes, and the editor returns to the main
                        ' screen only when the deletion reports success.
                        If SD_card_CancellaRicette_Esistenti(PATH_SAVE_RICETTA) = True Then FinestraSelezionata(Me.GroupBox_Principale)
                    End If
                End If

            Else
                MsgBox(Array_TabellaLingue(LinguaSelezionata, 58), MsgBoxStyle.Information)
            End If

        ElseIf GroupBox_Modify1.Visible Then

            Inizio_Modifica_Ricetta()

        ElseIf GroupBox_Modify2.Visible Then
            Gestione_SceltaModifica()
        End If

    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

    End Sub

    ''' <summary>
    ''' Acts as the ESC key. During editing it backs out one level, to the choice list, and only
    ''' from the choice list itself does it ask before leaving to the main screen. Recording and
    ''' deletion ask once before returning to the main screen.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        Select Case StatoEsecuzioneProgramma
            Case EnumEsecuzioneProgramma.ATTESA
                Me.FinestraSelezionata(Me.GroupBox_Principale)

            Case EnumEsecuzioneProgramma.MEMORIZZAZIONE
                If MsgBox(Array_TabellaLingue(LinguaSelezionata, 52), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    FinestraSelezionata(Me.GroupBox_Principale)
                End If

            Case EnumEsecuzioneProgramma.MODIFICA

                If OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_STEP Then
                    ' Only the count of a blank screen still open is taken back; a step already
                    ' stored with Enter stays when ESC leaves the choice screen.
                    If GroupBox_Mem2.Visible Then IndiceGenerale_StepRicetta -= 1
                    If GroupBox_Mem3.Visible Then IndiceGenerale_StepIngrediente -= 1
                    OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                    FinestraSelezionata(GroupBox_Modify2)
                ElseIf OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_INGREDIENTE Then
                    ' The ingredient count was raised when the blank ingredient screen opened, so
                    ' it is taken back here.
                    IndiceGenerale_StepIngrediente -= 1
                    OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                    FinestraSelezionata(GroupBox_Modify2)
                ElseIf OperazioneModificaRicetta = EnumModificaRicetta.MODIFICA_STEP Or OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_STEP Then
                    OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                    FinestraSelezionata(GroupBox_Modify2)
                ElseIf OperazioneModificaRicetta = EnumModificaRicetta.MODIFICA_INGREDIENTE Or OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_INGREDIENTE Then
                    OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                    FinestraSelezionata(GroupBox_Modify2)
                Else
                    If MsgBox(Array_TabellaLingue(LinguaSelezionata, 59), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        FinestraSelezionata(GroupBox_Principale)
                    End If
                End If

            Case EnumEsecuzioneProgramma.CANCELLAZIONE
                If MsgBox(Array_TabellaLingue(LinguaSelezionata, 60), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    FinestraSelezionata(Me.GroupBox_Principale)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Each MouseDown and MouseUp pair swaps a key's picture for its inverted image while the key
    ''' is held, as press feedback.
    ''' </summary>
    Private Sub PictureBox7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        Me.PictureBox7.Image = My.Resources.Pulse_inv

    End Sub

    Private Sub PictureBox7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseUp
        Me.PictureBox7.Image = My.Resources.Pulse

    End Sub

    Private Sub PictureBox8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseDown
        Me.PictureBox8.Image = My.Resources.ENTER_INV
    End Sub

    Private Sub PictureBox8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseUp
        Me.PictureBox8.Image = My.Resources.ENTER

    End Sub

    Private Sub PictureBox6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseDown
        Me.PictureBox6.Image = My.Resources.Piu_inv
    End Sub

    Private Sub PictureBox6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseUp
        Me.PictureBox6.Image = My.Resources.Piu

    End Sub

    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown
        Me.PictureBox4.Image = My.Resources.Temp_inv

    End Sub

    Private Sub PictureBox4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseUp
        Me.PictureBox4.Image = My.Resources.Temp

    End Sub
    Private Sub PictureBox5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown
        Me.PictureBox5.Image = My.Resources.Time_inv

    End Sub

    Private Sub PictureBox5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseUp
        Me.PictureBox5.Image = My.Resources.Time

    End Sub

    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        Me.PictureBox3.Image = My.Resources.Meno_inv

    End Sub

    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp
        Me.PictureBox3.Image = My.Resources.Meno

    End Sub

    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        Me.PictureBox2.Image = My.Resources.Speed_inv

    End Sub

    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        Me.PictureBox2.Image = My.Resources.Speed

    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Me.PictureBox1.Image = My.Resources.ESCAPE_INV

    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Me.PictureBox1.Image = My.Resources.ESCAPE

    End Sub

    ''' <summary>
    ''' The about box is shown modally, so the editor waits until it is closed.
    ''' </summary>
    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        AboutBox1.ShowDialog()

    End Sub

    ''' <summary>
    ''' One handler serves all eight keys. Cursor.Current lasts only until the next mouse message,
    ''' so it is set again on every move, and MouseLeave puts back the default.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseMove, PictureBox7.MouseMove, PictureBox6.MouseMove, PictureBox5.MouseMove, PictureBox4.MouseMove, PictureBox3.MouseMove, PictureBox2.MouseMove, PictureBox1.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.MouseLeave, PictureBox7.MouseLeave, PictureBox6.MouseLeave, PictureBox5.MouseLeave, PictureBox4.MouseLeave, PictureBox3.MouseLeave, PictureBox2.MouseLeave, PictureBox1.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The time field is editable only while its box is ticked. LeggiSchermata_StepRicetta and
    ''' ResetSchermata_StepRicetta also set Enabled directly, matching the tick they set.
    ''' </summary>
    Private Sub CheckState_Time_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckState_Time.CheckedChanged

        If Me.CheckState_Time.CheckState = CheckState.Checked Then
            Me.Step_Tempo.Enabled = True
        Else
            Me.Step_Tempo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The temperature field follows its box in the same way.
    ''' </summary>
    Private Sub CheckState_Temp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckState_Temp.CheckedChanged
        If Me.CheckState_Temp.CheckState = CheckState.Checked Then
            Me.Step_SetTemperatura.Enabled = True
        Else
            Me.Step_SetTemperatura.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Speed 0 is accepted only with the temperature box ticked, and it hides the Pulse list.
    ''' Otherwise the handler selects 1 and shows message 82. That change fires this handler again,
    ''' which takes the Else branch and shows Pulse again.
    ''' </summary>
    Private Sub ComboBox_Velocita_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Velocita.SelectedIndexChanged

        If Me.ComboBox_Velocita.SelectedIndex = 0 Then
            If Me.CheckState_Temp.CheckState = CheckState.Unchecked Then
                Me.ComboBox_Velocita.SelectedIndex = 1
                Generic_Info_Message(Array_TabellaLingue(LinguaSelezionata, 82))
            Else
                Me.Combo_PULSE.Visible = False
            End If

        Else
            If Not Me.Combo_PULSE.Visible Then Me.Combo_PULSE.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shown on Mem4 after a step or ingredient is stored. The screen switch comes before the
    ''' increment, so the new-step limit was checked on the old count.
    ''' </summary>
    Private Sub btn_NewStep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewStep.Click

        FinestraSelezionata(Me.GroupBox_Mem2)
        IndiceGenerale_StepRicetta += 1
        ResetSchermata_StepRicetta(IndiceGenerale_StepRicetta, IndiceGenerale_StepRicetta)

    End Sub

    ''' <summary>
    ''' The new ingredient is tied to the current last step, passed as MyStep.
    ''' </summary>
    Private Sub btn_NewIngrediente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewIngrediente.Click

        FinestraSelezionata(Me.GroupBox_Mem3)
        IndiceGenerale_StepIngrediente += 1
        ResetSchermata_StepIngrediente(IndiceGenerale_StepIngrediente, IndiceGenerale_StepIngrediente, IndiceGenerale_StepRicetta)

    End Sub

    ''' <summary>
    ''' While recording, this saves the new recipe and returns to the main screen only on success.
    ''' While editing, it goes back to the choice list without saving; saving is choice 6 there.
    ''' </summary>
    Private Sub btn_EndMemorizza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_EndMemorizza.Click

        Select Case StatoEsecuzioneProgramma

            Case EnumEsecuzioneProgramma.MEMORIZZAZIONE
                If SD_card_SalvaNuovaRicetta(PATH_SAVE_RICETTA) Then FinestraSelezionata(Me.GroupBox_Principale)

            Case EnumEsecuzioneProgramma.MODIFICA
                OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
                FinestraSelezionata(GroupBox_Modify2)
        End Select

    End Sub

    ''' <summary>
    ''' Deletion starts only if the names could be loaded. The ticked list is rebuilt from
    ''' Array_NomiRicetteCard in the same order.
    ''' </summary>
    Private Sub btn_Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancella.Click
        Dim i As Integer

        If SD_Card_CaricaNomiRicette() Then
            ResetTabelleRicetta()
            StatoEsecuzioneProgramma = EnumEsecuzioneProgramma.CANCELLAZIONE
            FinestraSelezionata(Me.GroupBox_Canc1)
            Me.CheckedListBox1.Items.Clear()
            For i = 1 To Array_NomiRicetteCard.Count
                Me.CheckedListBox1.Items.Add(Array_NomiRicetteCard.Item(i - 1))
            Next
        End If

    End Sub

    ''' <summary>
    ''' The edit list is filled the same way, with no operation pending until a recipe is opened.
    ''' </summary>
    Private Sub btn_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Modifica.Click
        Dim i As Integer

        If SD_Card_CaricaNomiRicette() = True Then
            ResetTabelleRicetta()
            StatoEsecuzioneProgramma = EnumEsecuzioneProgramma.MODIFICA
            OperazioneModificaRicetta = EnumModificaRicetta.ATTESA
            FinestraSelezionata(GroupBox_Modify1)

            ListBox1.Items.Clear()

            For i = 1 To Array_NomiRicetteCard.Count
                ListBox1.Items.Add(Array_NomiRicetteCard.Item(i - 1))
            Next

        End If

    End Sub

    ''' <summary>
    ''' A double click does the same as Enter on the recipe list.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Inizio_Modifica_Ricetta()
    End Sub

    ''' <summary>
    ''' Acts as the plus key, and only does something in MODIFICA or CANCELLAZIONE. Its blocks are
    ''' independent Ifs, but at most one of them applies at a time. The list moves happen while the
    ''' choice screens show, with no operation pending, and the later blocks only apply during an
    ''' operation.
    ''' </summary>
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click

        Select Case StatoEsecuzioneProgramma

            Case EnumEsecuzioneProgramma.MODIFICA

                'MODIFICA
                'Key for select the next item from listbox1

                If Me.GroupBox_Modify1.Visible Then

                    ' List of Recipe --> if I press quote <Next> the next element will be automatically selected
                    If (Me.ListBox1.SelectedIndex + 1) < ListBox1.Items.Count Then Me.ListBox1.SelectedIndex += 1

                End If

                If Me.GroupBox_Modify2.Visible Then
                    If (Me.ListSelMod.SelectedIndex + 1) < ListSelMod.Items.Count Then ListSelMod.SelectedIndex += 1

                End If

                ' The current step is written back before moving to the next, so edits made on
                ' screen are kept. The last step is the upper bound.
                If OperazioneModificaRicetta = EnumModificaRicetta.MODIFICA_STEP Then
                    If IndiceModifica_StepRicetta < IndiceGenerale_StepRicetta Then
                        MemorizzaStepRicetta(IndiceModifica_StepRicetta)
                        IndiceModifica_StepRicetta += 1
                        FinestraSelezionata(GroupBox_Mem2)
                        LeggiSchermata_StepRicetta(IndiceModifica_StepRicetta, IndiceGenerale_StepRicetta)
                    End If
                End If

                ' While deleting, steps are only browsed; nothing is stored.
                If OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_STEP Then
                    If IndiceModifica_StepRicetta < IndiceGenerale_StepRicetta Then

                        IndiceModifica_StepRicetta += 1
                        FinestraSelezionata(GroupBox_Mem2)
                        LeggiSchermata_StepRicetta(IndiceModifica_StepRicetta, IndiceGenerale_StepRicetta)
                    End If
                End If

                ' Ingredients are edited the same way, each keeping its own step reference.
                If OperazioneModificaRicetta = EnumModificaRicetta.MODIFICA_INGREDIENTE Then
                    If IndiceModifica_StepIngrediente < IndiceGenerale_StepIngrediente Then
                        MemorizzaStepIngrediente(IndiceModifica_StepIngrediente, Array_StepIngredienti(IndiceModifica_StepIngrediente - 1).StepRiferimento)
                        IndiceModifica_StepIngrediente += 1
                        FinestraSelezionata(GroupBox_Mem3)
                        LeggiSchermata_StepIngrediente(IndiceModifica_StepIngrediente, IndiceGenerale_StepIngrediente)
                    End If
                End If

                If OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_INGREDIENTE Then
                    If IndiceModifica_StepIngrediente < IndiceGenerale_StepIngrediente Then
                        IndiceModifica_StepIngrediente += 1
                        FinestraSelezionata(GroupBox_Mem3)
                        LeggiSchermata_StepIngrediente(IndiceModifica_StepIngrediente, IndiceGenerale_StepIngrediente)
                    End If
                End If


                ' For a new ingredient, plus picks the next step as its target, up to the last
                ' step. The screen is blanked again, so anything typed is cleared.
                If OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_INGREDIENTE Then
                    If IndiceModifica_StepRicetta < IndiceGenerale_StepRicetta Then
                        IndiceModifica_StepRicetta += 1
                        FinestraSelezionata(GroupBox_Mem3)
                        ResetSchermata_StepIngrediente(IndiceGenerale_StepIngrediente, IndiceGenerale_StepIngrediente, IndiceModifica_StepRicetta)
                    End If
                End If

            Case EnumEsecuzioneProgramma.CANCELLAZIONE
                If Me.GroupBox_Canc1.Visible Then
                    If (Me.CheckedListBox1.SelectedIndex + 1) < CheckedListBox1.Items.Count Then Me.CheckedListBox1.SelectedIndex += 1
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Acts as the minus key, the mirror of PictureBox6_Click, with 1 as the lower bound for every
    ''' position.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        Select Case StatoEsecuzioneProgramma

            Case EnumEsecuzioneProgramma.MODIFICA

                'MODIFICA
                'Key for select the previous item from listbox1

                If Me.GroupBox_Modify1.Visible Then

                    ' List of Recipe --> if I press quote <Prev> the prev element will be automatically selected
                    If (Me.ListBox1.SelectedIndex) > 0 Then Me.ListBox1.SelectedIndex -= 1

                End If

                If Me.GroupBox_Modify2.Visible Then
                    If (Me.ListSelMod.SelectedIndex) > 0 Then Me.ListSelMod.SelectedIndex -= 1

                End If

                If OperazioneModificaRicetta = EnumModificaRicetta.MODIFICA_STEP Then
                    If IndiceModifica_StepRicetta > 1 Then
                        ' The current step is stored before moving back, as with the plus key.
                        MemorizzaStepRicetta(IndiceModifica_StepRicetta)
                        IndiceModifica_StepRicetta -= 1
                        FinestraSelezionata(GroupBox_Mem2)
                        LeggiSchermata_StepRicetta(IndiceModifica_StepRicetta, IndiceGenerale_StepRicetta)
                    End If
                End If

                If OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_STEP Then
                    If IndiceModifica_StepRicetta > 1 Then
                        IndiceModifica_StepRicetta -= 1
                        FinestraSelezionata(GroupBox_Mem2)
                        LeggiSchermata_StepRicetta(IndiceModifica_StepRicetta, IndiceGenerale_StepRicetta)
                    End If
                End If

                If OperazioneModificaRicetta = EnumModificaRicetta.MODIFICA_INGREDIENTE Then
                    If IndiceModifica_StepIngrediente > 1 Then
                        MemorizzaStepIngrediente(IndiceModifica_StepIngrediente, Array_StepIngredienti(IndiceModifica_StepIngrediente - 1).StepRiferimento)
                        IndiceModifica_StepIngrediente -= 1
                        FinestraSelezionata(GroupBox_Mem3)
                        LeggiSchermata_StepIngrediente(IndiceModifica_StepIngrediente, IndiceGenerale_StepIngrediente)
                    End If
                End If

                If OperazioneModificaRicetta = EnumModificaRicetta.ELIMINA_INGREDIENTE Then
                    If IndiceModifica_StepIngrediente > 1 Then
                        IndiceModifica_StepIngrediente -= 1
                        FinestraSelezionata(GroupBox_Mem3)
                        LeggiSchermata_StepIngrediente(IndiceModifica_StepIngrediente, IndiceGenerale_StepIngrediente)
                    End If
                End If

                ' Minus picks the previous step as the new ingredient's target, not going below
                ' step 1.
                If OperazioneModificaRicetta = EnumModificaRicetta.NUOVO_INGREDIENTE Then
                    If IndiceModifica_StepRicetta > 1 Then
                        IndiceModifica_StepRicetta -= 1
                        FinestraSelezionata(GroupBox_Mem3)
                        ResetSchermata_StepIngrediente(IndiceGenerale_StepIngrediente, IndiceGenerale_StepIngrediente, IndiceModifica_StepRicetta)
                    End If
                End If

            Case EnumEsecuzioneProgramma.CANCELLAZIONE

                If Me.GroupBox_Canc1.Visible Then
                    If (Me.CheckedListBox1.SelectedIndex) > 0 Then Me.CheckedListBox1.SelectedIndex -= 1
                End If

        End Select

    End Sub

    ''' <summary>
    ''' A double click on a choice does the same as Enter on that list.
    ''' </summary>
    Private Sub ListSelMod_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListSelMod.DoubleClick
        Gestione_SceltaModifica()
    End Sub

    ''' <summary>
    ''' Setup first runs the ESC logic, so an open editor asks to be left. The options open only if
    ''' that ends on the main screen.
    ''' </summary>
    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Gestione Setup
        Call PictureBox1_Click(sender, e)

        If Me.GroupBox_Principale.Visible Then
            frmOpzioni.ShowDialog()
            ' The language is applied again after the dialog closes, so any change to
            ' LinguaSelezionata made while it was open reaches the texts and lists. The main
            ' screen is then laid out again.
            ChangeLanguage(LinguaSelezionata)
            FinestraSelezionata(Me.GroupBox_Principale)

        End If

    End Sub

    Private Sub lbl_Header_TitoloRicetta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Header_TitoloRicetta.Click

    End Sub

    Private Sub lbl_HeaderIngrediente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_HeaderIngrediente.Click

    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub CheckState_WaitTemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckState_WaitTemp.CheckedChanged

    End Sub

    Private Sub lbl_HeaderRicetta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_HeaderRicetta.Click

    End Sub

    Private Sub GroupBox_Principale_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox_Principale.Enter

    End Sub
End Class
