''' <summary>
''' Declares class frmvaluta with an empty body.
''' </summary>
Public Class frmvaluta

End Class
