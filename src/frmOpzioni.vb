''' <summary>
''' Options dialog of the settings icon. The list rows match the rows of Array_TabellaLingue;
''' Form1 applies the language with ChangeLanguage once the dialog closes.
''' </summary>
Public Class frmOpzioni

    Private Sub frmOpzioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Combo_Lingua.SelectedIndex = LinguaSelezionata
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click

        LinguaSelezionata = Combo_Lingua.SelectedIndex
        Salvataggio_ConfigurazioneSoftware()
        Me.Close()

    End Sub

End Class
