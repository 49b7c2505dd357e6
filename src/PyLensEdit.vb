' Switched off: LensGenMain shows its 'Edit Model' button only when BoolEditing is True, and it is False.
Public Class PyLensEdit
    Inherits System.Windows.Forms.Form
End Class
