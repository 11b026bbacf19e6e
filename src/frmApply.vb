''' <summary>
''' Declares the frmApply form class, with no members or handlers of its own.
''' </summary>
Public Class frmApply

End Class
