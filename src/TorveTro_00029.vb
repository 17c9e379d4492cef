''' <summary>
''' Gruppenvergleich: tells about the group comparison. Opened from the status bar link and
''' closed with its button.
''' </summary>
Public Class TorveTro_00029
End Class
