''' <summary>
''' The Pallet edit screen. Pallet items are not edited, and only CloseAllFormsPallet uses it.
''' </summary>
Public Class frmEditPallet
    Inherits System.Windows.Forms.Form
End Class
