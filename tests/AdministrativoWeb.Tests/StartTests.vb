Imports System.Reflection

Public Class StartTests

    <Fact>
    Public Sub ValidaCPF_AcceptsValidAndRefusesWrongCheckDigitOrRepeatedDigits()
        ' Eleven equal digits also satisfy the check-digit arithmetic, so refusing them needs a
        ' separate rule; the second case changes only the last check digit.
        Assert.True(Utils.ValidaCPF("52998224725"))
        Assert.False(Utils.ValidaCPF("52998224726"))
        Assert.False(Utils.ValidaCPF("11111111111"))
    End Sub

    <Fact>
    Public Sub Trata_Versao_KeepsTheOrderOfVersionsWhosePartsDifferInLength()
        Assert.True(CDec(systabelas.Trata_Versao("2.0.0.0")) > CDec(systabelas.Trata_Versao("1.10.0.0")))
        Assert.True(CDec(systabelas.Trata_Versao("1.0.1.0")) > CDec(systabelas.Trata_Versao("1.0.0.10")))
    End Sub

    <Fact>
    Public Sub Start_MainFormIsFrmLogin_WhichOpensWebSettingsWhenNoneAreSaved()
        Ui.Run(Sub()
                   Ui.Reset()
                   Try
                       ' DeleteSetting throws ArgumentException when the section is absent, so
                       ' either way the test starts with no saved settings.
                       DeleteSetting("BWAdm_Web")
                   Catch ex As ArgumentException
                   End Try
                   Dim app As New AdministrativoWeb.My.MyApplication()
                   ' OnCreateMainForm and MainForm are not public, so reflection runs only the
                   ' main-form step of startup.
                   app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
                   Dim main As Form = app.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
                   Assert.IsType(Of FrmLogin)(main)
                   main.Show()
                   Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of FrmConfiguracaoWeb)().Any(Function(f) f.Visible)))
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub
End Class
