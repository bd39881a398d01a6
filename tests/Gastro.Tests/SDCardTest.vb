Imports Gastro

Public Class SDCardTest

    ''' <summary>
    ''' Path of the recipe file relative to the card, in the form the card routines take it.
    ''' </summary>
    Private Const FILE_RICETTE As String = "USER\USER.XML"

    <Fact>
    Public Sub Memorizza_ScriveLaNuovaRicettaSullaCard()
        Dim Card As String = NuovaCard()
        Dim f As Form1 = Finestra()

        MemorizzaRicetta(f, "Pane", "Farina")

        Assert.True(f.GroupBox_Principale.Visible)
        Dim Righe() As String = FileRicette(Card)
        ' One recipe makes 42 rows: the header, the recipe row, 20 step rows (2 to 21) and 20
        ' ingredient rows (22 to 41).
        Assert.Equal(42, Righe.Length)
        ' U holds the number of recipes in the file, and W and Z count the steps and ingredients
        ' in use.
        Assert.Equal("<H><U>001", Righe(0))
        Assert.StartsWith("<R>1<Y>PANE__###", Righe(1))
        Assert.EndsWith("<W>01<Z>01<O>00", Righe(1))
        ' Tool index 2 is written by name, padded to 32 characters; speed index 3 is written as
        ' V03, 90 seconds as T00090, and an unset temperature as C-300.
        Assert.Equal("<S>1<L>LAME+MISCELATORE__##############<V>03<T>00090<C>-300<F>0", Righe(2))
        ' Unused step slots are marked with S0.
        Assert.Equal("<S>0", Righe(3).Substring(0, 4))
        Assert.StartsWith("<I><X>01<M>FARINA__###", Righe(22))
        ' The quantity 500 becomes Q0500, and unit index 1 is written as G.
        Assert.Contains("<Q>0500<D>G__###", Righe(22))
        ' The file starts with the UTF-8 byte-order mark.
        Assert.Equal(New Byte() {&HEF, &HBB, &HBF}, IO.File.ReadAllBytes(PercorsoRicette(Card)).Take(3).ToArray())
    End Sub

    <Fact>
    Public Sub CaricaNomi_ElencaLeRicetteEContaLIntestazione()
        NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        MemorizzaRicetta(f, "Pizza", "Mozzarella")

        ' Returns True when the card is read; the names are kept in file order, and the count
        ' matches the two recipes.
        Assert.True(SD_Card_CaricaNomiRicette())

        Assert.Equal(New Object() {"PANE", "PIZZA"}, Array_NomiRicetteCard.ToArray())
        Assert.Equal(2, IndiceGenerale_Ricette)
        ' The name check of the store screen ignores case and spaces.
        Assert.False(ControllaPresenzaRicetta(" pizza "))
        Assert.True(ControllaPresenzaRicetta("Focaccia"))
    End Sub

    <Fact>
    Public Sub LeggiRicetta_CaricaStepEIngredientiDellaRicettaScelta()
        NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        MemorizzaRicetta(f, "Pizza", "Mozzarella")
        SD_Card_CaricaNomiRicette()

        SD_card_LeggiRicetta_da_File(FILE_RICETTE, "PIZZA")

        ' Only the chosen recipe's single step and single ingredient are loaded, not PANE's.
        Assert.Equal(1, IndiceGenerale_StepRicetta)
        Assert.Equal(1, IndiceGenerale_StepIngrediente)
        Assert.Equal("LAME+MISCELATORE", Array_StepRicetta(0).Utensile)
        Assert.Equal(3, Array_StepRicetta(0).Velocita)
        ' T00090 comes back as a date whose time of day is 1 min 30 s.
        Assert.Equal(New TimeSpan(0, 1, 30), Array_StepRicetta(0).Tempo.TimeOfDay)
        ' The stored C-300 is read back as 255.
        Assert.Equal(255, Array_StepRicetta(0).Temperatura)
        Assert.False(Array_StepRicetta(1).StepATTIVO)
        Assert.Equal("MOZZARELLA", Array_StepIngredienti(0).Ingrediente)
        Assert.Equal(500, Array_StepIngredienti(0).Quantita)
        Assert.Equal(1, Array_StepIngredienti(0).StepRiferimento)

        ' A recipe followed by others keeps its own name.
        SD_card_LeggiRicetta_da_File(FILE_RICETTE, "PANE")
        ' The later PIZZA record does not replace the name read for PANE.
        Assert.Equal("PANE", NomeNuovaRicetta)
    End Sub

    <Fact>
    Public Sub Modifica_RiscriveLaRicettaAlSuoPosto()
        Dim Card As String = NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina", "Pane di semola")
        MemorizzaRicetta(f, "Pizza", "Mozzarella")

        Premi(f.btn_Modifica)
        f.ListBox1.SelectedIndex = 0
        Premi(f.PictureBox8)
        Assert.Equal("PANE", f.TextBox1.Text)
        ' The description entered as "Pane di semola" comes back upper-cased.
        Assert.Equal("PANE DI SEMOLA", f.TextBox2.Text)
        Premi(f.PictureBox8)
        f.ListSelMod.SelectedIndex = 4
        ' Entry 4 edits an existing ingredient, which is shown with its stored name.
        Premi(f.PictureBox8)
        Assert.Equal("FARINA", f.Step_Ingrediente.Text)
        f.Step_Quantita.Value = 250
        Premi(f.PictureBox8)
        f.ListSelMod.SelectedIndex = 6
        Premi(f.PictureBox8)

        Assert.True(f.GroupBox_Principale.Visible)
        Dim Righe() As String = FileRicette(Card)
        ' With two recipes, 1 header row plus 2 × 41 rows gives 83; PANE keeps rows 1 to 41 and
        ' PIZZA starts at row 42.
        Assert.Equal(83, Righe.Length)
        Assert.Equal("<H><U>002", Righe(0))
        Assert.StartsWith("<R>1<Y>PANE__", Righe(1))
        Assert.Contains("<K>PANE DI SEMOLA__###", Righe(1))
        Assert.Contains("<M>FARINA__###", Righe(22))
        Assert.Contains("<Q>0250", Righe(22))
        Assert.StartsWith("<R>1<Y>PIZZA__", Righe(42))
    End Sub

    <Fact>
    Public Sub Cancella_TogliLeRicetteSceltePiuIlConteggio()
        Dim Card As String = NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        MemorizzaRicetta(f, "Pizza", "Mozzarella")
        Array_NomiRicetteDaCancellare.Clear()
        Array_NomiRicetteDaCancellare.Add("PANE")

        Assert.True(SD_card_CancellaRicette_Esistenti(FILE_RICETTE))

        Dim Righe() As String = FileRicette(Card)
        ' Removing PANE's 41 rows from 83 leaves 42, the count drops to 001, and PIZZA moves up to
        ' row 1.
        Assert.Equal(42, Righe.Length)
        Assert.Equal("<H><U>001", Righe(0))
        Assert.StartsWith("<R>1<Y>PIZZA__", Righe(1))
    End Sub

    <Fact>
    Public Sub SceltaCard_ConPiuCardChiedeQualeUsare()
        Dim Prima As String = NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        ' NuovaCard makes the second folder the only card, so PIZZA is stored there and not on the
        ' first.
        Dim Seconda As String = NuovaCard()
        MemorizzaRicetta(f, "Pizza", "Mozzarella")
        Environment.SetEnvironmentVariable("SD_CARD", Prima & ":" & Seconda)

        ' This is set before the call because the dialog is modal and the timer acts inside its
        ' loop.
        AllaComparsa(Of FrmSel_SDCard)(Sub(d)
                                           Assert.Equal(2, d.ListBox1.Items.Count)
                                           d.ListBox1.SelectedIndex = 1
                                           Premi(d.btn_OK)
                                       End Sub)
        Assert.True(SD_Card_CaricaNomiRicette())
        Assert.True(Conferma_SDCard)
        ' The chosen drive is the second folder's full path with a trailing separator.
        Assert.Equal(Seconda & IO.Path.DirectorySeparatorChar, Drive_Card_Select)
        ' The names come from the chosen card.
        Assert.Equal(New Object() {"PIZZA"}, Array_NomiRicetteCard.ToArray())

        ' Closing the dialog without a choice leaves no card chosen.
        AllaComparsa(Of FrmSel_SDCard)(Sub(d) d.Close())
        ' Without OK, FrmSel_SDCard leaves both values cleared and the call returns False.
        Assert.False(SD_card_TabellaDrive_Removibili(True))
        Assert.Equal("", Drive_Card_Select)
    End Sub

    <Fact>
    Public Sub RegoleDelFile_TempiTemperatureFlagEUnitaTornanoUguali()
        Dim Card As String = NuovaCard()
        Finestra()
        ' Picks the only card, so the save below has a drive without going through the screens.
        SD_card_TabellaDrive_Removibili(True)
        ResetTabelleRicetta()
        NomeNuovaRicetta = "Regole"
        IndiceGenerale_StepRicetta = 2
        IndiceGenerale_StepIngrediente = 4
        ' Step 1: waits for temperature with no time, no temperature, multiple pulse.
        Array_StepRicetta(0).StepATTIVO = True
        Array_StepRicetta(0).WaitTemp = True
        Array_StepRicetta(0).Pulse = 2
        ' Step 2: 01:02:03, 100 degrees, pulse and next.
        Array_StepRicetta(1).StepATTIVO = True
        Array_StepRicetta(1).Tempo = Now.Date.Add(New TimeSpan(1, 2, 3))
        Array_StepRicetta(1).Temperatura = 100
        Array_StepRicetta(1).Pulse = 1
        Array_StepRicetta(1).FunzioneNext = True
        For i As Integer = 0 To 3
            Array_StepIngredienti(i).Ingrediente = "Ingrediente" & i
            Array_StepIngredienti(i).TipoMisura = CByte(i)
            Array_StepIngredienti(i).StepRiferimento = 2
        Next

        Assert.True(SD_card_SalvaNuovaRicetta(FILE_RICETTE))

        Dim Righe() As String = FileRicette(Card)
        ' A step with no time is written as NULL_, and WaitTemp together with pulse 2 gives flag
        ' A.
        Assert.EndsWith("<T>NULL_<C>-300<F>A", Righe(2))
        ' 1:02:03 is 3600 + 120 + 3 = 3723 seconds, written in five digits; pulse 1 together with
        ' next gives flag 5.
        Assert.EndsWith("<T>03723<C>0100<F>5", Righe(3))
        ' The unused third slot carries temperature 0000 and flag 0.
        Assert.EndsWith("<C>0000<F>0", Righe(4))
        ' Unit codes: 0 is a blank, 2 is N° and 3 is DL, each followed by the __ padding.
        Assert.Contains("<D> __", Righe(22))
        Assert.Contains("<D>N°__", Righe(24))
        Assert.Contains("<D>DL__", Righe(25))

        SD_card_LeggiRicetta_da_File(FILE_RICETTE, "REGOLE")

        ' NULL_ is read back as Tempo_Valore_NULL, and the first step's C-300 as 255.
        Assert.Equal(CDate(Tempo_Valore_NULL), Array_StepRicetta(0).Tempo)
        Assert.Equal(255, Array_StepRicetta(0).Temperatura)
        Assert.Equal(2, Array_StepRicetta(0).Pulse)
        Assert.True(Array_StepRicetta(0).WaitTemp)
        Assert.Equal(New TimeSpan(1, 2, 3), Array_StepRicetta(1).Tempo.TimeOfDay)
        Assert.Equal(100, Array_StepRicetta(1).Temperatura)
        Assert.Equal(1, Array_StepRicetta(1).Pulse)
        Assert.True(Array_StepRicetta(1).FunzioneNext)
        Assert.False(Array_StepRicetta(1).WaitTemp)
        Assert.Equal(New Byte() {0, 1, 2, 3}, Array_StepIngredienti.Take(4).Select(Function(x) x.TipoMisura).ToArray())
    End Sub

    <Fact>
    Public Sub MemorizzaNuova_RiusaIlPrimoPostoLiberoEContaLaRicetta()
        Dim Card As String = NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        Dim Percorso As String = PercorsoRicette(Card)
        ' Setting R to 0 marks the only recipe slot as free.
        IO.File.WriteAllText(Percorso, IO.File.ReadAllText(Percorso).Replace("<R>1<Y>PANE", "<R>0<Y>PANE"))

        MemorizzaRicetta(f, "Pizza", "Mozzarella")

        Dim Righe() As String = FileRicette(Card)
        ' The new recipe reuses the freed slot, so the file does not grow, yet the count in the
        ' header still rises to 002.
        Assert.Equal(42, Righe.Length)
        Assert.Equal("<H><U>002", Righe(0))
        Assert.StartsWith("<R>1<Y>PIZZA__", Righe(1))
        Assert.Contains("<M>MOZZARELLA__", Righe(22))
    End Sub

End Class
