' Runs a series of randomly chosen exercises in which a number is typed as the answer, and keeps a
' record of each one for a printable sheet. Once the form is shown, a one-shot start timer creates
' the first exercise. Each exercise picks a problem case, resets the tick counter and waits for
' digits followed by Enter. A match with NumeroEsatto stops Timer1, appends the answer to the
' instruction and files a completed row, while a miss adds the attempt to the current row. Avanti,
' enabled only after a correct answer, starts the next exercise, and the menu writes the rows to
' an OpenOffice document or a PDF.
Imports LibBririvex

Public Class FormEs01

    ''' <summary>
    ''' Print archive with 101 rows of 3 columns: column 0 holds the instruction with its answer,
    ''' column 1 the wrong attempts and column 2 the formatted time.
    ''' </summary>
    Dim ArchivioPerStampa(100, 2) As String
    ''' <summary>
    ''' Count of finished exercises, which is also the row index of the exercise in progress.
    ''' </summary>
    Dim QuantiEserciziCompletati As Integer = 0
    Dim MioRandom As New Random()
    ''' <summary>
    ''' Timer1 ticks since the current exercise was generated.
    ''' </summary>
    Dim Tempo As Integer = 0
    Dim CasoProblema As Integer = 0
    Dim VecchioCasoProblema As Integer = 0
    ''' <summary>
    ''' Value the typed answer must equal; this class reads it but never assigns it.
    ''' </summary>
    Public NumeroEsatto As Integer = 0

    Private Sub mnuEsci_Click(sender As Object, e As EventArgs) Handles mnuEsci.Click
        FormVoce.InterrompiLettura()
        FormMenu.Show()
        Me.Close()
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Randomize()
        ' Clears the counter, then sets the reinforcement images and shows the speak button only
        ' when speech synthesis is enabled in the settings.
        ModuloBase.ImpostaForm(Me)
        CtrlEsattiErratiOrizzontale1.Azzera()
        Call ImpostaImmaginiRinforzo()
        ButtonParla.Visible = My.Settings.UtilizzaSintesiVocale
        LabelConsegna.Font = ModuloBase.CreaFont(CInt(LabelConsegna.Font.Size))
    End Sub

    Private Sub GeneraEsercizio()
        TextBoxNumero.Text = ""
        ' Undoes the read-only state that RispostaEsatta sets, because KeyUp ignores input while
        ' the box is read-only.
        TextBoxNumero.ReadOnly = False
        Tempo = 0
        ' Avanti stays disabled until RispostaEsatta enables it, so an exercise cannot be skipped.
        PulsanteAvanti.Enabled = False
        CtrlEsattiErratiOrizzontale1.NessunaFaccia()
        CreaProblema()
        Timer1.Start()
        TextBoxNumero.Focus()
    End Sub

    Private Sub CreaProblema()
        ' Next(1, 15) excludes its upper bound, so cases range from 1 to 14.
        CasoProblema = MioRandom.Next(1, 15)
        ' Retries until the new case differs by at least 2 from the previous one: after case 5,
        ' cases 4, 5 and 6 are rejected. Because the previous case starts at 0, the first exercise
        ' can never be case 1.
        Do Until Math.Abs(VecchioCasoProblema - CasoProblema) >= 2
            CasoProblema = MioRandom.Next(1, 15)
        Loop
        VecchioCasoProblema = CasoProblema
        LabelSpiega.Text = ""
        Select Case CasoProblema
            Case 1
                ModuloProblemi1.CreaProblema1()
            Case 2
                ModuloProblemi1.CreaProblema2()
            Case 3
                ModuloProblemi1.CreaProblema3()
            Case 4
                ModuloProblemi1.CreaProblema4()
            Case 5
                ModuloProblemi1.CreaProblema5()
                LabelSpiega.Text = "Trascina e rilascia il libro sul pulsante con le frecce per cambiarne il colore"
            Case 6
                ModuloProblemi1.CreaProblema6()
                LabelSpiega.Text = "Trascina e rilascia il libro sul pulsante con le frecce per cambiarne il colore"
            Case 7
                ModuloProblemi1.CreaProblema7()
                LabelSpiega.Text = "Trascina e rilascia il libro sul pulsante con le frecce per aprirlo o chiuderlo"
            Case 8
                ModuloProblemi1.CreaProblema8()
                LabelSpiega.Text = "Trascina e rilascia il libro sul pulsante con le frecce per aprirlo o chiuderlo"
            Case 9
                ModuloProblemi1.CreaProblema9()
                LabelSpiega.Text = "Trascina e rilascia i bambini sul pulsante con le frecce per farli sedere e rialzare"
            Case 10
                ModuloProblemi1.CreaProblema10()
                LabelSpiega.Text = "Trascina e rilascia i bambini sul pulsante con le frecce per farli sedere e rialzare"
            Case 11
                ModuloProblemi1.CreaProblema11()
                LabelSpiega.Text = "Trascina e rilascia i bambini sul pulsante per far loro alzare e abbassare la mano"
            Case 12
                ModuloProblemi1.CreaProblema12()
                LabelSpiega.Text = "Trascina e rilascia i bambini sul pulsante per far loro alzare e abbassare la mano"
            Case 13
                ModuloProblemi1.CreaProblema13()
            Case 14
                ModuloProblemi1.CreaProblema14()
        End Select
    End Sub

    Private Sub ImpostaImmaginiRinforzo()
        CtrlEsattiErratiOrizzontale1.ColoreEtichette = Color.White
        CtrlEsattiErratiOrizzontale1.Azzera()
        CtrlEsattiErratiOrizzontale1.ImpostaImmagini(My.Settings.ImmagineRinforzoSi, My.Settings.ImmagineRinforzoNo)
    End Sub

    Sub RispostaEsatta()
        CtrlEsattiErratiOrizzontale1.Esatto()
        PulsanteAvanti.Enabled = True
        TextBoxNumero.ReadOnly = True
        ModuloBase.SuonoSi()
        ' The label already has the answer appended by the caller, so the stored row shows the
        ' question together with its answer.
        ArchivioPerStampa(QuantiEserciziCompletati, 0) = LabelConsegna.Text
        ' Splits the ticks with integer division and Mod: Tempo = 75 gives "1", a double-quote
        ' character, "15" and an apostrophe, that is 1"15'.
        ArchivioPerStampa(QuantiEserciziCompletati, 2) = (Tempo \ 60).ToString & """" & (Tempo Mod 60).ToString & "'"
        QuantiEserciziCompletati += 1
        ' Rows are copied in order into a larger archive once the last one is taken.
        If QuantiEserciziCompletati > UBound(ArchivioPerStampa) Then
            ' The column count stays at 3, so the flat row-major Array.Copy puts every row back at
            ' the same index.
            Dim Archivio(QuantiEserciziCompletati + 100, 2) As String
            Array.Copy(ArchivioPerStampa, Archivio, ArchivioPerStampa.Length)
            ArchivioPerStampa = Archivio
        End If
        PulsanteAvanti.Focus()
    End Sub

    Sub RispostaErrata()
        ' Appends to the row of the unfinished exercise, so repeated misses build up as a list
        ' separated by three spaces; a null cell concatenates as empty.
        ArchivioPerStampa(QuantiEserciziCompletati, 1) = ArchivioPerStampa(QuantiEserciziCompletati, 1) & TextBoxNumero.Text & "   "
        CtrlEsattiErratiOrizzontale1.Errato()
        ModuloBase.SuonoNo()
    End Sub

    Private Sub mnuAzzera_Click(sender As Object, e As EventArgs) Handles mnuAzzera.Click
        ' Resets only the on-screen counter; the rows archived for printing are kept.
        CtrlEsattiErratiOrizzontale1.Azzera()
    End Sub

    Private Sub PulsanteAvanti_Click(sender As Object, e As EventArgs) Handles PulsanteAvanti.Click
        GeneraEsercizio()
    End Sub

    Private Sub ApriFoglioOpenOfficeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriFoglioOpenOfficeToolStripMenuItem.Click
        Call StampaScheda(False)
    End Sub

    Private Sub SalvaPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaPDFToolStripMenuItem.Click
        StampaScheda(True)
    End Sub

    Private Sub StampaScheda(SePdf As Boolean)
        If clsOO_Testo.ControllaPresenzaOpenOffice() = False Then
            MsgBox("Non trovo OpenOffice installato su questo computer", MsgBoxStyle.Critical, "Azione annullata")
            Exit Sub
        End If

        Try
            ' A PDF is built in a hidden document, while the other path opens a visible one and
            ' leaves it open for editing.
            If SePdf Then clsOO_Testo.CreaDocumentoNascosto() Else clsOO_Testo.CreaNuovoDocumento()

            clsOO_Testo.InserisciData()
            Dim Titolo As String = "In aula"
            If My.Settings.MinuscoloMaiuscoloCorsivo = 1 Then
                clsOO_Testo.InserisciTitolo(Titolo.ToUpper)
            Else
                clsOO_Testo.InserisciTitolo(Titolo)
            End If

            ' The totals come from the counter control, so they reflect any reset done with
            ' mnuAzzera, whereas the rows below do not.
            Dim stringa As String = "Esatti: " & CtrlEsattiErratiOrizzontale1.QuantiEsatti.ToString() & "    Errati: " & CtrlEsattiErratiOrizzontale1.QuantiErrati.ToString
            clsOO_Testo.ScriviTesto(stringa, 0)

            For i As Integer = 0 To QuantiEserciziCompletati - 1
                ' Uppercases the stored text in place, so the archive stays uppercase after this
                ' call.
                If My.Settings.MinuscoloMaiuscoloCorsivo = 1 Then ArchivioPerStampa(i, 0) = ArchivioPerStampa(i, 0).ToUpper

                clsOO_Testo.Crea_OggCursoreTesto()
                clsOO_Testo.CursoreInFondo()
                clsOO_Testo.ScriviTesto("", 0)
                clsOO_Testo.ScriviTesto(ArchivioPerStampa(i, 0), 0)
                ' Concatenating with an empty string turns a null cell into an empty string, so
                ' the errors line is written only for exercises that had at least one miss.
                If (ArchivioPerStampa(i, 1) & "").Trim() > "" Then
                    clsOO_Testo.ScriviTesto("Errori:  " & ArchivioPerStampa(i, 1), 0)
                End If
                clsOO_Testo.ScriviTesto("Tempo:  " & ArchivioPerStampa(i, 2), 0)
                clsOO_Testo.ScriviTesto("", 0)
            Next
        Catch ex As Exception
            ' A failed document is closed unsaved, and the user is told.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Azione annullata")
            If SePdf Then clsOO_Testo.ChiudiDocumento()
            Exit Sub
        End Try

        ' Saving and closing happen only after every row has been written without an exception.
        If SePdf Then
            clsOO_Testo.SalvaPDF()
            clsOO_Testo.ChiudiDocumento()
        End If
    End Sub

    Private Sub ButtonParla_Click(sender As Object, e As EventArgs) Handles ButtonParla.Click
        FormVoce.InterrompiLettura()
        ' Reads the instruction as it currently stands, which includes the appended answer once
        ' the exercise is solved.
        FormVoce.Parla(LabelConsegna.Text)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Tempo += 1
    End Sub

    Private Sub FormEs01_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        TimerAvvio.Start()
    End Sub

    Private Sub TimerAvvio_Tick(sender As Object, e As EventArgs) Handles TimerAvvio.Tick
        ' Stopping first makes the start timer fire only once, so the first exercise is generated
        ' after the form is already on screen.
        TimerAvvio.Stop()
        GeneraEsercizio()
    End Sub

    Private Sub TextBoxNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNumero.KeyPress
        '8 = backspace              3= Ctrl-C (copy)
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 And Not Asc(e.KeyChar) = 3 And Not Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxNumero_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxNumero.KeyUp
        If TextBoxNumero.Text.Trim() = "" Then Exit Sub
        ' A pasted non-number, or an answer already accepted (the box is read-only), is not checked.
        If Not IsNumeric(TextBoxNumero.Text) Or TextBoxNumero.ReadOnly Then Exit Sub
        ' Checking happens only when Enter is pressed; other keys just edit the box.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If CInt(TextBoxNumero.Text) = NumeroEsatto Then
            Timer1.Stop()
            ' The append has to come before RispostaEsatta, which copies LabelConsegna.Text into
            ' the archive.
            LabelConsegna.Text &= "  " & sender.text
            RispostaEsatta()
        Else
            RispostaErrata()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same checks as the Enter path, without the key test, and records the raising
    ''' control's Text rather than the box's.
    ''' </summary>
    Private Sub PulsanteConfermaNumero_MouseUp(sender As Object, e As MouseEventArgs)
        If TextBoxNumero.Text.Trim() = "" Then Exit Sub
        If Not IsNumeric(TextBoxNumero.Text) Or TextBoxNumero.ReadOnly Then Exit Sub
        If CInt(TextBoxNumero.Text) = NumeroEsatto Then
            Timer1.Stop()
            ArchivioPerStampa(QuantiEserciziCompletati, 0) &= sender.text & " "
            LabelConsegna.Text &= sender.text
            RispostaEsatta()
        Else
            ArchivioPerStampa(QuantiEserciziCompletati, 1) &= sender.text & "   "
            RispostaErrata()
        End If
    End Sub

End Class
