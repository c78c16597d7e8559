''' <summary>
''' Asked once at start-up: OK turns CSV output on, Cancel leaves it off.
''' </summary>
Public Class Dialog2

End Class
