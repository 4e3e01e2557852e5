' Stand-in for the maker's tsl5 library (not to be had): bank account check digits (tsl5.Bancos.Genericas).
Imports System.Globalization

Namespace tsl5.Bancos

    Public NotInheritable Class Genericas

        ''' <summary>The whole IBAN (ISO 13616): country, the two mod-97 check digits, then entity, office, DC and account.</summary>
        Public Shared Function CalcularIBAN(Pais As String, Entidad As String, Oficina As String, DC As String, Cuenta As String) As String
            Dim bban = Entidad & Oficina & DC & Cuenta
            Return Pais & (98 - Modulo97(bban & Pais & "00")).ToString("00") & bban
        End Function

        ''' <summary>The two check digits of a Spanish account (CCC): one over "00"+entity+office, one over the 10-digit account.</summary>
        Public Shared Function CalcularDigitoControlBancario(Entidad As Integer, Oficina As Integer, Cuenta As Double) As String
            Return DigitoCCC("00" & Entidad.ToString("0000") & Oficina.ToString("0000")) & DigitoCCC(Cuenta.ToString("0000000000", CultureInfo.InvariantCulture))
        End Function

        Private Shared Function DigitoCCC(Cifras As String) As Integer
            Dim pesos = {1, 2, 4, 8, 5, 10, 9, 7, 3, 6}, suma = 0
            For i = 0 To 9
                suma += (AscW(Cifras(i)) - 48) * pesos(i)
            Next
            Dim d = 11 - suma Mod 11
            Return If(d = 11, 0, If(d = 10, 1, d))
        End Function

        ''' <summary>ISO 7064 mod 97 of an alphanumeric string, letters counting A=10 ... Z=35.</summary>
        Friend Shared Function Modulo97(Texto As String) As Integer
            Dim resto = 0
            For Each c In Texto.ToUpper
                Dim v = If(Char.IsDigit(c), AscW(c) - 48, AscW(c) - 55)
                resto = (resto * If(v > 9, 100, 10) + v) Mod 97
            Next
            Return resto
        End Function

    End Class

End Namespace
