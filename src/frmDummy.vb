''' <summary>
''' Declares the frmDummy class; its body defines no members or event handlers.
''' </summary>
Public Class frmDummy

End Class
