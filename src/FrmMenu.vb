Public Class FrmMenu

    ''' <summary>
    ''' Set to 1 while a detail form is opened to view an answered request; the detail form
    ''' reads it on load and puts it back to 0.
    ''' </summary>
    Public _VERRESP As Integer

End Class
