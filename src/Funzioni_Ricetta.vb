''' <summary>
''' Manages the recipe being edited in memory: it checks a new name against the loaded recipe names,
''' clears the step and ingredient tables, and copies the Form1 editor controls into one step or
''' ingredient slot. ResetTabelleRicetta puts every slot back to its empty or disabled values and
''' zeroes the global indices. The two Memorizza routines then fill slots by a 1-based index. An
''' ingredient stores the step it belongs to in StepRiferimento.
''' </summary>
Module Funzioni_Ricetta

    Public Function ControllaPresenzaRicetta(ByVal NomeRicetta As String) As Boolean

        Dim i As Integer
        ' The result is inverted: True means the name is free, and an empty name list also returns
        ' True.
        Dim Esito As Boolean = True 'ok nessuno trovato


        For i = 1 To Array_NomiRicetteCard.Count

            ' Case and surrounding spaces are ignored, so " pane " matches "PANE".
            If UCase(Trim(NomeRicetta)) = UCase(Trim(Array_NomiRicetteCard.Item(i - 1))) Then
                Esito = False  'trovato
                Exit For
            End If

        Next

        Return Esito   'se vero nessuno con quel nome alrimenti cambiare

    End Function
    Public Sub ResetTabelleRicetta()

        'Reset variabili ed Array
        IndiceGenerale_StepRicetta = 0
        IndiceGenerale_StepIngrediente = 0
        IndiceGenerale_Operazioni = 0
        NomeNuovaRicetta = ""
        DescrizioneNuovaRicetta = ""

        ' Writes positions 0 to MAX_STEP_RICETTA-1, so the array needs at least that many
        ' elements.
        For i As Integer = 1 To MAX_STEP_RICETTA
            Array_StepRicetta(i - 1).Pulse = 0
            Array_StepRicetta(i - 1).WaitTemp = False
            Array_StepRicetta(i - 1).FunzioneNext = False
            ' These are the same disabled markers MemorizzaStepRicetta writes for an unchecked
            ' box, so a reset step reads as having temperature and time switched off.
            Array_StepRicetta(i - 1).Temperatura = Const_OFFTemperatura
            Array_StepRicetta(i - 1).Tempo = Tempo_Valore_NULL
            Array_StepRicetta(i - 1).Utensile = ""
            Array_StepRicetta(i - 1).Velocita = 0
            Array_StepRicetta(i - 1).StepATTIVO = False

        Next

        'Azzeramento Array Ingredienti
        For i As Integer = 1 To MAX_STEP_INGREDIENTE
            Array_StepIngredienti(i - 1).Descrizione = ""
            Array_StepIngredienti(i - 1).Ingrediente = ""
            Array_StepIngredienti(i - 1).Quantita = 0
            Array_StepIngredienti(i - 1).TipoMisura = 0
            Array_StepIngredienti(i - 1).StepRiferimento = 0
        Next

    End Sub
    Public Sub MemorizzaStepRicetta(ByVal Indice As Integer)

        ' Indice is 1-based: Indice 1 fills element 0.
        Array_StepRicetta(Indice - 1).StepATTIVO = True
        ' A pulse selection is needed here; with none, SelectedIndex is -1 and CByte throws.
        Array_StepRicetta(Indice - 1).Pulse = CByte(Form1.Combo_PULSE.SelectedIndex)

        ' The control value is stored first and then overwritten by the disabled marker when the
        ' checkbox is off.
        Array_StepRicetta(Indice - 1).Temperatura = CInt(Form1.Step_SetTemperatura.Value)
        If Form1.CheckState_Temp.Checked = False Then
            Array_StepRicetta(Indice - 1).Temperatura = Const_OFFTemperatura 'VALORE STEP DISABILITATO
        End If

        Array_StepRicetta(Indice - 1).Tempo = Form1.Step_Tempo.Value
        If Form1.CheckState_Time.Checked = False Then
            Array_StepRicetta(Indice - 1).Tempo = Tempo_Valore_NULL 'VALORE STEP DISABILITATO
        End If


        ' Stores the tool's display text rather than its position, and also needs a selection.
        Array_StepRicetta(Indice - 1).Utensile = Form1.Step_Utensile.Items(Form1.Step_Utensile.SelectedIndex).ToString
        Array_StepRicetta(Indice - 1).Velocita = Form1.ComboBox_Velocita.SelectedIndex
        Array_StepRicetta(Indice - 1).WaitTemp = Form1.CheckState_WaitTemp.Checked
        Array_StepRicetta(Indice - 1).FunzioneNext = Form1.CheckState_Next.Checked

    End Sub
    ''' <summary>
    ''' Indice is the 1-based ingredient slot, and MyStep is the step number the ingredient is
    ''' attached to.
    ''' </summary>
    Public Sub MemorizzaStepIngrediente(ByVal Indice As Integer, ByVal MyStep As Integer)

        'inserisce  le variabili nella struttura dati porterà al riconoscimento della tipologia di tabella 
        Array_StepIngredienti(Indice - 1).Ingrediente = Form1.Step_Ingrediente.Text
        ' The description is always cleared, whatever the slot held before.
        Array_StepIngredienti(Indice - 1).Descrizione = ""
        Array_StepIngredienti(Indice - 1).Quantita = CInt(Form1.Step_Quantita.Value)
        ' The unit is stored as the combo position, so changing the combo's item order changes
        ' what saved values mean.
        Array_StepIngredienti(Indice - 1).TipoMisura = CByte(Form1.Combobox_Step_Quantita.SelectedIndex)
        Array_StepIngredienti(Indice - 1).StepRiferimento = MyStep

    End Sub

End Module
