'Connection diagrams for the VALNOTRA320(X) head transmitters: same inputs and output as the VALNOTRA315.
Public Class VALNOTRA320ConnectionWizard
    Inherits VALNOTRA315VALNOTRA1615ConnectionWizard
End Class
