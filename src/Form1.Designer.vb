<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btn_Memorizza = New System.Windows.Forms.Button()
        Me.GroupBox_Principale = New System.Windows.Forms.GroupBox()
        Me.btn_Cancella = New System.Windows.Forms.Button()
        Me.btn_Modifica = New System.Windows.Forms.Button()
        Me.TastiBox = New System.Windows.Forms.GroupBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox_Mem1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_Header_TitoloRicetta = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox_Mem2 = New System.Windows.Forms.GroupBox()
        Me.CheckState_Next = New System.Windows.Forms.CheckBox()
        Me.Combo_PULSE = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Step_Tempo = New System.Windows.Forms.DateTimePicker()
        Me.CheckState_Time = New System.Windows.Forms.CheckBox()
        Me.Step_SetTemperatura = New System.Windows.Forms.NumericUpDown()
        Me.CheckState_Temp = New System.Windows.Forms.CheckBox()
        Me.Step_Utensile = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox_Velocita = New System.Windows.Forms.ComboBox()
        Me.lbl_HeaderRicetta = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckState_WaitTemp = New System.Windows.Forms.CheckBox()
        Me.GroupBox_Mem3 = New System.Windows.Forms.GroupBox()
        Me.Combobox_Step_Quantita = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Step_Quantita = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Step_Ingrediente = New System.Windows.Forms.ComboBox()
        Me.lbl_HeaderIngrediente = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox_Mem4 = New System.Windows.Forms.GroupBox()
        Me.lbl_NameNewOP = New System.Windows.Forms.Label()
        Me.btn_EndMemorizza = New System.Windows.Forms.Button()
        Me.btn_NewIngrediente = New System.Windows.Forms.Button()
        Me.btn_NewStep = New System.Windows.Forms.Button()
        Me.GroupBox_Canc1 = New System.Windows.Forms.GroupBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox_Modify1 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox_Modify2 = New System.Windows.Forms.GroupBox()
        Me.ListSelMod = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.GroupBox_Principale.SuspendLayout()
        Me.TastiBox.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Mem1.SuspendLayout()
        Me.GroupBox_Mem2.SuspendLayout()
        CType(Me.Step_SetTemperatura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Mem3.SuspendLayout()
        CType(Me.Step_Quantita, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Mem4.SuspendLayout()
        Me.GroupBox_Canc1.SuspendLayout()
        Me.GroupBox_Modify1.SuspendLayout()
        Me.GroupBox_Modify2.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Memorizza
        '
        resources.ApplyResources(Me.btn_Memorizza, "btn_Memorizza")
        Me.btn_Memorizza.Name = "btn_Memorizza"
        Me.btn_Memorizza.UseVisualStyleBackColor = True
        '
        'GroupBox_Principale
        '
        Me.GroupBox_Principale.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox_Principale.Controls.Add(Me.btn_Cancella)
        Me.GroupBox_Principale.Controls.Add(Me.btn_Modifica)
        Me.GroupBox_Principale.Controls.Add(Me.btn_Memorizza)
        resources.ApplyResources(Me.GroupBox_Principale, "GroupBox_Principale")
        Me.GroupBox_Principale.Name = "GroupBox_Principale"
        Me.GroupBox_Principale.TabStop = False
        '
        'btn_Cancella
        '
        resources.ApplyResources(Me.btn_Cancella, "btn_Cancella")
        Me.btn_Cancella.Name = "btn_Cancella"
        Me.btn_Cancella.UseVisualStyleBackColor = True
        '
        'btn_Modifica
        '
        resources.ApplyResources(Me.btn_Modifica, "btn_Modifica")
        Me.btn_Modifica.Name = "btn_Modifica"
        Me.btn_Modifica.UseVisualStyleBackColor = True
        '
        'TastiBox
        '
        Me.TastiBox.Controls.Add(Me.PictureBox8)
        Me.TastiBox.Controls.Add(Me.PictureBox7)
        Me.TastiBox.Controls.Add(Me.PictureBox6)
        Me.TastiBox.Controls.Add(Me.PictureBox5)
        Me.TastiBox.Controls.Add(Me.PictureBox4)
        Me.TastiBox.Controls.Add(Me.PictureBox3)
        Me.TastiBox.Controls.Add(Me.PictureBox2)
        Me.TastiBox.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.TastiBox, "TastiBox")
        Me.TastiBox.Name = "TastiBox"
        Me.TastiBox.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.ENTER
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.Pulse
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.Piu
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Time
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Temp
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Meno
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Speed
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ESCAPE
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'GroupBox_Mem1
        '
        Me.GroupBox_Mem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox_Mem1.Controls.Add(Me.Label5)
        Me.GroupBox_Mem1.Controls.Add(Me.Label4)
        Me.GroupBox_Mem1.Controls.Add(Me.lbl_Header_TitoloRicetta)
        Me.GroupBox_Mem1.Controls.Add(Me.TextBox2)
        Me.GroupBox_Mem1.Controls.Add(Me.TextBox1)
        Me.GroupBox_Mem1.Controls.Add(Me.Label2)
        Me.GroupBox_Mem1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupBox_Mem1, "GroupBox_Mem1")
        Me.GroupBox_Mem1.Name = "GroupBox_Mem1"
        Me.GroupBox_Mem1.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'lbl_Header_TitoloRicetta
        '
        resources.ApplyResources(Me.lbl_Header_TitoloRicetta, "lbl_Header_TitoloRicetta")
        Me.lbl_Header_TitoloRicetta.BackColor = System.Drawing.Color.Black
        Me.lbl_Header_TitoloRicetta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lbl_Header_TitoloRicetta.Name = "lbl_Header_TitoloRicetta"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'GroupBox_Mem2
        '
        Me.GroupBox_Mem2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox_Mem2.Controls.Add(Me.CheckState_Next)
        Me.GroupBox_Mem2.Controls.Add(Me.Combo_PULSE)
        Me.GroupBox_Mem2.Controls.Add(Me.Label8)
        Me.GroupBox_Mem2.Controls.Add(Me.Step_Tempo)
        Me.GroupBox_Mem2.Controls.Add(Me.CheckState_Time)
        Me.GroupBox_Mem2.Controls.Add(Me.Step_SetTemperatura)
        Me.GroupBox_Mem2.Controls.Add(Me.CheckState_Temp)
        Me.GroupBox_Mem2.Controls.Add(Me.Step_Utensile)
        Me.GroupBox_Mem2.Controls.Add(Me.Label9)
        Me.GroupBox_Mem2.Controls.Add(Me.ComboBox_Velocita)
        Me.GroupBox_Mem2.Controls.Add(Me.lbl_HeaderRicetta)
        Me.GroupBox_Mem2.Controls.Add(Me.Label10)
        Me.GroupBox_Mem2.Controls.Add(Me.CheckState_WaitTemp)
        resources.ApplyResources(Me.GroupBox_Mem2, "GroupBox_Mem2")
        Me.GroupBox_Mem2.Name = "GroupBox_Mem2"
        Me.GroupBox_Mem2.TabStop = False
        '
        'CheckState_Next
        '
        resources.ApplyResources(Me.CheckState_Next, "CheckState_Next")
        Me.CheckState_Next.Name = "CheckState_Next"
        Me.CheckState_Next.UseVisualStyleBackColor = True
        '
        'Combo_PULSE
        '
        resources.ApplyResources(Me.Combo_PULSE, "Combo_PULSE")
        Me.Combo_PULSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_PULSE.FormattingEnabled = True
        Me.Combo_PULSE.Items.AddRange(New Object() {resources.GetString("Combo_PULSE.Items"), resources.GetString("Combo_PULSE.Items1"), resources.GetString("Combo_PULSE.Items2")})
        Me.Combo_PULSE.Name = "Combo_PULSE"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Step_Tempo
        '
        resources.ApplyResources(Me.Step_Tempo, "Step_Tempo")
        Me.Step_Tempo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Step_Tempo.Name = "Step_Tempo"
        Me.Step_Tempo.ShowUpDown = True
        '
        'CheckState_Time
        '
        resources.ApplyResources(Me.CheckState_Time, "CheckState_Time")
        Me.CheckState_Time.Name = "CheckState_Time"
        Me.CheckState_Time.UseVisualStyleBackColor = True
        '
        'Step_SetTemperatura
        '
        resources.ApplyResources(Me.Step_SetTemperatura, "Step_SetTemperatura")
        Me.Step_SetTemperatura.Maximum = New Decimal(New Integer() {190, 0, 0, 0})
        Me.Step_SetTemperatura.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.Step_SetTemperatura.Name = "Step_SetTemperatura"
        Me.Step_SetTemperatura.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'CheckState_Temp
        '
        resources.ApplyResources(Me.CheckState_Temp, "CheckState_Temp")
        Me.CheckState_Temp.Name = "CheckState_Temp"
        Me.CheckState_Temp.UseVisualStyleBackColor = True
        '
        'Step_Utensile
        '
        resources.ApplyResources(Me.Step_Utensile, "Step_Utensile")
        Me.Step_Utensile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Step_Utensile.FormattingEnabled = True
        Me.Step_Utensile.Items.AddRange(New Object() {resources.GetString("Step_Utensile.Items"), resources.GetString("Step_Utensile.Items1"), resources.GetString("Step_Utensile.Items2"), resources.GetString("Step_Utensile.Items3"), resources.GetString("Step_Utensile.Items4"), resources.GetString("Step_Utensile.Items5")})
        Me.Step_Utensile.Name = "Step_Utensile"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'ComboBox_Velocita
        '
        resources.ApplyResources(Me.ComboBox_Velocita, "ComboBox_Velocita")
        Me.ComboBox_Velocita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Velocita.FormattingEnabled = True
        Me.ComboBox_Velocita.Items.AddRange(New Object() {resources.GetString("ComboBox_Velocita.Items"), resources.GetString("ComboBox_Velocita.Items1"), resources.GetString("ComboBox_Velocita.Items2"), resources.GetString("ComboBox_Velocita.Items3"), resources.GetString("ComboBox_Velocita.Items4"), resources.GetString("ComboBox_Velocita.Items5"), resources.GetString("ComboBox_Velocita.Items6"), resources.GetString("ComboBox_Velocita.Items7"), resources.GetString("ComboBox_Velocita.Items8"), resources.GetString("ComboBox_Velocita.Items9"), resources.GetString("ComboBox_Velocita.Items10"), resources.GetString("ComboBox_Velocita.Items11"), resources.GetString("ComboBox_Velocita.Items12")})
        Me.ComboBox_Velocita.Name = "ComboBox_Velocita"
        '
        'lbl_HeaderRicetta
        '
        resources.ApplyResources(Me.lbl_HeaderRicetta, "lbl_HeaderRicetta")
        Me.lbl_HeaderRicetta.BackColor = System.Drawing.Color.Black
        Me.lbl_HeaderRicetta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lbl_HeaderRicetta.Name = "lbl_HeaderRicetta"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'CheckState_WaitTemp
        '
        resources.ApplyResources(Me.CheckState_WaitTemp, "CheckState_WaitTemp")
        Me.CheckState_WaitTemp.Name = "CheckState_WaitTemp"
        Me.CheckState_WaitTemp.UseVisualStyleBackColor = True
        '
        'GroupBox_Mem3
        '
        Me.GroupBox_Mem3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox_Mem3.Controls.Add(Me.Combobox_Step_Quantita)
        Me.GroupBox_Mem3.Controls.Add(Me.Label7)
        Me.GroupBox_Mem3.Controls.Add(Me.Step_Quantita)
        Me.GroupBox_Mem3.Controls.Add(Me.Label11)
        Me.GroupBox_Mem3.Controls.Add(Me.Step_Ingrediente)
        Me.GroupBox_Mem3.Controls.Add(Me.lbl_HeaderIngrediente)
        Me.GroupBox_Mem3.Controls.Add(Me.Label15)
        resources.ApplyResources(Me.GroupBox_Mem3, "GroupBox_Mem3")
        Me.GroupBox_Mem3.Name = "GroupBox_Mem3"
        Me.GroupBox_Mem3.TabStop = False
        '
        'Combobox_Step_Quantita
        '
        resources.ApplyResources(Me.Combobox_Step_Quantita, "Combobox_Step_Quantita")
        Me.Combobox_Step_Quantita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combobox_Step_Quantita.FormattingEnabled = True
        Me.Combobox_Step_Quantita.Items.AddRange(New Object() {resources.GetString("Combobox_Step_Quantita.Items"), resources.GetString("Combobox_Step_Quantita.Items1"), resources.GetString("Combobox_Step_Quantita.Items2"), resources.GetString("Combobox_Step_Quantita.Items3")})
        Me.Combobox_Step_Quantita.Name = "Combobox_Step_Quantita"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Step_Quantita
        '
        resources.ApplyResources(Me.Step_Quantita, "Step_Quantita")
        Me.Step_Quantita.Maximum = New Decimal(New Integer() {1999, 0, 0, 0})
        Me.Step_Quantita.Name = "Step_Quantita"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Step_Ingrediente
        '
        resources.ApplyResources(Me.Step_Ingrediente, "Step_Ingrediente")
        Me.Step_Ingrediente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.Step_Ingrediente.FormattingEnabled = True
        Me.Step_Ingrediente.Name = "Step_Ingrediente"
        '
        'lbl_HeaderIngrediente
        '
        resources.ApplyResources(Me.lbl_HeaderIngrediente, "lbl_HeaderIngrediente")
        Me.lbl_HeaderIngrediente.BackColor = System.Drawing.Color.Black
        Me.lbl_HeaderIngrediente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lbl_HeaderIngrediente.Name = "lbl_HeaderIngrediente"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'GroupBox_Mem4
        '
        Me.GroupBox_Mem4.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox_Mem4.Controls.Add(Me.lbl_NameNewOP)
        Me.GroupBox_Mem4.Controls.Add(Me.btn_EndMemorizza)
        Me.GroupBox_Mem4.Controls.Add(Me.btn_NewIngrediente)
        Me.GroupBox_Mem4.Controls.Add(Me.btn_NewStep)
        resources.ApplyResources(Me.GroupBox_Mem4, "GroupBox_Mem4")
        Me.GroupBox_Mem4.Name = "GroupBox_Mem4"
        Me.GroupBox_Mem4.TabStop = False
        '
        'lbl_NameNewOP
        '
        resources.ApplyResources(Me.lbl_NameNewOP, "lbl_NameNewOP")
        Me.lbl_NameNewOP.BackColor = System.Drawing.Color.Black
        Me.lbl_NameNewOP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lbl_NameNewOP.Name = "lbl_NameNewOP"
        '
        'btn_EndMemorizza
        '
        resources.ApplyResources(Me.btn_EndMemorizza, "btn_EndMemorizza")
        Me.btn_EndMemorizza.Name = "btn_EndMemorizza"
        Me.btn_EndMemorizza.UseVisualStyleBackColor = True
        '
        'btn_NewIngrediente
        '
        resources.ApplyResources(Me.btn_NewIngrediente, "btn_NewIngrediente")
        Me.btn_NewIngrediente.Name = "btn_NewIngrediente"
        Me.btn_NewIngrediente.UseVisualStyleBackColor = True
        '
        'btn_NewStep
        '
        resources.ApplyResources(Me.btn_NewStep, "btn_NewStep")
        Me.btn_NewStep.Name = "btn_NewStep"
        Me.btn_NewStep.UseVisualStyleBackColor = True
        '
        'GroupBox_Canc1
        '
        Me.GroupBox_Canc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox_Canc1.Controls.Add(Me.CheckedListBox1)
        Me.GroupBox_Canc1.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.GroupBox_Canc1, "GroupBox_Canc1")
        Me.GroupBox_Canc1.Name = "GroupBox_Canc1"
        Me.GroupBox_Canc1.TabStop = False
        '
        'CheckedListBox1
        '
        resources.ApplyResources(Me.CheckedListBox1, "CheckedListBox1")
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label14.Name = "Label14"
        '
        'GroupBox_Modify1
        '
        Me.GroupBox_Modify1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox_Modify1.Controls.Add(Me.ListBox1)
        Me.GroupBox_Modify1.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.GroupBox_Modify1, "GroupBox_Modify1")
        Me.GroupBox_Modify1.Name = "GroupBox_Modify1"
        Me.GroupBox_Modify1.TabStop = False
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label12.Name = "Label12"
        '
        'GroupBox_Modify2
        '
        Me.GroupBox_Modify2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox_Modify2.Controls.Add(Me.ListSelMod)
        Me.GroupBox_Modify2.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.GroupBox_Modify2, "GroupBox_Modify2")
        Me.GroupBox_Modify2.Name = "GroupBox_Modify2"
        Me.GroupBox_Modify2.TabStop = False
        '
        'ListSelMod
        '
        resources.ApplyResources(Me.ListSelMod, "ListSelMod")
        Me.ListSelMod.FormattingEnabled = True
        Me.ListSelMod.Items.AddRange(New Object() {resources.GetString("ListSelMod.Items"), resources.GetString("ListSelMod.Items1"), resources.GetString("ListSelMod.Items2"), resources.GetString("ListSelMod.Items3"), resources.GetString("ListSelMod.Items4"), resources.GetString("ListSelMod.Items5"), resources.GetString("ListSelMod.Items6")})
        Me.ListSelMod.Name = "ListSelMod"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Resources.settings_2_48x48
        resources.ApplyResources(Me.PictureBox13, "PictureBox13")
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Resources.Help_and_Support
        resources.ApplyResources(Me.PictureBox12, "PictureBox12")
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.Welmenex_Piccolo
        resources.ApplyResources(Me.PictureBox9, "PictureBox9")
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.TabStop = False
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.GroupBox_Principale)
        Me.Controls.Add(Me.GroupBox_Mem1)
        Me.Controls.Add(Me.GroupBox_Mem3)
        Me.Controls.Add(Me.GroupBox_Modify2)
        Me.Controls.Add(Me.GroupBox_Modify1)
        Me.Controls.Add(Me.GroupBox_Mem4)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.GroupBox_Mem2)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.TastiBox)
        Me.Controls.Add(Me.GroupBox_Canc1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.GroupBox_Principale.ResumeLayout(False)
        Me.TastiBox.ResumeLayout(False)
        Me.TastiBox.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Mem1.ResumeLayout(False)
        Me.GroupBox_Mem1.PerformLayout()
        Me.GroupBox_Mem2.ResumeLayout(False)
        Me.GroupBox_Mem2.PerformLayout()
        CType(Me.Step_SetTemperatura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Mem3.ResumeLayout(False)
        Me.GroupBox_Mem3.PerformLayout()
        CType(Me.Step_Quantita, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Mem4.ResumeLayout(False)
        Me.GroupBox_Canc1.ResumeLayout(False)
        Me.GroupBox_Modify1.ResumeLayout(False)
        Me.GroupBox_Modify2.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Memorizza As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Principale As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Cancella As System.Windows.Forms.Button
    Friend WithEvents btn_Modifica As System.Windows.Forms.Button
    Friend WithEvents TastiBox As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox_Mem1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header_TitoloRicetta As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Mem2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_Velocita As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_HeaderRicetta As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Step_Tempo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Step_Utensile As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Step_SetTemperatura As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox_Mem3 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_HeaderIngrediente As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Step_Quantita As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckState_Temp As System.Windows.Forms.CheckBox
    Friend WithEvents CheckState_Time As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_Mem4 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_NameNewOP As System.Windows.Forms.Label
    Friend WithEvents btn_EndMemorizza As System.Windows.Forms.Button
    Friend WithEvents btn_NewIngrediente As System.Windows.Forms.Button
    Friend WithEvents btn_NewStep As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckState_WaitTemp As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Combobox_Step_Quantita As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Canc1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Combo_PULSE As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Modify1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox_Modify2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListSelMod As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Step_Ingrediente As System.Windows.Forms.ComboBox
    Friend WithEvents CheckState_Next As System.Windows.Forms.CheckBox
End Class
