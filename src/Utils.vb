''' <summary>
''' Checks a CPF string by recomputing its two trailing check digits from weighted sums of the
''' earlier digits; it also declares a numbered menu enumeration.
''' </summary>
Public Class Utils

    Enum IndexMenu
        PlanejamentoOrcamentario = 1
        ExecucaoOrcamentaria = 2
        PrestacaoDeContas = 3
        ResponsabilidadeFiscal = 4
        ParecerPrevioTribunalContas = 5
        AtosOficiais = 6
        GestaoPessoal = 7
        LicitacaoContratos = 8
        eSic = 9
        Diversos = 13
    End Enum

    Public Shared Function ValidaCPF(ByVal CPF As String) As Boolean
        Dim aTabela As String() = New String() {"00000000000", "11111111111", "22222222222", "33333333333", "44444444444", "55555555555",
                "66666666666", "77777777777", "88888888888", "99999999999"}
        Dim Soma As Integer
        Dim Resto As Integer
        Dim Contador As Integer
        Dim Contador2 As Integer
        CPF = CPF.Trim
        For Contador = 0 To aTabela.Length - 1
            ' Any trimmed string not exactly 11 characters fails on the first pass, as does any
            ' string of one repeated digit.
            If CPF.Length <> 11 Or aTabela(Contador).Equals(CPF) Then
                Return False
            End If
        Next
        For Contador2 = 0 To 1
            Soma = 0
            ' First pass weights digits 0–8 by 10 down to 2; second pass weights digits 0–9 by 11
            ' down to 2.
            For Contador = 0 To 8 + Contador2
                Soma = CInt(Soma + Val(CPF.Substring(Contador, 1)) * (10 + Contador2 - Contador))
            Next
            ' This is 11 minus Soma mod 11; for example, Soma 100 leaves 1, giving 10, which the
            ' next line turns into 0.
            Resto = CInt(11 - (Soma - Int(Soma / 11) * 11))
            If Resto = 10 Or Resto = 11 Then Resto = 0
            If Resto <> Val(CPF.Substring(9 + Contador2, 1)) Then
                Return False
            End If
        Next
        Return True

    End Function

End Class
