''' <summary>
''' The form that frmplates' Kullanıcı menu item opens (the item is hidden). Nothing in the
''' program says more of it, so it is a plain form.
''' </summary>
Public Class frmtblkullanici
    Inherits System.Windows.Forms.Form
End Class
