Imports Gastro

Public Class ModificaTest

    ''' <summary>Opens the list of changes of the first recipe on the card.</summary>
    Private Sub ApriElencoModifiche(ByVal f As Form1)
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
        Assert.EndsWith("<Z>02<O>00", Righe(1))
        Assert.StartsWith("<I><X>01<M>BURRO__###", Righe(23))
    End Sub

    <Fact>
    Public Sub Esc_AnnullaIlNuovoStepETornaAllElenco()
        NuovaCard()
        Dim f As Form1 = Finestra()
        MemorizzaRicetta(f, "Pane", "Farina")
        ApriElencoModifiche(f)

        f.ListSelMod.SelectedIndex = 0
        Premi(f.PictureBox8)
        Assert.Equal(2, IndiceGenerale_StepRicetta)
        Premi(f.PictureBox1)

        Assert.Equal(1, IndiceGenerale_StepRicetta)
        Assert.Equal(EnumModificaRicetta.ATTESA, OperazioneModificaRicetta)
        Assert.True(f.GroupBox_Modify2.Visible)
    End Sub

End Class
