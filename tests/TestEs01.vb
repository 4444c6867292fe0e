Imports System.Text.RegularExpressions

''' <summary>
''' Drives FormEs01 as the menu opens it, through its default instance, and checks the answer flow,
''' the saved PDF, the spoken question, the problem text built from given random values, and the
''' effect of the letter-case setting. Each test ends by clicking Esci or closing the screen, so the
''' next one gets a fresh default instance. Shared values changed through reflection or settings are
''' put back in Finally blocks. Tests run one at a time because they share these instances.
''' </summary>
Public Class TestEs01

    <Fact>
    Public Sub UnaRispostaVieneContataEUnaLetteraRifiutata()
        Dim Schermo As in_aula.FormEs01 = in_aula.My.MyProject.Forms.FormEs01
        ' Apri waits until the question label has text, so the first problem is built before any
        ' answer is typed.
        Apri(Function(m) m.ButtonEs01, Schermo.LabelConsegna)
        Dim Casella As TextBox = Schermo.TextBoxNumero
        Dim Conta = Schermo.CtrlEsattiErratiOrizzontale1
        Dim Domanda As String = Schermo.LabelConsegna.Text

        ' Neither an empty Enter nor a letter may count. The box's key filter marks "a" as
        ' handled, so Rispondi never appends it and the box stays empty.
        Rispondi(Casella, "")
        Rispondi(Casella, "a")
        Assert.Equal("", Casella.Text)
        Assert.Equal(0, Conta.QuantiErrati)

        ' One more than the right number is always wrong, so this counts one error. The box stays
        ' editable and Avanti stays off, so the pupil can try again.
        Rispondi(Casella, (Schermo.NumeroEsatto + 1).ToString)
        Assert.Equal(1, Conta.QuantiErrati)
        Assert.False(Casella.ReadOnly)
        Assert.False(Schermo.PulsanteAvanti.Enabled)

        ' Rispondi appends to the box, so the wrong digits are cleared first.
        Casella.Text = ""
        Rispondi(Casella, Schermo.NumeroEsatto.ToString)
        ' Enter again on the read-only box: the answer is not counted twice.
        Rispondi(Casella, "")
        Assert.Equal(1, Conta.QuantiEsatti)
        Assert.True(Casella.ReadOnly)
        Assert.True(Schermo.PulsanteAvanti.Enabled)
        ' A solved question keeps its text and shows the answer after two more spaces.
        Assert.Equal(Domanda & "  " & Schermo.NumeroEsatto, Schermo.LabelConsegna.Text)
        Schermo.mnuEsci.PerformClick()
    End Sub

    <Fact>
    Public Sub SalvaPDFScriveGliEserciziCompletati()
        Dim Schermo As in_aula.FormEs01 = in_aula.My.MyProject.Forms.FormEs01
        Apri(Function(m) m.ButtonEs01, Schermo.LabelConsegna)
        Dim Sbagliato As String = (Schermo.NumeroEsatto + 1).ToString
        ' One wrong answer, then one right one, so the file must show both counts as 1 and list
        ' the wrong value after "Errori:".
        Rispondi(Schermo.TextBoxNumero, Sbagliato)
        Schermo.TextBoxNumero.Text = ""
        Rispondi(Schermo.TextBoxNumero, Schermo.NumeroEsatto.ToString)
        Dim Risolto As String = Schermo.LabelConsegna.Text

        Dim Testo As String = SalvaPdf(Schermo, "In aula.pdf")

        ' The file opens with the date, the title and the tally, in that order, with single spaces
        ' between them after Compatta.
        Assert.StartsWith(Today.ToShortDateString & " In aula Esatti: 1 Errati: 1 ", Testo)
        Assert.Contains(Compatta(Risolto) & " Errori: " & Sbagliato & " Tempo: ", Testo)
        Schermo.mnuEsci.PerformClick()
    End Sub

    <Fact>
    Public Sub ParlaLeggeLaDomandaMostrata()
        Dim Schermo As in_aula.FormEs01 = in_aula.My.MyProject.Forms.FormEs01
        Apri(Function(m) m.ButtonEs01, Schermo.LabelConsegna)
        Dim Uscita As New IO.StringWriter
        Dim Console0 As IO.TextWriter = Console.Out
        ' The SpeechSynthesizer this program builds against writes each text to standard output,
        ' so the spoken text is caught there and the console is given back even if the click
        ' throws.
        Console.SetOut(Uscita)
        Try
            Schermo.ButtonParla.PerformClick()
        Finally
            Console.SetOut(Console0)
        End Try
        ' Each reading is written as "Lettura [voice, velocità rate]: " followed by the text, so
        ' the tail of the output must be the label's text exactly.
        Assert.EndsWith(": " & Schermo.LabelConsegna.Text & Environment.NewLine, Uscita.ToString)
        Schermo.mnuEsci.PerformClick()
    End Sub

    <Fact>
    Public Sub IlTestoDelProblemaEIlRisultatoConcordano()
        Dim Schermo As in_aula.FormEs01 = in_aula.My.MyProject.Forms.FormEs01
        ' MioRandom is a shared field of ModuloProblemi1, so swapping it changes the numbers for
        ' every caller until the Finally block puts a fresh Random back.
        Dim Sorte As Reflection.FieldInfo = Campo(GetType(in_aula.ModuloProblemi1), "MioRandom")
        Try
            ' Four desks, three more chairs, Scelta 0: the difference is asked.
            Sorte.SetValue(Nothing, New Copione(4, 3, 0))
            ' CreaProblema1 writes into the default FormEs01, so the question and NumeroEsatto are
            ' read there without opening the screen.
            in_aula.ModuloProblemi1.CreaProblema1()
            ' Four desks and three more chairs give 4 + 3 = 7 chairs, written in words, and the
            ' difference asked is 3.
            Assert.Equal("Ci sono quattro banchi e sette sedie. Quante sono le sedie in più rispetto ai banchi? ", Schermo.LabelConsegna.Text)
            Assert.Equal(3, Schermo.NumeroEsatto)
            ' Scelta 6: the larger group is asked.
            Sorte.SetValue(Nothing, New Copione(4, 3, 6))
            in_aula.ModuloProblemi1.CreaProblema1()
            Assert.Equal("Ci sono quattro banchi. Le sedie sono tre in più rispetto ai banchi. Quante sono le sedie? ", Schermo.LabelConsegna.Text)
            Assert.Equal(7, Schermo.NumeroEsatto)
        Finally
            Sorte.SetValue(Nothing, New Random)
            Schermo.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MaiuscoloECorsivoSeguonoLImpostazione()
        Dim Schermo As in_aula.FormEs01 = in_aula.My.MyProject.Forms.FormEs01
        Try
            ' 1, maiuscolo: the title and the solved question are written in upper case.
            in_aula.My.Settings.MinuscoloMaiuscoloCorsivo = 1
            Apri(Function(m) m.ButtonEs01, Schermo.LabelConsegna)
            Rispondi(Schermo.TextBoxNumero, Schermo.NumeroEsatto.ToString)
            Dim Risolto As String = Compatta(Schermo.LabelConsegna.Text.ToUpper)
            ' In upper case the title becomes "IN AULA", and so does the file name, and the solved
            ' question is compared in upper case.
            Assert.StartsWith(Today.ToShortDateString & " IN AULA Esatti: 1 Errati: 0 " & Risolto & " Tempo: ", SalvaPdf(Schermo, "IN AULA.pdf"))
            Schermo.mnuEsci.PerformClick()

            ' 2, corsivo: the question is set in italics.
            in_aula.My.Settings.MinuscoloMaiuscoloCorsivo = 2
            ' Esci disposed the previous screen, so the default instance is read again to get the
            ' new form that Apri will show.
            Schermo = in_aula.My.MyProject.Forms.FormEs01
            Apri(Function(m) m.ButtonEs01, Schermo.LabelConsegna)
            Assert.True(Schermo.LabelConsegna.Font.Italic)
            Schermo.mnuEsci.PerformClick()
        Finally
            in_aula.My.Settings.MinuscoloMaiuscoloCorsivo = 0
        End Try
    End Sub

    ''' <summary>Clicks "Salva PDF" and gives back the text of the file it wrote, which is removed.</summary>
    Private Function SalvaPdf(ByVal Schermo As in_aula.FormEs01, ByVal Nome As String) As String
        Dim File As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), Nome)
        ' Deleting first means a file left from an earlier run cannot make the test pass.
        IO.File.Delete(File)
        Schermo.SalvaPDFToolStripMenuItem.PerformClick()
        ' The file is read as code page 28591, the encoding it is written in, so accented letters
        ' such as "é" come back unchanged.
        Dim Pdf As String = IO.File.ReadAllText(File, Text.Encoding.GetEncoding(28591))
        IO.File.Delete(File)
        Dim Righe As New List(Of String)
        ' Each PDF line is a string in parentheses followed by "Tj", with \, ( and ) escaped by a
        ' backslash. The pattern takes escaped pairs or any other character up to the closing
        ' parenthesis, and Regex.Unescape removes the backslashes.
        For Each Riga As Match In Regex.Matches(Pdf, "\(((?:\\.|[^\\)])*)\) Tj")
            Righe.Add(Regex.Unescape(Riga.Groups(1).Value))
        Next
        ' Compatta folds every run of whitespace into one space, so a question wrapped over two
        ' PDF lines compares equal to the label's text.
        Return Compatta(String.Join(" ", Righe))
    End Function

    Private Function Compatta(ByVal Testo As String) As String
        Return Regex.Replace(Testo, "\s+", " ")
    End Function
End Class
