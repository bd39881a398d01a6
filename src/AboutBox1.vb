''' <summary>
''' Fills the about dialog on load with the application title and its version prefixed by "Rel".
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Application.Info.Title
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "Rel " & My.Application.Info.Version.ToString

    End Sub

End Class
