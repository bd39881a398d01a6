' Stand-in for the card reader: replaces System.IO.DriveInfo where no removable drive can exist
' (no FAT file system is mounted here). Being in the program's own namespace, it is found by
' DriveInfo.GetDrives() in SD_card_TabellaDrive_Removibili before System.IO's.
' The environment variable SD_CARD names one or more folders separated by ':'; each folder is
' one removable card. Without SD_CARD there is no card.

Public Class DriveInfo

    Private ReadOnly Cartella As String

    Private Sub New(ByVal Cartella As String)
        Me.Cartella = Cartella
    End Sub

    Public Shared Function GetDrives() As DriveInfo()
        Dim Elenco As String = Environment.GetEnvironmentVariable("SD_CARD")
        Dim Drives As New List(Of DriveInfo)

        If Elenco <> "" Then
            For Each Cartella As String In Elenco.Split(":"c)
                If Cartella <> "" Then Drives.Add(New DriveInfo(Cartella))
            Next
        End If

        Return Drives.ToArray()
    End Function

    Public ReadOnly Property IsReady() As Boolean
        Get
            Return IO.Directory.Exists(Cartella)
        End Get
    End Property

    Public ReadOnly Property DriveType() As IO.DriveType
        Get
            Return IO.DriveType.Removable
        End Get
    End Property

    ' Ends in a separator, as "E:\" does, so that Name & "USER\USER.XML" is a path on the card.
    Public ReadOnly Property Name() As String
        Get
            Return IO.Path.GetFullPath(Cartella).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        End Get
    End Property

    Public ReadOnly Property VolumeLabel() As String
        Get
            Return IO.Path.GetFileName(IO.Path.GetFullPath(Cartella).TrimEnd(IO.Path.DirectorySeparatorChar))
        End Get
    End Property

End Class
