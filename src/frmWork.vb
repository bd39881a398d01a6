''' <summary>
''' Wait window shown by AvvioFormAttesa and closed by ChiudiFormAttesa while the card is read or
''' written; the card routines move ProgressBar1.
''' </summary>
Public Class frmWork

End Class
