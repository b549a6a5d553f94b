Imports System.IO

''' <summary>
''' The test assembly run as a program of its own, for the restart test: the program's own start
''' (My.MyApplication) with no saved settings opens FrmConfiguracaoWeb, which is filled and saved
''' as a user would, and the restart is answered Yes. The process that the restart starts again
''' (with the same arguments) only records that it started.
''' </summary>
Public Module Reinicio
    Public Sub Main(ByVal args() As String)
        Dim marca As String = args(0)
        If File.Exists(marca) Then
            File.AppendAllText(marca, "reiniciado")
            Return
        End If
        File.WriteAllText(marca, "")
        Dim salvo As Boolean = False
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, AddressOf Ui.AnswerDialogs
        AddHandler timer.Tick, Sub()
                                   Dim cfg = Application.OpenForms.OfType(Of FrmConfiguracaoWeb)().FirstOrDefault(Function(f) f.Visible)
                                   If salvo OrElse cfg Is Nothing Then Return
                                   salvo = True
                                   ' Outside this tick, so that the timer answers the boxes that Salvar opens.
                                   cfg.BeginInvoke(New MethodInvoker(Sub()
                                                                         cfg.BtAlterar.PerformClick()
                                                                         Preencher(cfg)
                                                                         cfg.BtSalvar.PerformClick()
                                                                     End Sub))
                               End Sub
        timer.Start()
        Call New AdministrativoWeb.My.MyApplication().Run(args)
    End Sub
End Module
