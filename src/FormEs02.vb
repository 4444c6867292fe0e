' Runs a counting exercise over a classroom scene. CreaProblema picks one of twelve Flash movies
' and calls the matching LeggiDatiSwf routine. It then counts features in DatiSwf entries 1 to 10
' to set NumeroEsatto and the question in LabelConsegna. The first exercise starts when TimerAvvio
' fires after the form is shown, and each later one starts from PulsanteAvanti. An answer typed in
' TextBoxNumero is checked on Enter; RispostaEsatta and RispostaErrata update the score control
' and fill ArchivioPerStampa, which StampaScheda later writes to an OpenOffice document that is
' either shown or saved as PDF.
Imports LibBririvex
Imports LibreriaMatematica

Public Class FormEs02
    ''' <summary>
    ''' Rows 0 to 100 at first, one per completed exercise, indexed by QuantiEserciziCompletati;
    ''' RispostaEsatta copies them into a larger archive when the last one is taken. Column 0
    ''' holds the question with its answer, column 1 the wrong answers typed so far, and column 2
    ''' the time taken.
    ''' </summary>
    Private ArchivioPerStampa(100, 2) As String
    ''' <summary>
    ''' Index of the archive row for the exercise in progress, and also the number of rows
    ''' StampaScheda prints. It only grows, in RispostaEsatta, so wrong answers keep going to the
    ''' same row until the right one is given.
    ''' </summary>
    Private QuantiEserciziCompletati As Integer = 0
    Private MioRandom As New System.Random
    ''' <summary>
    ''' Timer1 ticks since GeneraEsercizio reset it to 0; RispostaEsatta splits it by 60 for the
    ''' archive.
    ''' </summary>
    Private Tempo As Integer = 0
    ''' <summary>
    ''' Number of the scene, 1 to 12, chosen by CreaProblema; it picks both the LeggiDatiSwf routine
    ''' and the movie file name.
    ''' </summary>
    Private CasoProblema As Integer = 0
    ''' <summary>
    ''' The count the current question asks for, compared with the typed number on each check.
    ''' </summary>
    Private NumeroEsatto As Integer = 0

    ''' <summary>
    ''' Stops any speech before returning to FormMenu, so reading does not go on after this form
    ''' closes.
    ''' </summary>
    Private Sub mnuEsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEsci.Click
        FormVoce.InterrompiLettura()
        FormMenu.Show()
        Me.Close()
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Randomize()
        ImpostaForm(Me)
        CtrlEsattiErratiVerticale1.Azzera()
        ImpostaImmaginiRinforzo()
        ButtonParla.Visible = My.Settings.UtilizzaSintesiVocale
        LabelConsegna.Font = CreaFont(CInt(LabelConsegna.Font.Size))
    End Sub
    ''' <summary>
    ''' Resets the state of the previous exercise before CreaProblema sets a new one. The box is
    ''' made editable again because RispostaEsatta left it read-only. Tempo goes back to 0 before
    ''' Timer1 starts, so the time covers only this exercise. PulsanteAvanti stays disabled until a
    ''' right answer enables it.
    ''' </summary>
    Private Sub GeneraEsercizio()
        TextBoxNumero.Text = ""
        TextBoxNumero.ReadOnly = False
        Tempo = 0
        PulsanteAvanti.Enabled = False
        CtrlEsattiErratiVerticale1.NessunaFaccia()
        CreaProblema()
        Timer1.Start()
        TextBoxNumero.Focus()
    End Sub
    Private Sub CreaProblema()

        ' Next(1, 13) excludes the upper bound, so CasoProblema is 1 to 12, one for each Case
        ' below.
        CasoProblema = MioRandom.Next(1, 13)

        Select Case CasoProblema
            Case 1
                LeggiDatiSwf_1()
            Case 2
                LeggiDatiSwf_2()
            Case 3
                LeggiDatiSwf_3()
            Case 4
                LeggiDatiSwf_4()
            Case 5
                LeggiDatiSwf_5()
            Case 6
                LeggiDatiSwf_6()
            Case 7
                LeggiDatiSwf_7()
            Case 8
                LeggiDatiSwf_8()
            Case 9
                LeggiDatiSwf_9()
            Case 10
                LeggiDatiSwf_10()
            Case 11
                LeggiDatiSwf_11()
            Case 12
                LeggiDatiSwf_12()
        End Select

        ' The movie file name is built from the scene number padded to two digits: CasoProblema 7
        ' loads swf\c07.swf under the application folder.
        AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\c" & Format(CasoProblema, "00") & ".swf"
        ' Rewinds to frame 0 before playing, so the new movie starts from its beginning.
        AxShockwaveFlash1.GotoFrame(0)
        AxShockwaveFlash1.Play()

        Dim CasoGenerale As Integer
        ' Next(25) gives 0 to 24, and every value has a Case below, so a question and a
        ' NumeroEsatto are always set. Each case walks DatiSwf entries 1 to 10 and tests single
        ' characters by position.
        CasoGenerale = MioRandom.Next(25)

        Select Case CasoGenerale
            Case 0
                LabelConsegna.Text = "Quanti sono i banchi?"
                NumeroEsatto = 0
                For I = 1 To 10
                    ' Character 1 is compared case-sensitively here with "B"; case 5 and case 23
                    ' compare it after ToUpper.
                    If Mid(DatiSwf(I), 1, 1) = "B" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 1
                LabelConsegna.Text = "Quante sono le sedie?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 2, 1) = "S" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 2
                LabelConsegna.Text = "Quanti sono i bambini?"
                NumeroEsatto = 0
                For I = 1 To 10
                    ' Character 3 is taken as a child when it is M or F in either case; cases 14
                    ' to 19 then tell lowercase (seated) from uppercase (standing).
                    If Mid(DatiSwf(I), 3, 1).ToUpper = "M" Or Mid(DatiSwf(I), 3, 1).ToUpper = "F" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 3
                LabelConsegna.Text = "Quanti maschi?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1).ToUpper = "M" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 4
                LabelConsegna.Text = "Quante femmine?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1).ToUpper = "F" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 5
                NumeroEsatto = 0
                Dim NumBanchi As Integer = 0
                Dim NumSedie As Integer = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 1, 1).ToUpper = "B" Then
                        NumBanchi += 1
                    End If
                Next
                For I = 1 To 10
                    If Mid(DatiSwf(I), 2, 1).ToUpper = "S" Then
                        NumSedie += 1
                    End If
                Next
                ' Testo only picks one of three wordings of the same question; the answer depends
                ' only on the two counts.
                Dim Testo As Integer = MioRandom.Next(3)
                ' Ties fall to the Else branch: with 5 desks and 5 chairs the question asks how
                ' many more desks there are and the answer is 0. With 6 desks and 4 chairs the
                ' answer is 6 - 4 = 2.
                If NumBanchi < NumSedie Then
                    Select Case Testo
                        Case 0 : LabelConsegna.Text = "Quante sedie ci sono in più dei banchi?"
                        Case 1 : LabelConsegna.Text = "Di quanto il numero delle sedie supera quello dei banchi?"
                        Case 2 : LabelConsegna.Text = "Quanti banchi in meno rispetto alle sedie?"
                    End Select
                    NumeroEsatto = NumSedie - NumBanchi
                Else
                    Select Case Testo
                        Case 0 : LabelConsegna.Text = "Quanti banchi ci sono in più delle sedie?"
                        Case 1 : LabelConsegna.Text = "Di quanto il numero dei banchi supera quello delle sedie?"
                        Case 2 : LabelConsegna.Text = "Quante sedie in meno rispetto ai banchi?"
                    End Select
                    NumeroEsatto = NumBanchi - NumSedie
                End If
            Case 6
                NumeroEsatto = 0
                Dim NumSedie As Integer = 0
                Dim NumBambini As Integer = 0
                For I = 1 To 10
                    ' Children are counted exactly as in case 2, whether seated or standing.
                    If Mid(DatiSwf(I), 3, 1).ToUpper = "M" Or Mid(DatiSwf(I), 3, 1).ToUpper = "F" Then
                        NumBambini += 1
                    End If
                Next
                For I = 1 To 10
                    If Mid(DatiSwf(I), 2, 1).ToUpper = "S" Then
                        NumSedie += 1
                    End If
                Next
                Dim Testo As Integer = MioRandom.Next(3)
                ' As in case 5, the larger count comes first, so the answer is never negative; a
                ' tie gives the "more children" wording with answer 0.
                If NumBambini < NumSedie Then
                    Select Case Testo
                        Case 0 : LabelConsegna.Text = "Quante sedie ci sono in più dei bambini?"
                        Case 1 : LabelConsegna.Text = "Di quanto il numero delle sedie supera quello dei bambini?"
                        Case 2 : LabelConsegna.Text = "Se tutti i bambini si siedono, quante sedie restano vuote?"
                    End Select
                    NumeroEsatto = NumSedie - NumBambini
                Else
                    Select Case Testo
                        Case 0 : LabelConsegna.Text = "Quanti bambini ci sono in più delle sedie?"
                        Case 1 : LabelConsegna.Text = "Di quanto il numero dei bambini supera quello delle sedie?"
                        Case 2 : LabelConsegna.Text = "Quanti bambini non possono sedersi perchè non bastano le sedie?"
                    End Select
                    NumeroEsatto = NumBambini - NumSedie
                End If
            Case 7
                NumeroEsatto = 0
                Dim NumMaschi As Integer = 0
                Dim NumFemmine As Integer = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1).ToUpper = "M" Then
                        NumMaschi += 1
                    End If
                Next
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1).ToUpper = "F" Then
                        NumFemmine += 1
                    End If
                Next
                ' A tie goes to the femmine wording with answer 0; 3 boys and 5 girls give 5 - 3 =
                ' 2.
                If NumMaschi > NumFemmine Then
                    LabelConsegna.Text = "Quanti sono i maschi più delle femmine?"
                    NumeroEsatto = NumMaschi - NumFemmine
                Else
                    LabelConsegna.Text = "Quante sono le femmine più dei maschi?"
                    NumeroEsatto = NumFemmine - NumMaschi
                End If
            Case 8
                LabelConsegna.Text = "Quanti bambini alzano la mano?"
                NumeroEsatto = 0
                For I = 1 To 10
                    ' Character 4 equal to "A" counts as a raised hand, and "0" counts as no
                    ' raised hand (cases 11 to 13). Any other value is counted by neither.
                    If Mid(DatiSwf(I), 4, 1) = "A" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 9
                LabelConsegna.Text = "Quante femmine alzano la mano?"
                NumeroEsatto = 0
                For I = 1 To 10
                    ' And here evaluates both sides; the entry is counted only when the hand test
                    ' and the uppercased character 3 test both hold.
                    If Mid(DatiSwf(I), 4, 1) = "A" And Mid(DatiSwf(I), 3, 1).ToUpper = "F" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 10
                LabelConsegna.Text = "Quanti maschi alzano la mano?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 4, 1) = "A" And Mid(DatiSwf(I), 3, 1).ToUpper = "M" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 11
                LabelConsegna.Text = "Quanti bambini non alzano la mano?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 4, 1) = "0" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 12
                LabelConsegna.Text = "Quante femmine non alzano la mano?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 4, 1) = "0" And Mid(DatiSwf(I), 3, 1).ToUpper = "F" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 13
                LabelConsegna.Text = "Quanti maschi non alzano la mano?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 4, 1) = "0" And Mid(DatiSwf(I), 3, 1).ToUpper = "M" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 14
                LabelConsegna.Text = "Quanti bambini sono seduti?"
                NumeroEsatto = 0
                For I = 1 To 10
                    ' Unlike cases 2 to 4, these comparisons are case-sensitive: lowercase m and f
                    ' are counted as seated, and uppercase M and F as standing in cases 17 to 19.
                    If Mid(DatiSwf(I), 3, 1) = "m" Or Mid(DatiSwf(I), 3, 1) = "f" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 15
                LabelConsegna.Text = "Quante femmine sono sedute?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1) = "f" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 16
                LabelConsegna.Text = "Quanti maschi sono seduti?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1) = "m" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 17
                LabelConsegna.Text = "Quanti bambini sono in piedi?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1) = "M" Or Mid(DatiSwf(I), 3, 1) = "F" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 18
                LabelConsegna.Text = "Quante femmine sono in piedi?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1) = "F" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 19
                LabelConsegna.Text = "Quanti maschi sono in piedi?"
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 3, 1) = "M" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 20
                NumeroEsatto = 0
                For I = 1 To 10
                    ' Any character 5 other than "0" is counted as a book, whatever its letter or
                    ' case.
                    If Not Mid(DatiSwf(I), 5, 1) = "0" Then
                        NumeroEsatto += 1
                    End If
                Next
                ' Next(2) gives 0 or 1, so only the two wordings below are chosen.
                Dim Testo As Integer = MioRandom.Next(2)
                Select Case Testo
                    Case 0 : LabelConsegna.Text = "Quanti sono i libri?"
                    Case 1 : LabelConsegna.Text = "Su quanti banchi c'è un libro?"
                End Select
            Case 21
                NumeroEsatto = 0
                For I = 1 To 10
                    ' Uppercase R, B or V in character 5 is counted as an open book; case 22
                    ' counts the lowercase letters as closed.
                    If Mid(DatiSwf(I), 5, 1) = "R" Or Mid(DatiSwf(I), 5, 1) = "B" Or Mid(DatiSwf(I), 5, 1) = "V" Then
                        NumeroEsatto += 1
                    End If
                Next
                Dim Testo As Integer = MioRandom.Next(3)
                Select Case Testo
                    Case 0 : LabelConsegna.Text = "Quanti libri sono aperti?"
                    Case 1 : LabelConsegna.Text = "Su quanti banchi c'è un libro aperto?"
                    Case 2 : LabelConsegna.Text = "Quanti sono i libri aperti?"
                End Select
            Case 22
                NumeroEsatto = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 5, 1) = "r" Or Mid(DatiSwf(I), 5, 1) = "b" Or Mid(DatiSwf(I), 5, 1) = "v" Then
                        NumeroEsatto += 1
                    End If
                Next
                Dim Testo As Integer = MioRandom.Next(3)
                Select Case Testo
                    Case 0 : LabelConsegna.Text = "Quanti libri sono chiusi?"
                    Case 1 : LabelConsegna.Text = "Su quanti banchi c'è un libro chiuso?"
                    Case 2 : LabelConsegna.Text = "Quanti sono i libri chiusi?"
                End Select
            Case 23
                LabelConsegna.Text = "Su quanti banchi non c'è un libro?"
                NumeroEsatto = 0
                For I = 1 To 10
                    ' Counts only entries that have a desk in character 1 (any case) and the "0"
                    ' no-book mark in character 5.
                    If Mid(DatiSwf(I), 1, 1).ToUpper = "B" And Mid(DatiSwf(I), 5, 1) = "0" Then
                        NumeroEsatto += 1
                    End If
                Next
            Case 24
                Dim NumLibriChiusi As Integer = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 5, 1) = "r" Or Mid(DatiSwf(I), 5, 1) = "b" Or Mid(DatiSwf(I), 5, 1) = "v" Then
                        NumLibriChiusi += 1
                    End If
                Next
                Dim NumLibriAperti As Integer = 0
                For I = 1 To 10
                    If Mid(DatiSwf(I), 5, 1) = "R" Or Mid(DatiSwf(I), 5, 1) = "B" Or Mid(DatiSwf(I), 5, 1) = "V" Then
                        NumLibriAperti += 1
                    End If
                Next
                ' A tie goes to the "closed more than open" wording with answer 0; 4 open and 1
                ' closed give 4 - 1 = 3.
                If NumLibriAperti > NumLibriChiusi Then
                    LabelConsegna.Text = "Quanti sono i libri aperti più dei libri chiusi?"
                    NumeroEsatto = NumLibriAperti - NumLibriChiusi
                Else
                    LabelConsegna.Text = "Quanti sono i libri chiusi più dei libri aperti?"
                    NumeroEsatto = NumLibriChiusi - NumLibriAperti
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Sets the label colour, clears the counts, and loads the right and wrong images from the user
    ''' settings into the score control.
    ''' </summary>
    Private Sub ImpostaImmaginiRinforzo()
        CtrlEsattiErratiVerticale1.ColoreEtichette = Color.White
        CtrlEsattiErratiVerticale1.Azzera()
        CtrlEsattiErratiVerticale1.ImpostaImmagini(My.Settings.ImmagineRinforzoSi, My.Settings.ImmagineRinforzoNo)
    End Sub
    ''' <summary>
    ''' Called after a right answer. It marks the score and locks the box so later Enter presses are
    ''' ignored. It stores the label text in column 0; by then the Enter path has appended the
    ''' answer to it. Then it moves to the next row.
    ''' </summary>
    Public Sub RispostaEsatta()
        CtrlEsattiErratiVerticale1.Esatto()
        PulsanteAvanti.Enabled = True
        TextBoxNumero.ReadOnly = True
        SuonoSi()
        ArchivioPerStampa(QuantiEserciziCompletati, 0) = LabelConsegna.Text
        ' Tempo is split into quotient and remainder by 60: 75 ticks are stored as 1"15'.
        ArchivioPerStampa(QuantiEserciziCompletati, 2) = (Tempo \ 60).ToString & """" & (Tempo Mod 60).ToString & "'"
        QuantiEserciziCompletati += 1
        ' The row index is advanced first, so the test fires once the index passes the last row.
        ' With 101 rows, index 101 is more than UBound 100, and a 202-row array (0 to 201)
        ' replaces the old one.
        If QuantiEserciziCompletati > UBound(ArchivioPerStampa) Then
            Dim Archivio(QuantiEserciziCompletati + 100, 2) As String
            ' Array.Copy treats both 2-D arrays as flat in row order. Old rows keep their place
            ' only because each row still has three columns.
            Array.Copy(ArchivioPerStampa, Archivio, ArchivioPerStampa.Length)
            ArchivioPerStampa = Archivio
        End If
        PulsanteAvanti.Focus()
    End Sub
    Public Sub RispostaErrata()
        ' Wrong answers pile up in column 1 of the current row, each followed by three spaces,
        ' until a right answer moves to the next row.
        ArchivioPerStampa(QuantiEserciziCompletati, 1) += TextBoxNumero.Text & "   "
        CtrlEsattiErratiVerticale1.Errato()
        SuonoNo()
    End Sub
    ''' <summary>
    ''' Clears only the score control; ArchivioPerStampa and QuantiEserciziCompletati keep their
    ''' rows, so a later printout still lists earlier exercises.
    ''' </summary>
    Private Sub mnuAzzera_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAzzera.Click
        CtrlEsattiErratiVerticale1.Azzera()
    End Sub
    Private Sub PulsanteAvanti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PulsanteAvanti.Click
        GeneraEsercizio()
    End Sub
    Private Sub ApriFoglioOpenOfficeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriFoglioOpenOfficeToolStripMenuItem.Click
        StampaScheda(False)
    End Sub
    Private Sub SalvaPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaPDFToolStripMenuItem.Click
        StampaScheda(True)
    End Sub
    ''' <summary>
    ''' SePdf True builds the document hidden, then saves it as PDF and closes it. False opens a
    ''' visible document and leaves it for the user. The OpenOffice check comes first so nothing is
    ''' created when it is missing.
    ''' </summary>
    Private Sub StampaScheda(ByVal SePdf As Boolean)
        Dim Testo As String

        If clsOO_Testo.ControllaPresenzaOpenOffice = False Then
            MsgBox("Non trovo OpenOffice installato su questo computer", MsgBoxStyle.Critical, "Azione annullata")
            Exit Sub
        End If
        Try
            If SePdf = True Then
                clsOO_Testo.CreaDocumentoNascosto()
            Else
                clsOO_Testo.CreaNuovoDocumento()
            End If
            clsOO_Testo.InserisciData()
            Testo = "In aula"
            ' Setting value 1 makes the title upper case; the same setting upper-cases each
            ' question below.
            If My.Settings.MinuscoloMaiuscoloCorsivo = 1 Then
                clsOO_Testo.InserisciTitolo(Testo.ToUpper)
            Else
                clsOO_Testo.InserisciTitolo(Testo)
            End If
            Testo = "Esatti: " & CtrlEsattiErratiVerticale1.QuantiEsatti.ToString & _
                    "    Errati: " & CtrlEsattiErratiVerticale1.QuantiErrati.ToString
            clsOO_Testo.ScriviTesto(Testo, 0)
            ' Prints only completed rows, 0 to QuantiEserciziCompletati - 1. Wrong answers on the
            ' exercise still open are stored in the next row, so they are not printed.
            For riga As Integer = 0 To QuantiEserciziCompletati - 1
                If My.Settings.MinuscoloMaiuscoloCorsivo = 1 Then
                    ' The archive row itself is changed to upper case, so it stays that way for
                    ' later printouts.
                    ArchivioPerStampa(riga, 0) = ArchivioPerStampa(riga, 0).ToUpper
                End If
                ' A cursor is recreated and sent to the end of the document for each exercise, so
                ' each block is appended after the previous one.
                clsOO_Testo.Crea_OggCursoreTesto()
                clsOO_Testo.CursoreInFondo()
                clsOO_Testo.ScriviTesto("", 0)
                clsOO_Testo.ScriviTesto(ArchivioPerStampa(riga, 0), 0)
                ' Appending "" turns a row that never got a wrong answer (Nothing) into "", so
                ' Trim does not fail. The Errori line is written only when something is left after
                ' trimming.
                If (ArchivioPerStampa(riga, 1) & "").Trim > "" Then
                    clsOO_Testo.ScriviTesto("Errori:  " & ArchivioPerStampa(riga, 1), 0)
                End If
                clsOO_Testo.ScriviTesto("Tempo:  " & ArchivioPerStampa(riga, 2), 0)
                clsOO_Testo.ScriviTesto("", 0)
            Next
        Catch ex As Exception
            ' A document that failed is closed without saving, and the user is told.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Azione annullata")
            ' Only the hidden PDF document is closed; a visible document stays open with whatever
            ' was written before the error.
            If SePdf = True Then clsOO_Testo.ChiudiDocumento()
            Exit Sub
        End Try
        ' The hidden document is saved and then closed.
        If SePdf = True Then
            clsOO_Testo.SalvaPDF()
            clsOO_Testo.ChiudiDocumento()
        End If
    End Sub
    Private Sub ButtonParla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParla.Click
        ' Stops any reading in progress so the instruction is not spoken over an earlier one.
        FormVoce.InterrompiLettura()
        FormVoce.Parla(LabelConsegna.Text)
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Counts ticks only while Timer1 runs: from GeneraEsercizio until a right answer stops it.
        Tempo += 1
    End Sub
    Private Sub FormEs02_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The first exercise is not made in Load; it waits for TimerAvvio so the form is already
        ' on screen.
        TimerAvvio.Start()
    End Sub
    Private Sub TimerAvvio_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAvvio.Tick
        ' Stopped before generating, so this tick fires only once; later exercises come from
        ' PulsanteAvanti.
        TimerAvvio.Stop()
        GeneraEsercizio()
    End Sub
    Private Sub TextBoxNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNumero.KeyPress
        ' Blocks every key except digits, 8 (Backspace), 3 (Ctrl+C) and 13 (Enter); typing "a" is
        ' discarded, while "7" and Enter get through.
        If IsNumeric(e.KeyChar) = False And Asc(e.KeyChar) <> 8 And Asc(e.KeyChar) <> 3 And Asc(e.KeyChar) <> 13 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxNumero_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxNumero.KeyUp
        If TextBoxNumero.Text.Trim = "" Then Exit Sub
        ' Text pasted from the context menu passes the KeyPress filter, and a read-only box holds
        ' an answer already accepted: neither is checked.
        If IsNumeric(TextBoxNumero.Text) = False Or TextBoxNumero.ReadOnly = True Then Exit Sub
        If e.KeyCode = Keys.Return Then
            ' The checks above keep CInt from being given "" or a non-number.
            If CInt(TextBoxNumero.Text) = NumeroEsatto Then
                Timer1.Stop()
                ' The typed answer is added to the question before RispostaEsatta, which copies
                ' the label into column 0, so the printout shows question and answer together.
                LabelConsegna.Text += "  " & sender.text
                RispostaEsatta()
            Else
                RispostaErrata()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the same check as the Enter path in TextBoxNumero_KeyUp, with the same guards against
    ''' an empty, non-numeric or already answered box. The text of the sender is added to the
    ''' archive and to the label.
    ''' </summary>
    Private Sub PulsanteConfermaNumero_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If TextBoxNumero.Text.Trim = "" Then
            Exit Sub
        End If
        If IsNumeric(TextBoxNumero.Text) = False Or TextBoxNumero.ReadOnly = True Then Exit Sub
        If CInt(TextBoxNumero.Text) = NumeroEsatto Then
            Timer1.Stop()
            ArchivioPerStampa(QuantiEserciziCompletati, 0) += sender.text & " "
            LabelConsegna.Text += sender.text
            RispostaEsatta()
        Else
            ArchivioPerStampa(QuantiEserciziCompletati, 1) += sender.text & "   "
            RispostaErrata()
        End If
    End Sub
    ''' <summary>
    ''' Returns NumTmp written in words, using the library converter with the SoloNumero format.
    ''' </summary>
    Private Function NumLett(ByVal NumTmp As Integer) As String
        Return ConvertiDaCifreInLettere.NumeroInLettere(NumTmp, ConvertiDaCifreInLettere.EnumFormatoNumeroInLettere.SoloNumero)
    End Function

    ''' <summary>
    ''' Restarts the current movie from frame 0. Focus goes back to the box only while it still
    ''' takes answers; any exception from setting focus is caught and ignored.
    ''' </summary>
    Private Sub ButtonRiprendi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRiprendi.Click
        AxShockwaveFlash1.GotoFrame(0)
        AxShockwaveFlash1.Play()
        Try
            If TextBoxNumero.ReadOnly = False Then
                TextBoxNumero.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
