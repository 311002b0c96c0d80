'Connection diagrams for the VALNOTRA210(X)/310(X) head transmitters: same inputs and output as the VALNOTRA315.
Public Class VALNOTRA310ConnectionWizard
    Inherits VALNOTRA315VALNOTRA1615ConnectionWizard
End Class
