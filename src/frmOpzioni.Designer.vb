<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioni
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Combo_Lingua = New System.Windows.Forms.ComboBox()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Annulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Combo_Lingua
        '
        Me.Combo_Lingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Lingua.FormattingEnabled = True
        Me.Combo_Lingua.Items.AddRange(New Object() {"Italiano", "English", "Français", "Deutsch", "Nederlands", "Norsk", "Español", "Türkçe", "Português"})
        Me.Combo_Lingua.Location = New System.Drawing.Point(12, 12)
        Me.Combo_Lingua.Name = "Combo_Lingua"
        Me.Combo_Lingua.Size = New System.Drawing.Size(219, 21)
        Me.Combo_Lingua.TabIndex = 0
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(75, 48)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(75, 28)
        Me.btn_OK.TabIndex = 1
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_Annulla
        '
        Me.btn_Annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Annulla.Location = New System.Drawing.Point(156, 48)
        Me.btn_Annulla.Name = "btn_Annulla"
        Me.btn_Annulla.Size = New System.Drawing.Size(75, 28)
        Me.btn_Annulla.TabIndex = 2
        Me.btn_Annulla.Text = "Annulla"
        Me.btn_Annulla.UseVisualStyleBackColor = True
        '
        'frmOpzioni
        '
        Me.AcceptButton = Me.btn_OK
        Me.CancelButton = Me.btn_Annulla
        Me.ClientSize = New System.Drawing.Size(243, 88)
        Me.Controls.Add(Me.btn_Annulla)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.Combo_Lingua)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpzioni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opzioni"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Combo_Lingua As System.Windows.Forms.ComboBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Annulla As System.Windows.Forms.Button
End Class
