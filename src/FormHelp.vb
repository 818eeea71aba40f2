''' <summary>
''' A form class that declares no members of its own here.
''' </summary>
Public Class FormHelp

End Class
