''' <summary>
''' The tray form makes one at start and keeps it in g_objSound; nothing calls a member of it.
''' </summary>
Public Class clsSound
End Class
