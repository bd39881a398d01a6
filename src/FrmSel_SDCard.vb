''' <summary>
''' Opened by SD_card_TabellaDrive_Removibili when more than one card is present. The caller has
''' cleared Drive_Card_Select and Conferma_SDCard; only OK with a card selected sets them.
''' </summary>
Public Class FrmSel_SDCard

    Private Sub FrmSel_SDCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Both lists are filled in the same order, so index i names the same drive in each.
        ListBox1.Items.Clear()
        For i = 1 To Array_DriveRemovibili.Count
            ListBox1.Items.Add(CStr(Array_DriveRemovibili(i - 1)) & " - " & CStr(Array_DriveRemovibili_Nomi(i - 1)))
        Next
        ListBox1.SelectedIndex = 0

    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click, ListBox1.DoubleClick

        If ListBox1.SelectedIndex >= 0 Then
            Drive_Card_Select = CStr(Array_DriveRemovibili(ListBox1.SelectedIndex))
            Conferma_SDCard = True
            Me.Close()
        End If

    End Sub

End Class
