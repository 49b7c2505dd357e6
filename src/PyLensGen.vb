' Switched off: LensGenMain shows its radio button only when BoolPyLens is True, and it is False.
Public Class PyLensGen
    Inherits System.Windows.Forms.Form
End Class
