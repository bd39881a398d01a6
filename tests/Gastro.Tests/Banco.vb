Imports System.Reflection
Imports Gastro

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's own Form1 (its default instance), a fresh card folder
''' named by SD_CARD, a click on a control as the user gives it, and the answer to a dialog.
''' </summary>
Module Banco

    ''' <summary>A new Form1 default instance, loaded and shown as at start-up.</summary>
    Public Function Finestra() As Form1
        Global.Gastro.My.MyProject.Forms.Form1 = Nothing
        StatoEsecuzioneProgramma = EnumEsecuzioneProgramma.ATTESA
        Dim f As Form1 = Global.Gastro.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>Makes a new empty card and the only one present; returns its folder.</summary>
    Public Function NuovaCard() As String
        Dim Cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "card_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Cartella)
        Environment.SetEnvironmentVariable("SD_CARD", Cartella)
        Return Cartella
    End Function

    ''' <summary>USER\USER.XML on the card in Cartella.</summary>
    Public Function PercorsoRicette(ByVal Cartella As String) As String
        Return IO.Path.Combine(Cartella, "USER", "USER.XML")
    End Function

    Public Function FileRicette(ByVal Cartella As String) As String()
        Return IO.File.ReadAllLines(PercorsoRicette(Cartella))
    End Function

    ''' <summary>Raises Click through the control's own OnClick, as a mouse click does.</summary>
    Public Sub Premi(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Runs Azione on the first form of type T that shows up, e.g. inside ShowDialog.</summary>
    Public Sub AllaComparsa(Of T As Form)(ByVal Azione As Action(Of T))
        Dim Orologio As New Timer With {.Interval = 50}
        AddHandler Orologio.Tick, Sub()
                                      For Each f As Form In Application.OpenForms
                                          If TypeOf f Is T AndAlso f.Visible Then
                                              Orologio.Stop()
                                              Azione(CType(f, T))
                                              Exit For
                                          End If
                                      Next
                                  End Sub
        Orologio.Start()
    End Sub

    ''' <summary>Stores a recipe of one step and one ingredient through the store screens.</summary>
    Public Sub MemorizzaRicetta(ByVal f As Form1, ByVal Nome As String, ByVal Ingrediente As String, Optional ByVal Descrizione As String = "")
        Premi(f.btn_Memorizza)
        f.TextBox1.Text = Nome
        f.TextBox2.Text = Descrizione
        Premi(f.PictureBox8)
        f.Step_Utensile.SelectedIndex = 2
        f.ComboBox_Velocita.SelectedIndex = 3
        f.CheckState_Time.Checked = True
        f.Step_Tempo.Value = Now.Date.AddSeconds(90)
        Premi(f.PictureBox8)
        Premi(f.btn_NewIngrediente)
        f.Step_Ingrediente.Text = Ingrediente
        f.Step_Quantita.Value = 500
        f.Combobox_Step_Quantita.SelectedIndex = 1
        Premi(f.PictureBox8)
        Premi(f.btn_EndMemorizza)
    End Sub

End Module
