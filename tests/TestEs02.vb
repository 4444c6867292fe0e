''' <summary>
''' Checks FormEs02 much as the first screen is checked. Through the menu, it tests the answer flow
''' and Azzera. On a bare new form with scripted random values, it tests how each scene's question
''' and count are chosen. NumeroEsatto is private on this screen, so it is read by reflection.
''' </summary>
Public Class TestEs02

    <Fact>
    Public Sub UnaRispostaEsattaVieneContata()
        Dim Schermo As in_aula.FormEs02 = in_aula.My.MyProject.Forms.FormEs02
        Apri(Function(m) m.ButtonEs02, Schermo.LabelConsegna)
        Dim Domanda As String = Schermo.LabelConsegna.Text
        Dim Esatto As Integer = CInt(Campo(GetType(in_aula.FormEs02), "NumeroEsatto").GetValue(Schermo))

        Rispondi(Schermo.TextBoxNumero, Esatto.ToString)
        ' Enter again on the now read-only box must leave the count at 1.
        Rispondi(Schermo.TextBoxNumero, "")
        Assert.Equal(1, Schermo.CtrlEsattiErratiVerticale1.QuantiEsatti)
        Assert.True(Schermo.TextBoxNumero.ReadOnly)
        Assert.True(Schermo.PulsanteAvanti.Enabled)
        Assert.Equal(Domanda & "  " & Esatto, Schermo.LabelConsegna.Text)
        Schermo.mnuEsci.PerformClick()
    End Sub

    <Fact>
    Public Sub AzzeraRiportaIConteggiAZero()
        Dim Schermo As in_aula.FormEs02 = in_aula.My.MyProject.Forms.FormEs02
        Apri(Function(m) m.ButtonEs02, Schermo.LabelConsegna)
        Dim Esatto As Integer = CInt(Campo(GetType(in_aula.FormEs02), "NumeroEsatto").GetValue(Schermo))
        Rispondi(Schermo.TextBoxNumero, (Esatto + 1).ToString)
        Schermo.TextBoxNumero.Text = ""
        Rispondi(Schermo.TextBoxNumero, Esatto.ToString)

        ' One wrong and one right answer have made both counts 1, and Azzera must bring both back
        ' to 0.
        Schermo.mnuAzzera.PerformClick()
        Assert.Equal(0, Schermo.CtrlEsattiErratiVerticale1.QuantiEsatti)
        Assert.Equal(0, Schermo.CtrlEsattiErratiVerticale1.QuantiErrati)
        Schermo.mnuEsci.PerformClick()
    End Sub

    ''' <summary>
    ''' Scene 1 has nine children: eight seated (lower case) and one standing (upper case), three
    ''' hands raised, two open books and five closed ones. Scene 7 has three boys and three girls.
    ''' </summary>
    <Theory>
    <InlineData(1, 14, 8, "Quanti bambini sono seduti?")>
    <InlineData(1, 17, 1, "Quanti bambini sono in piedi?")>
    <InlineData(1, 8, 3, "Quanti bambini alzano la mano?")>
    <InlineData(1, 21, 2, "Quanti libri sono aperti?")>
    <InlineData(1, 22, 5, "Quanti libri sono chiusi?")>
    <InlineData(7, 7, 0, "Quante sono le femmine più dei maschi?")>
    Public Sub IConteggiSeguonoLaScena(ByVal Scena As Integer, ByVal Caso As Integer, ByVal Atteso As Integer, ByVal Domanda As String)
        ' A new form, not the default instance, is never shown, so only the problem built by
        ' CreaProblema is on it. It is disposed at the end because nothing else closes it.
        Dim Schermo As New in_aula.FormEs02
        ' MioRandom belongs to each form here. Copione hands back the scene and then the case, in
        ' the order CreaProblema asks for them. For example, scene 7 with case 7 asks how many
        ' more girls there are than boys: 3 − 3 = 0.
        Campo(GetType(in_aula.FormEs02), "MioRandom").SetValue(Schermo, New Copione(Scena, Caso, 0))
        GetType(in_aula.FormEs02).GetMethod("CreaProblema", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Schermo, Nothing)
        Assert.Equal(Domanda, Schermo.LabelConsegna.Text)
        Assert.Equal(Atteso, CInt(Campo(GetType(in_aula.FormEs02), "NumeroEsatto").GetValue(Schermo)))
        Schermo.Dispose()
    End Sub
End Class
