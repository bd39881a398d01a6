Imports Gastro

Public Class AvvioTest

    <Fact>
    Public Sub Avvio_CaricaLingueScriveConfigurazioneEMostraIlPannelloPrincipale()
        ' Deleting the configuration first lets the later assert prove that start-up itself writes
        ' Configurazione.cfg.
        IO.File.Delete(PathApplication & "Configurazione.cfg")

        Dim f As Form1 = Finestra()

        Assert.Equal("Memorizza Ricetta", Array_TabellaLingue(0, 1))
        Assert.True(IO.File.Exists(PathApplication & "Configurazione.cfg"))
        Assert.True(f.GroupBox_Principale.Visible)
        Assert.False(f.GroupBox_Mem1.Visible)
        ' The form's height must end half a PictureBox12 below the bottom of TastiBox.
        Assert.Equal(f.TastiBox.Top + f.TastiBox.Height + f.PictureBox12.Height \ 2, f.Height)
        Assert.Equal(7, f.Step_Utensile.Items.Count)
    End Sub

    <Fact>
    Public Sub Opzioni_LaLinguaSceltaVieneUsataESalvata()
        Dim f As Form1 = Finestra()
        Try
            ' This is registered before the click because the dialog is modal, so the timer fires
            ' inside the dialog's message loop and presses OK there.
            AllaComparsa(Of frmOpzioni)(Sub(d)
                                            d.Combo_Lingua.SelectedIndex = 1
                                            Premi(d.btn_OK)
                                        End Sub)
            Premi(f.PictureBox13)

            Assert.Equal(1, LinguaSelezionata)
            Assert.Equal("NEW STEP", f.ListSelMod.Items(0))
            Assert.Equal("BLADES", f.Step_Utensile.Items(1))

            ' A new start reads the language back from the configuration.
            LinguaSelezionata = 0
            ' The variable was reset just above, so a value of 1 after this start can only have
            ' been read from the file.
            f = Finestra()
            Assert.Equal(1, LinguaSelezionata)
            Assert.Equal("END EDITING", f.ListSelMod.Items(6))
        Finally
            ' Restores Italian in memory and on disk, so later tests start from language 0.
            LinguaSelezionata = 0
            Salvataggio_ConfigurazioneSoftware()
        End Try
    End Sub

    <Fact>
    Public Sub Lingua_LeDidascalieSeguonoLaLinguaScelta()
        Dim f As Form1 = Finestra()

        ' ChangeLanguage takes the row number as a string, and the captions are columns 1, 31 and
        ' 17 of that row.
        f.ChangeLanguage("1")
        Assert.Equal(Array_TabellaLingue(1, 1), f.btn_Memorizza.Text)
        Assert.Equal(Array_TabellaLingue(1, 31), f.ListSelMod.Items(0))
        Assert.Equal(Array_TabellaLingue(1, 17), f.CheckState_Temp.Text)

        f.ChangeLanguage("0")
        Assert.Equal("Memorizza Ricetta", f.btn_Memorizza.Text)
        Assert.Equal("Temperatura (°C):", f.CheckState_Temp.Text)
    End Sub

    <Fact>
    Public Sub Informazioni_MostraTitoloEVersione()
        Dim f As Form1 = Finestra()
        Dim Titolo As String = ""
        Dim Versione As String = ""
        AllaComparsa(Of AboutBox1)(Sub(d)
                                       Titolo = d.LabelProductName.Text
                                       Versione = d.LabelVersion.Text
                                       ' Closing the dialog ends its modal loop, so that Premi on
                                       ' PictureBox12 can return.
                                       d.Close()
                                   End Sub)

        Premi(f.PictureBox12)

        Assert.Equal("Gastro", Titolo)
        Assert.Equal("Rel 1.0.0.0", Versione)
    End Sub

    <Fact>
    Public Sub FileLog_RegistraLErrore()
        Dim Log As String = PathApplication & "Status.log"
        IO.File.Delete(Log)

        Try
            Throw New IO.IOException("card tolta")
        Catch ex As Exception
            ' The call is made inside the Catch while the exception is current, and the assert
            ' shows that its message reaches Status.log.
            AggiornaFileLOG()
        End Try

        Assert.Contains("card tolta", IO.File.ReadAllText(Log))
    End Sub

End Class
