''' <summary>
''' Declares the FrmMsgBox form class, whose body here is empty.
''' </summary>
Public Class FrmMsgBox

End Class
