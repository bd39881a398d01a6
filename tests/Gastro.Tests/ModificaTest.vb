Imports Gastro

Public Class ModificaTest

    ''' <summary>Opens the list of changes of the first recipe on the card.</summary>
    Private Sub ApriElencoModifiche(ByVal f As Form1)
        ' The first Enter after choosing the recipe shows its name and description, and the second
        ' opens the change list ListSelMod.
        Premi(f.btn_Modifica)
        f.ListBox1.SelectedIndex = 0
        Premi(f.PictureBox8)
        Premi(f.PictureBox8)
    End Sub

    <Fact>
    Public Sub NuovoIngrediente_DellUltimoStepVaNelPrimoPostoLibero()
        Dim Card As String = NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        ApriElencoModifiche(f)

        ' Entry 3 of ListSelMod adds an ingredient; with a single step in the recipe, it is tied
        ' to step 1 and takes slot 1, after FARINA.
        f.ListSelMod.SelectedIndex = 3
        Premi(f.PictureBox8)
        f.Step_Ingrediente.Text = "Burro"
        f.Step_Quantita.Value = 50
        Premi(f.PictureBox8)

        Assert.True(f.GroupBox_Modify2.Visible)
        Assert.Equal(2, IndiceGenerale_StepIngrediente)
        Assert.Equal("Burro", Array_StepIngredienti(1).Ingrediente)
        Assert.Equal(1, Array_StepIngredienti(1).StepRiferimento)

        f.ListSelMod.SelectedIndex = 6
        Premi(f.PictureBox8)
        Dim Righe() As String = FileRicette(Card)
        ' The header's Z field counts ingredients and goes from 01 to 02; row 23 is the second of
        ' the ingredient rows 22 to 41, with the name upper-cased and padded.
        Assert.EndsWith("<Z>02<O>00", Righe(1))
        Assert.StartsWith("<I><X>01<M>BURRO__###", Righe(23))
    End Sub

    <Fact>
    Public Sub Esc_AnnullaIlNuovoStepVuotoETieneQuelloMemorizzato()
        Dim Card As String = NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        ApriElencoModifiche(f)

        f.ListSelMod.SelectedIndex = 0
        ' Entry 0 opens a new step at once, so the step count is already 2 before anything is
        ' entered.
        Premi(f.PictureBox8)
        Assert.Equal(2, IndiceGenerale_StepRicetta)
        ' PictureBox1 acts as ESC: the blank step is dropped and the count returns to 1.
        Premi(f.PictureBox1)

        Assert.Equal(1, IndiceGenerale_StepRicetta)
        Assert.Equal(EnumModificaRicetta.ATTESA, OperazioneModificaRicetta)
        Assert.True(f.GroupBox_Modify2.Visible)

        ' A step stored with Enter stays, and ESC on a blank ingredient from the choice screen
        ' takes back only the ingredient.
        Premi(f.PictureBox8)
        f.Step_Utensile.SelectedIndex = 1
        f.CheckState_Time.Checked = True
        f.Step_Tempo.Value = Now.Date.AddSeconds(30)
        Premi(f.PictureBox8)
        Premi(f.btn_NewIngrediente)
        Premi(f.PictureBox1)
        Assert.True(f.GroupBox_Modify2.Visible)
        Assert.Equal(2, IndiceGenerale_StepRicetta)
        Assert.Equal(1, IndiceGenerale_StepIngrediente)

        f.ListSelMod.SelectedIndex = 6
        Premi(f.PictureBox8)
        ' W counts steps and Z counts ingredients, so the stored step stays and the cancelled
        ' ingredient does not.
        Assert.EndsWith("<W>02<Z>01<O>00", FileRicette(Card)(1))
    End Sub

    <Fact>
    Public Sub NuovoStepENuovoIngrediente_ConTuttiI20PostiNonSiAprono()
        Dim Card As String = NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        Dim Righe() As String = FileRicette(Card)
        ' Copies step row 2 into rows 3 to 21 and ingredient row 22 into rows 23 to 41, so all 20
        ' slots of each kind are in use.
        For i As Integer = 3 To 21
            Righe(i) = Righe(2)
            Righe(i + 20) = Righe(22)
        Next
        ' The header must agree, declaring 20 steps and 20 ingredients.
        Righe(1) = Righe(1).Replace("<W>01<Z>01", "<W>20<Z>20")
        IO.File.WriteAllLines(PercorsoRicette(Card), Righe)
        ApriElencoModifiche(f)

        f.ListSelMod.SelectedIndex = 0
        Premi(f.PictureBox8)
        Assert.True(f.GroupBox_Modify2.Visible)
        ' With no free slot the new step is not opened: the list stays shown and the count stays
        ' at 20.
        Assert.Equal(20, IndiceGenerale_StepRicetta)

        f.ListSelMod.SelectedIndex = 3
        Premi(f.PictureBox8)
        Assert.True(f.GroupBox_Modify2.Visible)
        Assert.Equal(20, IndiceGenerale_StepIngrediente)
    End Sub

    <Fact>
    Public Sub ModificaStep_MostraLUtensileComeLoTieneLaCard()
        Dim Card As String = NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        ' Portuguese tools as the card keeps them: upper case, the fifth cut to 32 characters; then
        ' one of another language.
        Dim Righe() As String = FileRicette(Card)
        ' The tool field is 32 characters: LAME+MISCELATORE is 16 plus 16 of padding, and the
        ' Portuguese name is cut to exactly 32.
        Righe(3) = Righe(2).Replace("<L>LAME+MISCELATORE__##############", "<L>LAMINAS + PÁS MISTURADORAS + TAM")
        Righe(4) = Righe(2).Replace("<L>LAME+MISCELATORE", "<L>BLADES")
        Righe(2) = Righe(2).Replace("<L>LAME+MISCELATORE", "<L>LAMINAS + TAMPA")
        Righe(1) = Righe(1).Replace("<W>01", "<W>03")
        IO.File.WriteAllLines(PercorsoRicette(Card), Righe)
        Try
            LinguaSelezionata = 8
            f.ChangeLanguage("8")
            ApriElencoModifiche(f)

            f.ListSelMod.SelectedIndex = 1
            Premi(f.PictureBox8)
            ' Step 1's tool is found in the Portuguese list at index 4, and PictureBox6 then shows
            ' the next step, whose cut name still selects index 5.
            Assert.Equal(4, f.Step_Utensile.SelectedIndex)
            Premi(f.PictureBox6)
            Assert.Equal(5, f.Step_Utensile.SelectedIndex)
            Premi(f.PictureBox6)
            ' BLADES, entry 1 of the English list, still selects index 1 while the list is in
            ' Portuguese.
            Assert.Equal(1, f.Step_Utensile.SelectedIndex)
        Finally
            LinguaSelezionata = 0
        End Try
    End Sub

End Class
