Module Funzioni_Grafice

    ''' <summary>
    ''' Resets the bar to a 0 to 100 range before showing, so callers set Value as a percentage.
    ''' </summary>
    Public Sub AvvioFormAttesa()


        frmWork.ProgressBar1.Value = 0
        frmWork.ProgressBar1.Minimum = 0
        frmWork.ProgressBar1.Maximum = 100

        frmWork.Show()
        frmWork.Select()

        'Call inseriamo un piccolo gap per visualizzare il form
        Application.DoEvents()

    End Sub

    Public Sub ChiudiFormAttesa()

        'chiude il form di attesa operazioni a video
        frmWork.Close()
        'Call inseriamo un piccolo gap per visualizzare il Form
        Application.DoEvents()

    End Sub
End Module
