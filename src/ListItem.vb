''' <summary>
''' An entry of the searched folder as AddToList reads it: its full path, its name and whether it
''' is a file.
''' </summary>
Public Class ListItem

    Public Property ID As String

    Public Property Name As String

    Public Property IsFile As Boolean

End Class
