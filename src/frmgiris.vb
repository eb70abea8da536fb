''' <summary>
''' The form that frmplates' Çıkış closes after the main window. Nothing in the program says more
''' of it, so it is a plain form.
''' </summary>
Public Class frmgiris
    Inherits System.Windows.Forms.Form
End Class
