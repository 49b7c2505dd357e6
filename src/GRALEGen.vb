' Switched off: LensGenMain shows its radio button only when BoolGRALE is True, and it is False.
Public Class GRALEGen
    Inherits System.Windows.Forms.Form
End Class
