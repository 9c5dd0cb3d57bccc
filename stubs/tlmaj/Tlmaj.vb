' Stand-in for tlmaj.exe, the suite's updater, whose code is not here: the main program starts it
' at its start and ends when it is missing. This one does nothing and exits at once.
Module Tlmaj
    Sub Main()
    End Sub
End Module
