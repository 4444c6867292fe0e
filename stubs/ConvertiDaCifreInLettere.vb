' Replacement for LibreriaMatematica.ConvertiDaCifreInLettere, an outside library that can't be
' had: the Italian words of a whole number, as the pupil reads them.
Namespace LibreriaMatematica
    Public Class ConvertiDaCifreInLettere

        Public Enum EnumFormatoNumeroInLettere
            SoloNumero = 1
        End Enum

        Private Shared ReadOnly Unita() As String = {"zero", "uno", "due", "tre", "quattro", "cinque", "sei", "sette", "otto", "nove",
            "dieci", "undici", "dodici", "tredici", "quattordici", "quindici", "sedici", "diciassette", "diciotto", "diciannove"}
        Private Shared ReadOnly Decine() As String = {"", "", "venti", "trenta", "quaranta", "cinquanta", "sessanta", "settanta", "ottanta", "novanta"}

        ''' <summary>
        ''' For example 28 gives "ventotto", 123 "centoventitré" and 2001 "duemilauno".
        ''' </summary>
        Public Shared Function NumeroInLettere(ByVal Numero As Integer, ByVal Formato As EnumFormatoNumeroInLettere) As String
            If Numero < 20 Then Return Unita(Numero)
            If Numero < 100 Then
                Dim Resto As Integer = Numero Mod 10
                Dim Decina As String = Decine(Numero \ 10)
                If Resto = 0 Then Return Decina
                ' The tens drop their last vowel before "uno" and "otto": ventuno, ventotto.
                If Resto = 1 Or Resto = 8 Then Decina = Decina.Substring(0, Decina.Length - 1)
                Return Decina & If(Resto = 3, "tré", Unita(Resto))
            End If
            If Numero < 1000 Then
                Dim Centinaia As String = If(Numero \ 100 = 1, "", Unita(Numero \ 100)) & "cento"
                If Numero Mod 100 = 0 Then Return Centinaia
                Dim Resto As String = NumeroInLettere(Numero Mod 100, Formato)
                ' "cento" drops its last vowel before "ottanta": centottanta.
                If Resto.StartsWith("ottant") Then Centinaia = Centinaia.Substring(0, Centinaia.Length - 1)
                Return Centinaia & Resto
            End If
            Dim Migliaia As String = If(Numero \ 1000 = 1, "mille", NumeroInLettere(Numero \ 1000, Formato) & "mila")
            If Numero Mod 1000 = 0 Then Return Migliaia
            Return Migliaia & NumeroInLettere(Numero Mod 1000, Formato)
        End Function
    End Class
End Namespace
