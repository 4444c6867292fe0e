Module ModuloProblemi1
    ''' <summary>
    ''' One Random instance serves every generator in the module. Random objects created in quick
    ''' succession with the default constructor can get the same clock seed and repeat the same
    ''' numbers, so keep this single shared field rather than creating one per call.
    ''' </summary>
    Private MioRandom As New Random

#Region " PRIVATA - converte la stringa numerica nel numero grafico corrispondente."
    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''   converte la stringa numerica in cifre nel corrispondente numero in lettere - Non grafico
    Private Function NumLett(ByVal NumTmp As Integer) As String
        ' Returns the Italian words for NumTmp. Every problem text depends on the format
        ' SoloNumero, so changing it changes the wording everywhere. Callers here only pass values
        ' from 1 to 10, because every generator keeps both quantities and their sum within ten.
        Return LibreriaMatematica.ConvertiDaCifreInLettere.NumeroInLettere(NumTmp, LibreriaMatematica.ConvertiDaCifreInLettere.EnumFormatoNumeroInLettere.SoloNumero)
    End Function
#End Region

#Region " procedure problema classe 1A"
    ''' <summary>
    ''' Builds a desks-and-chairs problem over scene a01, writes the text to LabelConsegna and the
    ''' expected answer to FormEs01.NumeroEsatto. It writes straight to FormEs01's controls, so that
    ''' form must exist when this runs.
    ''' </summary>
    Public Sub CreaProblema1()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a01.swf"
        ' The movie path is built from the application's folder, not the working directory, so the
        ' swf folder is looked up next to the executable.
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        ' Restarting from frame 0 and playing makes the scene run from the beginning for every new
        ' problem.
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ''''''''''''''''''''''''''''''''
        ' caso 1
        ''''''''''''''''''''''''''''''''
        Dim NBanchi As Integer = MioRandom.Next(2, 11)
        ' Next(2, 11) yields 2 to 10 inclusive, so the first draw never gives a difference of 1.
        ' Only the redraw below can produce it.
        Dim NSedie As Integer = MioRandom.Next(2, 11)
        ' Redraw until the sum is at most ten, so every number in the text and in the answer stays
        ' within the first-grade range. The redraw takes the second value from Next(1, 11), so
        ' after a redraw the difference can be 1. That is why many cases below have a separate
        ' singular sentence for it. The loop always ends, because pairs such as 2 and 1 pass the
        ' test.
        While NBanchi + NSedie > 10
            NBanchi = MioRandom.Next(2, 11)
            NSedie = MioRandom.Next(1, 11)
        End While
        ' N is the larger group: the smaller group plus the difference. Example: NBanchi = 4 and
        ' NSedie = 3 give N = 7, so the text speaks of four desks and seven chairs, and the
        ' difference asked for is 3. NSedie is never the number of chairs shown.
        N = NBanchi + NSedie
        ' Next(16) yields 0 to 15, one value per Case below. Adding a Case without raising this
        ' bound means it is never chosen.
        Scelta = MioRandom.Next(16)
        ' If Scelta ever fell outside the Case values, the label would be cleared and NumeroEsatto
        ' would keep the previous problem's answer.
        TestoConsegna = ""

        Select Case Scelta
            ' Cases 0 to 5, 12 and 13 name both groups and ask how they differ, so the answer is
            ' always NSedie whichever group is named first. Example: four desks and seven chairs
            ' give 3.
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " sedie. "
                TestoConsegna += "Quante sono le sedie in più rispetto ai banchi? "
                FormEs01.NumeroEsatto = NSedie
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " sedie. "
                TestoConsegna += "Quanti sono i banchi in meno rispetto alle sedie? "
                FormEs01.NumeroEsatto = NSedie
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " sedie e " & NumLett(NBanchi) & " banchi. "
                TestoConsegna += "Quante sono le sedie in più rispetto ai banchi? "
                FormEs01.NumeroEsatto = NSedie
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " sedie e " & NumLett(NBanchi) & " banchi. "
                TestoConsegna += "Quanti sono i banchi in meno rispetto alle sedie? "
                FormEs01.NumeroEsatto = NSedie
            ' The pairing wording in Cases 4 and 5 still has the leftover count as its answer,
            ' which is the difference NSedie.
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Avvicino un ... blu ad ogni ... rosato; ... blu rimangono senza ... rosato. " - " Quanti sono i ... "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " sedie. "
                TestoConsegna += "Avvicino ad ogni banco una sedia. Quante sedie rimangono senza banco? "
                FormEs01.NumeroEsatto = NSedie
            Case 5
                TestoConsegna = "Ci sono " & NumLett(N) & " sedie e " & NumLett(NBanchi) & " banchi. "
                TestoConsegna += "Avvicino ad ogni banco una sedia. Quante sedie rimangono senza banco? "
                FormEs01.NumeroEsatto = NSedie
            ' Cases 6, 7, 10 and 14 give the smaller group and the difference, and ask for the
            ' larger group, so the answer is the sum N. Example: four desks and three more chairs
            ' give 7.
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                ' A difference of 1 gets its own sentence with "una" or "uno", to keep Italian
                ' agreement; NumLett is not used for that word.
                If NSedie = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. Le sedie sono una in più rispetto ai banchi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. Le sedie sono " & NumLett(NSedie) & " in più rispetto ai banchi. "
                End If
                TestoConsegna += "Quante sono le sedie? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NSedie = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. I banchi sono uno in meno rispetto alle sedie. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. I banchi sono " & NumLett(NSedie) & " in meno rispetto alle sedie. "
                End If
                TestoConsegna += "Quante sono le sedie? "
                FormEs01.NumeroEsatto = N
            ' Cases 8, 9, 11 and 15 give the larger group N and the difference, and ask for the
            ' smaller group, so the answer is NBanchi. Example: seven chairs, three more than the
            ' desks, give 4.
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                If NSedie = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " sedie. Le sedie sono una in più rispetto ai banchi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " sedie. Le sedie sono " & NumLett(NSedie) & " in più rispetto ai banchi. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = NBanchi
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                If NSedie = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " sedie. I banchi sono uno in meno rispetto alle sedie. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " sedie. I banchi sono " & NumLett(NSedie) & " in meno rispetto alle sedie. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = NBanchi
            ' The leftover count in this sentence is NSedie and the starting group is NBanchi, so
            ' the total asked for is their sum N.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NSedie = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. Avvicino un banco ad ogni sedia; una sedia rimane senza banco. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. Avvicino un banco ad ogni sedia; " & NumLett(NSedie) & " sedie rimangono senza banco. "
                End If
                TestoConsegna += "Quante sono le sedie? "
                FormEs01.NumeroEsatto = N
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NSedie = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " sedie. Avvicino un banco ad ogni sedia; una sedia rimane senza banco. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " sedie. Avvicino un banco ad ogni sedia; " & NumLett(NSedie) & " sedie rimangono senza banco. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = NBanchi
            ' Cases 12 and 13 build the same text and the same answer, so this question, which
            ' says neither "in più" nor "in meno", is drawn 2 times out of 16.
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " sedie. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NSedie
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " sedie. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NSedie
            ' The difference comes first and the smaller group last, in a single sentence; the
            ' answer is still the sum N.
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NSedie = 1 Then
                    TestoConsegna = "Le sedie sono una in più rispetto ai banchi, che sono " & NumLett(NBanchi) & ". "
                Else
                    TestoConsegna = "Le sedie sono " & NumLett(NSedie) & " in più rispetto ai banchi, che sono " & NumLett(NBanchi) & ". "
                End If
                TestoConsegna += "Quanti sono le sedie? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NSedie = 1 Then
                    TestoConsegna = "I banchi sono uno in meno rispetto alle sedie, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I banchi sono " & NumLett(NSedie) & " in meno rispetto alle sedie, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = NBanchi
        End Select

        ' The text is written only after the Select, so the sentence shown and NumeroEsatto always
        ' come from the same Case and the same numbers.
        FormEs01.LabelConsegna.Text = TestoConsegna

    End Sub

    ''' <summary>
    ''' Mirror of CreaProblema1 with the roles swapped. The chairs are the smaller group, NBanchi
    ''' holds the difference, and the desks are the N group. It uses the same scene, a01.
    ''' </summary>
    Public Sub CreaProblema2()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a01.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   caso 2 - riflesso del caso 1
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim NSedie As Integer = MioRandom.Next(2, 11)
        ' NBanchi is the difference here, not the number of desks in the text. It starts at 2 or
        ' more and can drop to 1 only through the redraw below.
        Dim NBanchi As Integer = MioRandom.Next(2, 11)
        ' Same bound as in CreaProblema1: redraw until chairs plus difference is at most ten, so N
        ' never goes past ten.
        While NSedie + NBanchi > 10
            NSedie = MioRandom.Next(2, 11)
            NBanchi = MioRandom.Next(1, 11)
        End While
        ' Example: NSedie = 3 and NBanchi = 5 give N = 8: three chairs, eight desks, and a
        ' difference of 5.
        N = NSedie + NBanchi
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            ' As in CreaProblema1, the compare cases and 12, 13 answer with the difference, here
            ' NBanchi.
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie e " & NumLett(N) & " banchi. "
                TestoConsegna += "Quanti sono i banchi più delle sedie? "
                FormEs01.NumeroEsatto = NBanchi
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie e " & NumLett(N) & " banchi. "
                TestoConsegna += "Quante sono le sedie in meno rispetto ai banchi? "
                FormEs01.NumeroEsatto = NBanchi
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " banchi e " & NumLett(NSedie) & " sedie. "
                TestoConsegna += "Quanti sono i banchi più delle sedie? "
                FormEs01.NumeroEsatto = NBanchi
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " banchi e " & NumLett(NSedie) & " sedie. "
                TestoConsegna += "Quante sono le sedie in meno rispetto ai banchi? "
                FormEs01.NumeroEsatto = NBanchi
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Avvicino un ... blu ad ogni ... rosato; ... blu rimangono senza ... rosato. " - " Quanti sono i ... "
                TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie e " & NumLett(N) & " banchi. "
                TestoConsegna += "Avvicino ad ogni sedia un banco. Quanti banchi rimangono senza sedia? "
                FormEs01.NumeroEsatto = NBanchi
            Case 5
                TestoConsegna = "Ci sono " & NumLett(N) & " banchi e " & NumLett(NSedie) & " sedie. "
                TestoConsegna += "Avvicino ad ogni sedia un banco. Quanti banchi rimangono senza sedia? "
                FormEs01.NumeroEsatto = NBanchi
            ' Cases 6, 7, 10 and 14 ask for the desks, which are N. Cases 8, 9, 11 and 15 ask for
            ' the chairs, which are NSedie.
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie. I banchi sono uno in più delle sedie. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie. I banchi sono " & NumLett(NBanchi) & " in più delle sedie. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie. Le sedie sono una in meno rispetto ai banchi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie. Le sedie sono " & NumLett(NBanchi) & " in meno rispetto ai banchi. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. I banchi sono uno in più delle sedie. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. I banchi sono " & NumLett(NBanchi) & " in più delle sedie. "
                End If
                TestoConsegna += "Quante sono le sedie? "
                FormEs01.NumeroEsatto = NSedie
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. Le sedie sono una in meno rispetto ai banchi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. Le sedie sono " & NumLett(NBanchi) & " in meno rispetto ai banchi. "
                End If
                TestoConsegna += "Quante sono le sedie? "
                FormEs01.NumeroEsatto = NSedie
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie. Avvicino una sedia ad ogni banco; un banco rimane senza sedia. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie. Avvicino una sedia ad ogni banco; " & NumLett(NBanchi) & " banchi rimangono senza sedia. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = N
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. Avvicino una sedia ad ogni banco; un banco rimane senza sedia. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. Avvicino una sedia ad ogni banco; " & NumLett(NBanchi) & " banchi rimangono senza sedia. "
                End If
                TestoConsegna += "Quante sono le sedie? "
                FormEs01.NumeroEsatto = NSedie
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie e " & NumLett(N) & " banchi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NBanchi
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NSedie) & " sedie e " & NumLett(N) & " banchi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NBanchi
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NBanchi = 1 Then
                    TestoConsegna = "I banchi sono uno in più delle sedie, che sono " & NumLett(NSedie) & ". "
                Else
                    TestoConsegna = "I banchi sono " & NumLett(NBanchi) & " in più delle sedie, che sono " & NumLett(NSedie) & ". "
                End If
                TestoConsegna += "Quanti sono I banchi? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NBanchi = 1 Then
                    TestoConsegna = "Le sedie sono una in meno rispetto ai banchi, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "Le sedie sono " & NumLett(NBanchi) & " in meno rispetto ai banchi, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quante sono le sedie? "
                FormEs01.NumeroEsatto = NSedie
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Desks and books over scene a02, with the same sixteen cases as CreaProblema1. NBanchi is the
    ''' smaller group, NLibri the difference, and N the number of books.
    ''' </summary>
    Public Sub CreaProblema3()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a02.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ''''''''''''''''''''''''''''''''
        ' caso 3 - riprende caso 1
        ''''''''''''''''''''''''''''''''
        Dim NBanchi As Integer = MioRandom.Next(2, 11)
        ' NLibri is the difference, not the number of books named in the text.
        Dim NLibri As Integer = MioRandom.Next(2, 11)
        ' Keeps desks plus the difference within ten. After a redraw NLibri can be 1, which the
        ' singular branches below handle.
        While NBanchi + NLibri > 10
            NBanchi = MioRandom.Next(2, 11)
            NLibri = MioRandom.Next(1, 11)
        End While
        ' Example: NBanchi = 5 and NLibri = 2 give N = 7: five desks and seven books, with 2 books
        ' left over or in excess.
        N = NBanchi + NLibri
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""


        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " libri. "
                TestoConsegna += "Quanti sono i libri in più rispetto ai banchi? "
                FormEs01.NumeroEsatto = NLibri
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " libri. "
                TestoConsegna += "Quanti sono i banchi in meno rispetto ai libri? "
                FormEs01.NumeroEsatto = NLibri
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri e " & NumLett(NBanchi) & " banchi. "
                TestoConsegna += "Quanti sono i libri in più rispetto ai banchi? "
                FormEs01.NumeroEsatto = NLibri
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri e " & NumLett(NBanchi) & " banchi. "
                TestoConsegna += "Quanti sono i banchi in meno rispetto ai libri? "
                FormEs01.NumeroEsatto = NLibri
            ' Putting one book on each desk leaves NLibri books, so the answer is the difference,
            ' as in the compare cases.
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Avvicino un ... blu ad ogni ... rosato; ... blu rimangono senza ... rosato. " - " Quanti sono i ... "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " libri. "
                TestoConsegna += "Su ogni banco appoggio un libro. Quanti libri rimangono? "
                FormEs01.NumeroEsatto = NLibri
            Case 5
                TestoConsegna = "Ci sono " & NumLett(N) & " libri e " & NumLett(NBanchi) & " banchi. "
                TestoConsegna += "Su ogni banco appoggio un libro. Quanti libri rimangono? "
                FormEs01.NumeroEsatto = NLibri
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NLibri = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. I libri sono uno in più rispetto ai banchi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. I libri sono " & NumLett(NLibri) & " in più rispetto ai banchi. "
                End If
                TestoConsegna += "Quanti sono i libri? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NLibri = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. I banchi sono uno in meno rispetto ai libri. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. I banchi sono " & NumLett(NLibri) & " in meno rispetto ai libri. "
                End If
                TestoConsegna += "Quanti sono i libri? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                If NLibri = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri. i libri sono uno in più rispetto ai banchi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri. i libri sono " & NumLett(NLibri) & " in più rispetto ai banchi. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = NBanchi
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                If NLibri = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri. I banchi sono uno in meno rispetto ai libri. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri. I banchi sono " & NumLett(NLibri) & " in meno rispetto ai libri. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = NBanchi
            ' The leftover count NLibri plus the NBanchi desks gives the book total N asked for.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NLibri = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. Appoggio un libro su ogni banco; rimane un libro. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi. Appoggio un libro su ogni banco; rimangono " & NumLett(NLibri) & " libri. "
                End If
                TestoConsegna += "Quanti sono i libri? "
                FormEs01.NumeroEsatto = N
            ' Here the book total N and the leftover count are given, so the desks asked for are
            ' NBanchi.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NLibri = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri. Appoggio un libro su ogni banco; rimane un libro. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri. Appoggio un libro su ogni banco; rimangono " & NumLett(NLibri) & " libri. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = NBanchi
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " libri. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibri
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NBanchi) & " banchi e " & NumLett(N) & " libri. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibri
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibri = 1 Then
                    TestoConsegna = "i libri sono uno in più rispetto ai banchi, che sono " & NumLett(NBanchi) & ". "
                Else
                    TestoConsegna = "i libri sono " & NumLett(NLibri) & " in più rispetto ai banchi, che sono " & NumLett(NBanchi) & ". "
                End If
                TestoConsegna += "Quanti sono i libri? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibri = 1 Then
                    TestoConsegna = "I banchi sono uno in meno rispetto ai libri, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I banchi sono " & NumLett(NLibri) & " in meno rispetto ai libri, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = NBanchi
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Mirror of CreaProblema3 over scene a02. The books are the smaller group, NBanchi holds the
    ''' difference, and the desks are the N group.
    ''' </summary>
    Public Sub CreaProblema4()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a02.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   caso 4 - riflesso del caso 3
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim NLibri As Integer = MioRandom.Next(2, 11)
        ' NBanchi is the difference in this method; the desks named in the text are N.
        Dim NBanchi As Integer = MioRandom.Next(2, 11)
        ' Redraw until books plus difference is at most ten. The second value comes from Next(1,
        ' 11), so a difference of 1 is possible.
        While NLibri + NBanchi > 10
            NLibri = MioRandom.Next(2, 11)
            NBanchi = MioRandom.Next(1, 11)
        End While
        ' Example: NLibri = 3 and NBanchi = 4 give N = 7: three books and seven desks, four of
        ' them without a book.
        N = NLibri + NBanchi
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri e " & NumLett(N) & " banchi. "
                TestoConsegna += "Quanti sono i banchi in più rispetto ai libri? "
                FormEs01.NumeroEsatto = NBanchi
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri e " & NumLett(N) & " banchi. "
                TestoConsegna += "Quanti sono i libri in meno rispetto ai banchi? "
                FormEs01.NumeroEsatto = NBanchi
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " banchi e " & NumLett(NLibri) & " libri. "
                TestoConsegna += "Quanti sono i banchi in più rispetto ai libri? "
                FormEs01.NumeroEsatto = NBanchi
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " banchi e " & NumLett(NLibri) & " libri. "
                TestoConsegna += "Quanti sono i libri in meno rispetto ai banchi? "
                FormEs01.NumeroEsatto = NBanchi
            ' With one book per desk, NBanchi desks stay empty, and that is the answer.
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Avvicino un ... blu ad ogni ... rosato; ... blu rimangono senza ... rosato. " - " Quanti sono i ... "
                TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri e " & NumLett(N) & " banchi. "
                TestoConsegna += "Appoggio un libro su ogni banco. Quanti banchi rimangono senza libro? "
                FormEs01.NumeroEsatto = NBanchi
            Case 5
                TestoConsegna = "Ci sono " & NumLett(N) & " banchi e " & NumLett(NLibri) & " libri. "
                TestoConsegna += "Appoggio un libro su ogni banco. Quanti banchi rimangono senza libro? "
                FormEs01.NumeroEsatto = NBanchi
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri. I banchi sono uno in più rispetto ai libri. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri. I banchi sono " & NumLett(NBanchi) & " in più rispetto ai libri. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri. I libri sono uno in meno rispetto ai banchi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri. I libri sono " & NumLett(NBanchi) & " in meno rispetto ai banchi. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. I banchi sono uno in più rispetto ai libri. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. I banchi sono " & NumLett(NBanchi) & " in più rispetto ai libri. "
                End If
                TestoConsegna += "Quanti sono i libri? "
                FormEs01.NumeroEsatto = NLibri
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. I libri sono uno in meno rispetto ai banchi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. I libri sono " & NumLett(NBanchi) & " in meno rispetto ai banchi. "
                End If
                TestoConsegna += "Quanti sono i libri? "
                FormEs01.NumeroEsatto = NLibri
            ' The empty desks, NBanchi, plus the books, NLibri, give the desk total N asked for.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri. Appoggio un libro su ogni banco; un banco rimane senza libro. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri. Appoggio un libro su ogni banco; " & NumLett(NBanchi) & " banchi rimangono senza libro. "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = N
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NBanchi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. Appoggio un libro su ogni banco; un banco rimane senza libro. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " banchi. Appoggio un libro su ogni banco; " & NumLett(NBanchi) & " banchi rimangono senza libro. "
                End If
                TestoConsegna += "Quanti sono i libri? "
                FormEs01.NumeroEsatto = NLibri
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri e " & NumLett(N) & " banchi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NBanchi
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibri) & " libri e " & NumLett(N) & " banchi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NBanchi
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NBanchi = 1 Then
                    TestoConsegna = "I banchi sono uno in più rispetto ai libri, che sono " & NumLett(NLibri) & ". "
                Else
                    TestoConsegna = "I banchi sono " & NumLett(NBanchi) & " in più rispetto ai libri, che sono " & NumLett(NLibri) & ". "
                End If
                TestoConsegna += "Quanti sono i banchi? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NBanchi = 1 Then
                    TestoConsegna = "I libri sono uno in meno rispetto ai banchi, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I libri sono " & NumLett(NBanchi) & " in meno rispetto ai banchi, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i libri? "
                FormEs01.NumeroEsatto = NLibri
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Red and blue books over scene a03. Unlike problems 1 to 4, Cases 4 and 5 are additions and
    ''' Cases 8 and 9 are part-and-whole questions. These four redraw their own numbers and reuse N
    ''' as an addend.
    ''' </summary>
    Public Sub CreaProblema5()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a03.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ''''''''''''''''''''''''''''''''
        ' caso 5
        ''''''''''''''''''''''''''''''''
        Dim NLibriBlu As Integer = MioRandom.Next(2, 11)
        ' NLibriRossi is the difference and N the number of red books, except in Cases 4, 5, 8 and
        ' 9.
        Dim NLibriRossi As Integer = MioRandom.Next(2, 11)
        ' Redraw until blue plus difference is at most ten, which keeps N within ten for the
        ' compare and pairing cases.
        While NLibriBlu + NLibriRossi > 10
            NLibriBlu = MioRandom.Next(2, 11)
            NLibriRossi = MioRandom.Next(1, 11)
        End While
        ' Example: NLibriBlu = 3 and NLibriRossi = 4 give N = 7: three blue books and seven red
        ' ones.
        N = NLibriBlu + NLibriRossi
        ' Sixteen values, one for each Case from 0 to 15.
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            ' Cases 0 to 3, 12 and 13 answer with the difference NLibriRossi, whatever order the
            ' colours are named in.
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu e " & NumLett(N) & " libri rossi. "
                TestoConsegna += "Quanti sono i libri rossi in più rispetto ai libri blu? "
                FormEs01.NumeroEsatto = NLibriRossi
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu e " & NumLett(N) & " libri rossi. "
                TestoConsegna += "Quanti sono i libri blu in meno rispetto ai libri rossi? "
                FormEs01.NumeroEsatto = NLibriRossi
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri rossi e " & NumLett(NLibriBlu) & " libri blu. "
                TestoConsegna += "Quanti sono i libri rossi in più rispetto ai libri blu? "
                FormEs01.NumeroEsatto = NLibriRossi
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri rossi e " & NumLett(NLibriBlu) & " libri blu. "
                TestoConsegna += "Quanti sono i libri blu in meno rispetto ai libri rossi? "
                FormEs01.NumeroEsatto = NLibriRossi
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' In cases 4, 5, 8 and 9, N no longer means the sum. It is reused as the second
                ' addend, and the pair is redrawn until NLibriBlu + N is at most ten. If the loop
                ' does not run, N keeps the old sum: NLibriBlu = 2 and NLibriRossi = 2 leave N =
                ' 4, the text says two blue books and four red ones, and the answer is 6. After a
                ' redraw NLibriRossi no longer relates to these numbers, and these cases do not
                ' read it.
                While NLibriBlu + N > 10
                    NLibriBlu = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu e " & NumLett(N) & " libri rossi. "
                TestoConsegna += "Quanti libri? "
                ' The total of the two groups named in the text. It is at most ten because of the
                ' loop above.
                FormEs01.NumeroEsatto = NLibriBlu + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                ' Same redraw as Case 4: only the order in which the colours are named changes.
                While NLibriBlu + N > 10
                    NLibriBlu = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " libri rossi e " & NumLett(NLibriBlu) & " libri blu. "
                TestoConsegna += "Quanti libri? "
                FormEs01.NumeroEsatto = NLibriBlu + N
            ' The blue count and the difference are given, so the red total N is asked.
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NLibriRossi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu. I libri rossi sono uno in più rispetto ai libri blu. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu. I libri rossi sono " & NumLett(NLibriRossi) & " in più rispetto ai libri blu. "
                End If
                TestoConsegna += "Quanti sono i libri rossi? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NLibriRossi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu. I libri blu sono uno in meno rispetto ai libri rossi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu. I libri blu sono " & NumLett(NLibriRossi) & " in meno rispetto ai libri rossi. "
                End If
                TestoConsegna += "Quanti sono i libri rossi? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The same redraw as Case 4 keeps the total within ten. The text gives the total
                ' and the red part N, and asks for the blue part, NLibriBlu.
                While NLibriBlu + N > 10
                    NLibriBlu = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                ' A single red book gets its own sentence, "C'è un libro rosso".
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu + N) & " libri. C'è un libro rosso e gli altri sono blu. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu + N) & " libri. I libri rossi sono " & NumLett(N) & " e gli altri sono blu. "
                End If
                TestoConsegna += "Quanti sono i libri blu? "
                FormEs01.NumeroEsatto = NLibriBlu
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' Same redraw. Here the text gives the total and the blue part, and the answer is
                ' the red part, N. Example: NLibriBlu = 3 and N = 5 give "otto libri" and the
                ' answer 5.
                While NLibriBlu + N > 10
                    NLibriBlu = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NLibriBlu = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu + N) & " libri. C'è un libro blu e gli altri sono rossi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu + N) & " libri. I libri blu sono " & NumLett(NLibriBlu) & " e gli altri sono rossi. "
                End If
                TestoConsegna += "Quanti sono i libri rossi? "
                FormEs01.NumeroEsatto = N
            ' Pairing each blue book with a red one leaves NLibriRossi red books, so the red total
            ' asked for is N. Example: three blue books with four red books left over give 7.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NLibriRossi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu. Se ad ogni libro blu metto vicino un libro rosso, rimane un libro rosso. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu. Se ad ogni libro blu metto vicino un libro rosso, rimangono " & NumLett(NLibriRossi) & " libri rossi. "
                End If
                TestoConsegna += "Quanti sono i libri rossi? "
                FormEs01.NumeroEsatto = N
            ' The red total N and the red books left over are given, so the answer is N minus the
            ' leftover, that is NLibriBlu. Example: seven red books with four left over give 3.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NLibriRossi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri rossi. Se ad ogni libro blu metto vicino un libro rosso, rimane un libro rosso. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri rossi.Se ad ogni libro blu metto vicino un libro rosso, rimangono " & NumLett(NLibriRossi) & " libri rossi. "
                End If
                TestoConsegna += "Quanti sono i libri blu? "
                FormEs01.NumeroEsatto = NLibriBlu
            ' The bare difference question again answers with NLibriRossi.
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu e " & NumLett(N) & " libri rossi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibriRossi
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibriBlu) & " libri blu e " & NumLett(N) & " libri rossi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibriRossi
            ' The difference comes first and the blue count last; the answer is still the red
            ' total N.
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibriRossi = 1 Then
                    TestoConsegna = "i libri rossi sono uno in più rispetto ai libri blu, che sono " & NumLett(NLibriBlu) & ". "
                Else
                    TestoConsegna = "i libri rossi sono " & NumLett(NLibriRossi) & " in più rispetto ai libri blu, che sono " & NumLett(NLibriBlu) & ". "
                End If
                TestoConsegna += "Quanti sono i libri rossi? "
                FormEs01.NumeroEsatto = N
            ' The red total N comes last in the sentence, and the blue books asked for are
            ' NLibriBlu.
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibriRossi = 1 Then
                    TestoConsegna = "I libri blu sono uno in meno rispetto ai libri rossi, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I libri blu sono " & NumLett(NLibriRossi) & " in meno rispetto ai libri rossi, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i libri blu? "
                FormEs01.NumeroEsatto = NLibriBlu
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Mirror of CreaProblema5 with the colours swapped. The red books are the smaller group,
    ''' NLibriBlu is the difference, and the blue books are N. It uses scene a03.
    ''' </summary>
    Public Sub CreaProblema6()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a03.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ''''''''''''''''''''''''''''''''
        ' caso 6 - riflesso del caso 5
        ''''''''''''''''''''''''''''''''
        Dim NLibriRossi As Integer = MioRandom.Next(2, 11)
        ' NLibriBlu is the difference here, not a count named in the text, except where Cases 8
        ' and 9 reuse N.
        Dim NLibriBlu As Integer = MioRandom.Next(2, 11)
        ' Keeps red plus difference within ten. After a redraw the difference can be 1.
        While NLibriRossi + NLibriBlu > 10
            NLibriRossi = MioRandom.Next(2, 11)
            NLibriBlu = MioRandom.Next(1, 11)
        End While
        ' Example: NLibriRossi = 2 and NLibriBlu = 5 give N = 7: two red books and seven blue
        ' ones.
        N = NLibriRossi + NLibriBlu
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi e " & NumLett(N) & " libri blu. "
                TestoConsegna += "Quanti sono i libri blu in più rispetto ai libri rossi? "
                FormEs01.NumeroEsatto = NLibriBlu
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi e " & NumLett(N) & " libri blu. "
                TestoConsegna += "Quanti sono i libri rossi in meno rispetto ai libri blu? "
                FormEs01.NumeroEsatto = NLibriBlu
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri blu e " & NumLett(NLibriRossi) & " libri rossi. "
                TestoConsegna += "Quanti sono i libri blu in più rispetto ai libri rossi? "
                FormEs01.NumeroEsatto = NLibriBlu
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri blu e " & NumLett(NLibriRossi) & " libri rossi. "
                TestoConsegna += "Quanti sono i libri rossi in meno rispetto ai libri blu? "
                FormEs01.NumeroEsatto = NLibriBlu
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' As in CreaProblema5, N becomes the blue addend here, and the pair is redrawn
                ' until the total is at most ten. If no redraw happens, N keeps the old sum:
                ' NLibriRossi = 2 and N = 6 give eight books in all.
                While NLibriRossi + N > 10
                    NLibriRossi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi e " & NumLett(N) & " libri blu. "
                TestoConsegna += "Quanti libri? "
                FormEs01.NumeroEsatto = NLibriRossi + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                ' Same rule as Case 4, with the colours named in the other order.
                While NLibriRossi + N > 10
                    NLibriRossi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " libri blu e " & NumLett(NLibriRossi) & " libri rossi. "
                TestoConsegna += "Quanti libri? "
                FormEs01.NumeroEsatto = NLibriRossi + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NLibriBlu = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi. I libri blu sono uno in più rispetto ai libri rossi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi. I libri blu sono " & NumLett(NLibriBlu) & " in più rispetto ai libri rossi. "
                End If
                TestoConsegna += "Quanti sono i libri blu? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NLibriBlu = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi. I libri rossi sono uno in meno rispetto ai libri blu. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi. I libri rossi sono " & NumLett(NLibriBlu) & " in meno rispetto ai libri blu. "
                End If
                TestoConsegna += "Quanti sono i libri blu? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total is given together with the blue part N, and the red part, NLibriRossi,
                ' is asked. The loop keeps the total within ten.
                While NLibriRossi + N > 10
                    NLibriRossi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi + N) & " libri. C'è un libro blu e gli altri sono rossi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi + N) & " libri. I libri blu sono " & NumLett(N) & " e gli altri sono rossi. "
                End If
                TestoConsegna += "Quanti sono i libri rossi? "
                FormEs01.NumeroEsatto = NLibriRossi
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total and the red part are given, and the blue part N is the answer.
                While NLibriRossi + N > 10
                    NLibriRossi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NLibriRossi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi + N) & " libri. C'è un libro rosso e gli altri sono blu. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi + N) & " libri. I libri rossi sono " & NumLett(NLibriRossi) & " e gli altri sono blu. "
                End If
                TestoConsegna += "Quanti sono i libri blu? "
                FormEs01.NumeroEsatto = N
            ' Pairing each red book with a blue one leaves NLibriBlu blue books, so the blue total
            ' asked for is N.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NLibriBlu = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi. Se ad ogni libro rosso metto vicino un libro blu, rimane un libro blu. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi. Se ad ogni libro rosso metto vicino un libro blu, rimangono " & NumLett(NLibriBlu) & " libri blu. "
                End If
                TestoConsegna += "Quanti sono i libri blu? "
                FormEs01.NumeroEsatto = N
            ' The blue total N and the leftover are given; the answer is the red count
            ' NLibriRossi.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NLibriBlu = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri blu. Se ad ogni libro rosso metto vicino un libro blu, rimane un libro blu. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri blu.Se ad ogni libro rosso metto vicino un libro blu, rimangono " & NumLett(NLibriBlu) & " libri blu. "
                End If
                TestoConsegna += "Quanti sono i libri rossi? "
                FormEs01.NumeroEsatto = NLibriRossi
            ' Cases 12 and 13 are the same bare difference question, so it comes up twice as often
            ' as the others.
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi e " & NumLett(N) & " libri blu. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibriBlu
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibriRossi) & " libri rossi e " & NumLett(N) & " libri blu. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibriBlu
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibriBlu = 1 Then
                    TestoConsegna = "i libri blu sono uno in più rispetto ai libri rossi, che sono " & NumLett(NLibriRossi) & ". "
                Else
                    TestoConsegna = "i libri blu sono " & NumLett(NLibriBlu) & " in più rispetto ai libri rossi, che sono " & NumLett(NLibriRossi) & ". "
                End If
                TestoConsegna += "Quanti sono i libri blu? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibriBlu = 1 Then
                    TestoConsegna = "I libri rossi sono uno in meno rispetto ai libri blu, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I libri rossi sono " & NumLett(NLibriBlu) & " in meno rispetto ai libri blu, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i libri rossi? "
                FormEs01.NumeroEsatto = NLibriRossi
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Open and closed books over scene a04. NLibriChiusi is the smaller group, NLibriAperti the
    ''' difference, and N the open books, with the same reuse of N in Cases 4, 5, 8 and 9 as in
    ''' CreaProblema5.
    ''' </summary>
    Public Sub CreaProblema7()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a04.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ''''''''''''''''''''''''''''''''
        ' caso 7
        ''''''''''''''''''''''''''''''''
        Dim NLibriChiusi As Integer = MioRandom.Next(2, 11)
        ' NLibriAperti starts at 2 or more and can become 1 only through the redraw below, which
        ' is when the singular sentences apply.
        Dim NLibriAperti As Integer = MioRandom.Next(2, 11)
        ' Keeps closed books plus the difference within ten, so N is at most ten.
        While NLibriChiusi + NLibriAperti > 10
            NLibriChiusi = MioRandom.Next(2, 11)
            NLibriAperti = MioRandom.Next(1, 11)
        End While
        ' Example: NLibriChiusi = 4 and NLibriAperti = 2 give N = 6: four closed books and six
        ' open ones.
        N = NLibriChiusi + NLibriAperti
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi e " & NumLett(N) & " libri aperti. "
                TestoConsegna += "Quanti sono i libri aperti in più rispetto ai libri chiusi? "
                FormEs01.NumeroEsatto = NLibriAperti
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi e " & NumLett(N) & " libri aperti. "
                TestoConsegna += "Quanti sono i libri chiusi in meno rispetto ai libri aperti? "
                FormEs01.NumeroEsatto = NLibriAperti
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri aperti e " & NumLett(NLibriChiusi) & " libri chiusi. "
                TestoConsegna += "Quanti sono i libri aperti in più rispetto ai libri chiusi? "
                FormEs01.NumeroEsatto = NLibriAperti
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri aperti e " & NumLett(NLibriChiusi) & " libri chiusi. "
                TestoConsegna += "Quanti sono i libri chiusi in meno rispetto ai libri aperti? "
                FormEs01.NumeroEsatto = NLibriAperti
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' N is reused as the number of open books in the addition, and the pair is redrawn
                ' until the total is at most ten. If the loop does not run, N keeps the earlier
                ' sum.
                While NLibriChiusi + N > 10
                    NLibriChiusi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi e " & NumLett(N) & " libri aperti. "
                TestoConsegna += "Quanti libri? "
                FormEs01.NumeroEsatto = NLibriChiusi + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                While NLibriChiusi + N > 10
                    NLibriChiusi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " libri aperti e " & NumLett(NLibriChiusi) & " libri chiusi. "
                TestoConsegna += "Quanti libri? "
                FormEs01.NumeroEsatto = NLibriChiusi + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NLibriAperti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi. I libri aperti sono uno in più rispetto ai libri chiusi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi. I libri aperti sono " & NumLett(NLibriAperti) & " in più rispetto ai libri chiusi. "
                End If
                TestoConsegna += "Quanti sono i libri aperti? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NLibriAperti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi. I libri chiusi sono uno in meno rispetto ai libri aperti. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi. I libri chiusi sono " & NumLett(NLibriAperti) & " in meno rispetto ai libri aperti. "
                End If
                TestoConsegna += "Quanti sono i libri aperti? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total is given together with the open part N; the closed part, NLibriChiusi,
                ' is the answer.
                While NLibriChiusi + N > 10
                    NLibriChiusi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi + N) & " libri. C'è un libro aperto e gli altri sono chiusi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi + N) & " libri. I libri aperti sono " & NumLett(N) & " e gli altri sono chiusi. "
                End If
                TestoConsegna += "Quanti sono i libri chiusi? "
                FormEs01.NumeroEsatto = NLibriChiusi
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total is given together with the closed part; the open part N is the answer.
                While NLibriChiusi + N > 10
                    NLibriChiusi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NLibriChiusi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi + N) & " libri. C'è un libro chiuso e gli altri sono aperti. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi + N) & " libri. I libri chiusi sono " & NumLett(NLibriChiusi) & " e gli altri sono aperti. "
                End If
                TestoConsegna += "Quanti sono i libri aperti? "
                FormEs01.NumeroEsatto = N
            ' Pairing leaves NLibriAperti open books over, so the open total asked for is N.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NLibriAperti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi. Se ad ogni libro chiuso metto vicino un libro aperto, rimane un libro aperto. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi. Se ad ogni libro chiuso metto vicino un libro aperto, rimangono " & NumLett(NLibriAperti) & " libri aperti. "
                End If
                TestoConsegna += "Quanti sono i libri aperti? "
                FormEs01.NumeroEsatto = N
            ' The open total N and the leftover are given, so the answer is N minus the leftover,
            ' that is NLibriChiusi.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NLibriAperti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri aperti. Se ad ogni libro chiuso metto vicino un libro aperto, rimane un libro aperto. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri aperti.Se ad ogni libro chiuso metto vicino un libro aperto, rimangono " & NumLett(NLibriAperti) & " libri aperti. "
                End If
                TestoConsegna += "Quanti sono i libri chiusi? "
                FormEs01.NumeroEsatto = NLibriChiusi
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi e " & NumLett(N) & " libri aperti. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibriAperti
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibriChiusi) & " libri chiusi e " & NumLett(N) & " libri aperti. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibriAperti
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibriAperti = 1 Then
                    TestoConsegna = "i libri aperti sono uno in più rispetto ai libri chiusi, che sono " & NumLett(NLibriChiusi) & ". "
                Else
                    TestoConsegna = "i libri aperti sono " & NumLett(NLibriAperti) & " in più rispetto ai libri chiusi, che sono " & NumLett(NLibriChiusi) & ". "
                End If
                TestoConsegna += "Quanti sono i libri aperti? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibriAperti = 1 Then
                    TestoConsegna = "I libri chiusi sono uno in meno rispetto ai libri aperti, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I libri chiusi sono " & NumLett(NLibriAperti) & " in meno rispetto ai libri aperti, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i libri chiusi? "
                FormEs01.NumeroEsatto = NLibriChiusi
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Mirror of CreaProblema7 over scene a04. The open books are the smaller group, NLibriChiusi
    ''' is the difference, and the closed books are N.
    ''' </summary>
    Public Sub CreaProblema8()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' caso 8
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a04.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ' NLibriChiusi is the difference here; the closed books named in the text are N.
        Dim NLibriAperti As Integer = MioRandom.Next(2, 11)
        Dim NLibriChiusi As Integer = MioRandom.Next(2, 11)
        ' Redraw until open books plus the difference is at most ten; the redraw allows a
        ' difference of 1.
        While NLibriAperti + NLibriChiusi > 10
            NLibriAperti = MioRandom.Next(2, 11)
            NLibriChiusi = MioRandom.Next(1, 11)
        End While
        ' Example: NLibriAperti = 3 and NLibriChiusi = 3 give N = 6: three open books and six
        ' closed ones.
        N = NLibriAperti + NLibriChiusi
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti e " & NumLett(N) & " libri chiusi. "
                TestoConsegna += "Quanti sono i libri chiusi in più rispetto ai libri aperti? "
                FormEs01.NumeroEsatto = NLibriChiusi
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti e " & NumLett(N) & " libri chiusi. "
                TestoConsegna += "Quanti sono i libri aperti in meno rispetto ai libri chiusi? "
                FormEs01.NumeroEsatto = NLibriChiusi
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri chiusi e " & NumLett(NLibriAperti) & " libri aperti. "
                TestoConsegna += "Quanti sono i libri chiusi in più rispetto ai libri aperti? "
                FormEs01.NumeroEsatto = NLibriChiusi
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " libri chiusi e " & NumLett(NLibriAperti) & " libri aperti. "
                TestoConsegna += "Quanti sono i libri aperti in meno rispetto ai libri chiusi? "
                FormEs01.NumeroEsatto = NLibriChiusi
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' The addition reuses N as the closed count and redraws until the sum is at most
                ' ten. If the loop does not run, N keeps the earlier sum.
                While NLibriAperti + N > 10
                    NLibriAperti = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti e " & NumLett(N) & " libri chiusi. "
                TestoConsegna += "Quanti libri? "
                FormEs01.NumeroEsatto = NLibriAperti + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                While NLibriAperti + N > 10
                    NLibriAperti = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " libri chiusi e " & NumLett(NLibriAperti) & " libri aperti. "
                TestoConsegna += "Quanti libri? "
                FormEs01.NumeroEsatto = NLibriAperti + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NLibriChiusi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti. I libri chiusi sono uno in più rispetto ai libri aperti. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti. I libri chiusi sono " & NumLett(NLibriChiusi) & " in più rispetto ai libri aperti. "
                End If
                TestoConsegna += "Quanti sono i libri chiusi? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NLibriChiusi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti. I libri aperti sono uno in meno rispetto ai libri chiusi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti. I libri aperti sono " & NumLett(NLibriChiusi) & " in meno rispetto ai libri chiusi. "
                End If
                TestoConsegna += "Quanti sono i libri chiusi? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total and the closed part N are given, and the open part NLibriAperti is
                ' asked.
                While NLibriAperti + N > 10
                    NLibriAperti = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti + N) & " libri. C'è un libro chiuso e gli altri sono aperti. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti + N) & " libri. I libri chiusi sono " & NumLett(N) & " e gli altri sono aperti. "
                End If
                TestoConsegna += "Quanti sono i libri aperti? "
                FormEs01.NumeroEsatto = NLibriAperti
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total and the open part are given, and the closed part N is asked.
                While NLibriAperti + N > 10
                    NLibriAperti = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NLibriAperti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti + N) & " libri. C'è un libro aperto e gli altri sono chiusi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti + N) & " libri. I libri aperti sono " & NumLett(NLibriAperti) & " e gli altri sono chiusi. "
                End If
                TestoConsegna += "Quanti sono i libri chiusi? "
                FormEs01.NumeroEsatto = N
            ' Pairing each open book with a closed one leaves NLibriChiusi closed books over, so
            ' the closed total is N.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NLibriChiusi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti. Se ad ogni libro aperto metto vicino un libro chiuso, rimane un libro chiusi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti. Se ad ogni libro aperto metto vicino un libro chiuso, rimangono " & NumLett(NLibriChiusi) & " libri chiusi. "
                End If
                TestoConsegna += "Quanti sono i libri chiusi? "
                FormEs01.NumeroEsatto = N
            ' The closed total N and the leftover are given, so the open count NLibriAperti is the
            ' answer.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NLibriChiusi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri chiusi. Se ad ogni libro aperto metto vicino un libro chiuso, rimane un libro chiusi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " libri chiusi. Se ad ogni libro aperto metto vicino un libro chiuso, rimangono " & NumLett(NLibriChiusi) & " libri chiusi. "
                End If
                TestoConsegna += "Quanti sono i libri aperti? "
                FormEs01.NumeroEsatto = NLibriAperti
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti e " & NumLett(N) & " libri chiusi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibriChiusi
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NLibriAperti) & " libri aperti e " & NumLett(N) & " libri chiusi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NLibriChiusi
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibriChiusi = 1 Then
                    TestoConsegna = "i libri chiusi sono uno in più rispetto ai libri aperti, che sono " & NumLett(NLibriAperti) & ". "
                Else
                    TestoConsegna = "i libri chiusi sono " & NumLett(NLibriChiusi) & " in più rispetto ai libri aperti, che sono " & NumLett(NLibriAperti) & ". "
                End If
                TestoConsegna += "Quanti sono i libri chiusi? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NLibriChiusi = 1 Then
                    TestoConsegna = "I libri aperti sono uno in meno rispetto ai libri chiusi, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I libri aperti sono " & NumLett(NLibriChiusi) & " in meno rispetto ai libri chiusi, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i libri aperti? "
                FormEs01.NumeroEsatto = NLibriAperti
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Sitting and standing children over scene a05. NBambiniSeduti is the smaller group,
    ''' NBambiniInPiedi the difference, and N the standing children, with Cases 4, 5, 8 and 9
    ''' reusing N as in CreaProblema5.
    ''' </summary>
    Public Sub CreaProblema9()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' caso 9
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a05.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ' Both first draws use Next(2, 11), so a difference of 1 appears only after a redraw.
        Dim NBambiniSeduti As Integer = MioRandom.Next(2, 11)
        Dim NBambiniInPiedi As Integer = MioRandom.Next(2, 11)
        ' Keeps sitting plus the difference within ten, so the standing count N stays within ten.
        While NBambiniSeduti + NBambiniInPiedi > 10
            NBambiniSeduti = MioRandom.Next(2, 11)
            NBambiniInPiedi = MioRandom.Next(1, 11)
        End While
        ' Example: NBambiniSeduti = 3 and NBambiniInPiedi = 4 give N = 7: three sitting children
        ' and seven standing.
        N = NBambiniSeduti + NBambiniInPiedi
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti e " & NumLett(N) & " bambini in piedi. "
                TestoConsegna += "Quanti sono i bambini in piedi in più rispetto ai bambini seduti? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti e " & NumLett(N) & " bambini in piedi. "
                TestoConsegna += "Quanti sono i bambini seduti in meno rispetto ai bambini in piedi? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini in piedi e " & NumLett(NBambiniSeduti) & " bambini seduti. "
                TestoConsegna += "Quanti sono i bambini in piedi in più rispetto ai bambini seduti? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini in piedi e " & NumLett(NBambiniSeduti) & " bambini seduti. "
                TestoConsegna += "Quanti sono i bambini seduti in meno rispetto ai bambini in piedi? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' N is reused as the number of standing children in the addition, and the pair is
                ' redrawn until the sum is at most ten. If the loop does not run, N keeps the
                ' earlier sum.
                While NBambiniSeduti + N > 10
                    NBambiniSeduti = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti e " & NumLett(N) & " bambini in piedi. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NBambiniSeduti + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                While NBambiniSeduti + N > 10
                    NBambiniSeduti = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini in piedi e " & NumLett(NBambiniSeduti) & " bambini seduti. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NBambiniSeduti + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NBambiniInPiedi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti. I bambini in piedi sono uno in più rispetto ai bambini seduti. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti. I bambini in piedi sono " & NumLett(NBambiniInPiedi) & " in più rispetto ai bambini seduti. "
                End If
                TestoConsegna += "Quanti sono i bambini in piedi? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NBambiniInPiedi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti. I bambini seduti sono uno in meno rispetto ai bambini in piedi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti. I bambini seduti sono " & NumLett(NBambiniInPiedi) & " in meno rispetto ai bambini in piedi. "
                End If
                TestoConsegna += "Quanti sono i bambini in piedi? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total and the standing part N are given; the sitting part, NBambiniSeduti,
                ' is the answer.
                While NBambiniSeduti + N > 10
                    NBambiniSeduti = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti + N) & " bambini. C'è un bambino in piedi e gli altri sono seduti. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti + N) & " bambini. I bambini in piedi sono " & NumLett(N) & " e gli altri sono seduti. "
                End If
                TestoConsegna += "Quanti sono i bambini seduti? "
                FormEs01.NumeroEsatto = NBambiniSeduti
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total and the sitting part are given; the standing part N is the answer.
                While NBambiniSeduti + N > 10
                    NBambiniSeduti = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NBambiniSeduti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti + N) & " bambini. C'è un bambino seduto e gli altri sono in piedi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti + N) & " bambini. I bambini seduti sono " & NumLett(NBambiniSeduti) & " e gli altri sono in piedi. "
                End If
                TestoConsegna += "Quanti sono i bambini in piedi? "
                FormEs01.NumeroEsatto = N
            ' Pairing each sitting child with a standing one leaves NBambiniInPiedi standing, so
            ' the standing total is N.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NBambiniInPiedi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti. Se ad ogni bambino seduto metto vicino un bambino in piedi, rimane un bambino in piedi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti. Se ad ogni bambino seduto metto vicino un bambino in piedi, rimangono " & NumLett(NBambiniInPiedi) & " bambini in piedi. "
                End If
                TestoConsegna += "Quanti sono i bambini in piedi? "
                FormEs01.NumeroEsatto = N
            ' The standing total N and the leftover are given, so the answer is the sitting count
            ' NBambiniSeduti.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NBambiniInPiedi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " bambini in piedi. Se ad ogni bambino seduto metto vicino un bambino in piedi, rimane un bambino in piedi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " bambini in piedi.Se ad ogni bambino seduto metto vicino un bambino in piedi, rimangono " & NumLett(NBambiniInPiedi) & " bambini in piedi. "
                End If
                TestoConsegna += "Quanti sono i bambini seduti? "
                FormEs01.NumeroEsatto = NBambiniSeduti
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti e " & NumLett(N) & " bambini in piedi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NBambiniSeduti) & " bambini seduti e " & NumLett(N) & " bambini in piedi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NBambiniInPiedi = 1 Then
                    TestoConsegna = "i bambini in piedi sono uno in più rispetto ai bambini seduti, che sono " & NumLett(NBambiniSeduti) & ". "
                Else
                    TestoConsegna = "i bambini in piedi sono " & NumLett(NBambiniInPiedi) & " in più rispetto ai bambini seduti, che sono " & NumLett(NBambiniSeduti) & ". "
                End If
                TestoConsegna += "Quanti sono i bambini in piedi? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NBambiniInPiedi = 1 Then
                    TestoConsegna = "I bambini seduti sono uno in meno rispetto ai bambini in piedi, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I bambini seduti sono " & NumLett(NBambiniInPiedi) & " in meno rispetto ai bambini in piedi, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i bambini seduti? "
                FormEs01.NumeroEsatto = NBambiniSeduti
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Mirror of CreaProblema9 over scene a05. The standing children are the smaller group,
    ''' NBambiniSeduti is the difference, and the sitting children are N.
    ''' </summary>
    Public Sub CreaProblema10()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' caso 10
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a05.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ' NBambiniSeduti is the difference in this method; the sitting children named in the text
        ' are N.
        Dim NBambiniInPiedi As Integer = MioRandom.Next(2, 11)
        Dim NBambiniSeduti As Integer = MioRandom.Next(2, 11)
        ' Redraw until standing plus difference is at most ten; after a redraw the difference can
        ' be 1.
        While NBambiniInPiedi + NBambiniSeduti > 10
            NBambiniInPiedi = MioRandom.Next(2, 11)
            NBambiniSeduti = MioRandom.Next(1, 11)
        End While
        ' Example: NBambiniInPiedi = 2 and NBambiniSeduti = 6 give N = 8: two standing children
        ' and eight sitting.
        N = NBambiniInPiedi + NBambiniSeduti
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi e " & NumLett(N) & " bambini seduti. "
                TestoConsegna += "Quanti sono i bambini seduti in più rispetto ai bambini in piedi? "
                FormEs01.NumeroEsatto = NBambiniSeduti
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi e " & NumLett(N) & " bambini seduti. "
                TestoConsegna += "Quanti sono i bambini in piedi in meno rispetto ai bambini seduti? "
                FormEs01.NumeroEsatto = NBambiniSeduti
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini seduti e " & NumLett(NBambiniInPiedi) & " bambini in piedi. "
                TestoConsegna += "Quanti sono i bambini seduti in più rispetto ai bambini in piedi? "
                FormEs01.NumeroEsatto = NBambiniSeduti
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini seduti e " & NumLett(NBambiniInPiedi) & " bambini in piedi. "
                TestoConsegna += "Quanti sono i bambini in piedi in meno rispetto ai bambini seduti? "
                FormEs01.NumeroEsatto = NBambiniSeduti
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' The addition reuses N as the sitting count and redraws until the sum is at most
                ' ten.
                While NBambiniInPiedi + N > 10
                    NBambiniInPiedi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi e " & NumLett(N) & " bambini seduti. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NBambiniInPiedi + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                While NBambiniInPiedi + N > 10
                    NBambiniInPiedi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini seduti e " & NumLett(NBambiniInPiedi) & " bambini in piedi. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NBambiniInPiedi + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NBambiniSeduti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi. I bambini seduti sono uno in più rispetto ai bambini in piedi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi. I bambini seduti sono " & NumLett(NBambiniSeduti) & " in più rispetto ai bambini in piedi. "
                End If
                TestoConsegna += "Quanti sono i bambini seduti? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NBambiniSeduti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi. I bambini in piedi sono uno in meno rispetto ai bambini seduti. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi. I bambini in piedi sono " & NumLett(NBambiniSeduti) & " in meno rispetto ai bambini seduti. "
                End If
                TestoConsegna += "Quanti sono i bambini seduti? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total and the sitting part N are given; the standing part, NBambiniInPiedi,
                ' is asked.
                While NBambiniInPiedi + N > 10
                    NBambiniInPiedi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi + N) & " bambini. C'è un bambino seduto e gli altri sono in piedi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi + N) & " bambini. I bambini seduti sono " & NumLett(N) & " e gli altri sono in piedi. "
                End If
                TestoConsegna += "Quanti sono i bambini in piedi? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total and the standing part are given; the sitting part N is asked.
                While NBambiniInPiedi + N > 10
                    NBambiniInPiedi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NBambiniInPiedi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi + N) & " bambini. C'è un bambino in piedi e gli altri sono seduti. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi + N) & " bambini. I bambini in piedi sono " & NumLett(NBambiniInPiedi) & " e gli altri sono seduti. "
                End If
                TestoConsegna += "Quanti sono i bambini seduti? "
                FormEs01.NumeroEsatto = N
            ' Pairing leaves NBambiniSeduti sitting children over, so the sitting total asked for
            ' is N.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NBambiniSeduti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi. Se ad ogni bambino in piedi metto vicino un bambino seduto, rimane un bambino seduto. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi. Se ad ogni bambino in piedi metto vicino un bambino seduto, rimangono " & NumLett(NBambiniSeduti) & " bambini seduti. "
                End If
                TestoConsegna += "Quanti sono i bambini seduti? "
                FormEs01.NumeroEsatto = N
            ' The sitting total N and the leftover are given, so the standing count
            ' NBambiniInPiedi is the answer.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NBambiniSeduti = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " bambini seduti. Se ad ogni bambino in piedi metto vicino un bambino seduto, rimane un bambino seduto. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " bambini seduti. Se ad ogni bambino in piedi metto vicino un bambino seduto, rimangono " & NumLett(NBambiniSeduti) & " bambini seduti. "
                End If
                TestoConsegna += "Quanti sono i bambini in piedi? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi e " & NumLett(N) & " bambini seduti. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NBambiniSeduti
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NBambiniInPiedi) & " bambini in piedi e " & NumLett(N) & " bambini seduti. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NBambiniSeduti
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NBambiniSeduti = 1 Then
                    TestoConsegna = "I bambini seduti sono uno in più rispetto ai bambini in piedi, che sono " & NumLett(NBambiniInPiedi) & ". "
                Else
                    TestoConsegna = "I bambini seduti sono " & NumLett(NBambiniSeduti) & " in più rispetto ai bambini in piedi, che sono " & NumLett(NBambiniInPiedi) & ". "
                End If
                TestoConsegna += "Quanti sono i bambini seduti? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NBambiniSeduti = 1 Then
                    TestoConsegna = "I bambini in piedi sono uno in meno rispetto ai bambini seduti, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I bambini in piedi sono " & NumLett(NBambiniSeduti) & " in meno rispetto ai bambini seduti, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i bambini in piedi? "
                FormEs01.NumeroEsatto = NBambiniInPiedi
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Raised and lowered hands over scene a06. NMaschi counts the children with the hand down,
    ''' NFemmine the difference, and N the children raising a hand. This scene has only fourteen
    ''' cases.
    ''' </summary>
    Public Sub CreaProblema11()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' caso 11
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a06.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ' NFemmine is the difference here, not a group named in the text.
        Dim NMaschi As Integer = MioRandom.Next(2, 11)
        Dim NFemmine As Integer = MioRandom.Next(2, 11)
        ' Keeps lowered hands plus the difference within ten, so N is at most ten.
        While NMaschi + NFemmine > 10
            NMaschi = MioRandom.Next(2, 11)
            NFemmine = MioRandom.Next(1, 11)
        End While
        ' Example: NMaschi = 4 and NFemmine = 3 give N = 7: four hands down and seven raised.
        N = NMaschi + NFemmine
        ' Next(14) yields 0 to 13, because this scene has no pairing questions. Here the bare
        ' difference questions are Cases 10 and 11, and the stated-difference questions are 12 and
        ' 13. A new Case needs this bound raised, otherwise it is never drawn.
        Scelta = MioRandom.Next(14)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata e " & NumLett(N) & " bambini che alzano la mano. "
                TestoConsegna += "Quanti sono i bambini che alzano la mano in più rispetto ai bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = NFemmine
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata e " & NumLett(N) & " bambini che alzano la mano. "
                TestoConsegna += "Quanti sono i bambini con la mano abbassata in meno rispetto ai bambini che alzano la mano? "
                FormEs01.NumeroEsatto = NFemmine
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini che alzano la mano e " & NumLett(NMaschi) & " bambini con la mano abbassata. "
                TestoConsegna += "Quanti sono i bambini che alzano la mano in più rispetto ai bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = NFemmine
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini che alzano la mano e " & NumLett(NMaschi) & " bambini con la mano abbassata. "
                TestoConsegna += "Quanti sono i bambini con la mano abbassata in meno rispetto ai bambini che alzano la mano? "
                FormEs01.NumeroEsatto = NFemmine
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' N is reused as the number of raised hands in the addition, and the pair is
                ' redrawn until the sum is at most ten. If the loop does not run, N keeps the
                ' earlier sum.
                While NMaschi + N > 10
                    NMaschi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata e " & NumLett(N) & " bambini che alzano la mano. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NMaschi + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                While NMaschi + N > 10
                    NMaschi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini che alzano la mano e " & NumLett(NMaschi) & " bambini con la mano abbassata. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NMaschi + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NFemmine = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata. I bambini che alzano la mano sono uno in più rispetto ai bambini con la mano abbassata. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata. I bambini che alzano la mano sono " & NumLett(NFemmine) & " in più rispetto ai bambini con la mano abbassata. "
                End If
                TestoConsegna += "Quanti sono i bambini che alzano la mano? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NFemmine = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata. I bambini con la mano abbassata sono uno in meno rispetto ai bambini che alzano la mano. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata. I bambini con la mano abbassata sono " & NumLett(NFemmine) & " in meno rispetto ai bambini che alzano la mano. "
                End If
                TestoConsegna += "Quanti sono i bambini che alzano la mano? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total and the raised hands N are given; the lowered hands, NMaschi, are the
                ' answer.
                While NMaschi + N > 10
                    NMaschi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi + N) & " bambini. C'è un bambino che alza la mano e gli altri sono con la mano abbassata. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi + N) & " bambini. I bambini che alzano la mano sono " & NumLett(N) & " e gli altri hanno la mano abbassata. "
                End If
                TestoConsegna += "Quanti sono i bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = NMaschi
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total and the lowered hands are given; the raised hands N are the answer.
                While NMaschi + N > 10
                    NMaschi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NMaschi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi + N) & " bambini. C'è un bambino con la mano abbassata e gli altri alzano la mano. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi + N) & " bambini. I bambini con la mano abbassata sono " & NumLett(NMaschi) & " e gli altri alzano la mano. "
                End If
                TestoConsegna += "Quanti sono i bambini che alzano la mano? "
                FormEs01.NumeroEsatto = N
            ' Cases 10 and 11 build the same bare difference question, answered with NFemmine.
            Case 10 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata e " & NumLett(N) & " bambini che alzano la mano. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NFemmine
            Case 11 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " bambini con la mano abbassata e " & NumLett(N) & " bambini che alzano la mano. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NFemmine
            ' The difference comes first and the lowered hands last; the answer is the raised
            ' total N.
            Case 12 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NFemmine = 1 Then
                    TestoConsegna = "i bambini che alzano la mano sono uno in più rispetto ai bambini con la mano abbassata, che sono " & NumLett(NMaschi) & ". "
                Else
                    TestoConsegna = "i bambini che alzano la mano sono " & NumLett(NFemmine) & " in più rispetto ai bambini con la mano abbassata, che sono " & NumLett(NMaschi) & ". "
                End If
                TestoConsegna += "Quanti sono i bambini che alzano la mano? "
                FormEs01.NumeroEsatto = N
            ' The raised total N comes last in the sentence; the lowered hands, NMaschi, are
            ' asked.
            Case 13 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NFemmine = 1 Then
                    TestoConsegna = "I bambini con la mano abbassata sono uno in meno rispetto ai bambini che alzano la mano, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I bambini con la mano abbassata sono " & NumLett(NFemmine) & " in meno rispetto ai bambini che alzano la mano, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = NMaschi
        End Select

        ' The text and NumeroEsatto are both set by the same Case before the text is shown.
        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Mirror of CreaProblema11 over scene a06. The raised hands are the smaller group, NMaschi is
    ''' the difference, and the lowered hands are N.
    ''' </summary>
    Public Sub CreaProblema12()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' caso 12
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a06.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ' NMaschi is the difference in this method; the lowered hands named in the text are N.
        Dim NFemmine As Integer = MioRandom.Next(2, 11)
        Dim NMaschi As Integer = MioRandom.Next(2, 11)
        ' Redraw until raised hands plus the difference is at most ten; the redraw allows a
        ' difference of 1.
        While NFemmine + NMaschi > 10
            NFemmine = MioRandom.Next(2, 11)
            NMaschi = MioRandom.Next(1, 11)
        End While
        ' Example: NFemmine = 5 and NMaschi = 2 give N = 7: five hands raised and seven down.
        N = NFemmine + NMaschi
        ' Fourteen values, 0 to 13, matching the Cases below; there are no pairing questions in
        ' this scene.
        Scelta = MioRandom.Next(14)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano e " & NumLett(N) & " bambini con la mano abbassata. "
                TestoConsegna += "Quanti sono i bambini con la mano abbassata in più rispetto ai bambini che alzano la mano? "
                FormEs01.NumeroEsatto = NMaschi
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano e " & NumLett(N) & " bambini con la mano abbassata. "
                TestoConsegna += "Quanti sono i bambini che alzano la mano in meno rispetto ai bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = NMaschi
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini con la mano abbassata e " & NumLett(NFemmine) & " bambini che alzano la mano. "
                TestoConsegna += "Quanti sono i bambini con la mano abbassata in più rispetto ai bambini che alzano la mano? "
                FormEs01.NumeroEsatto = NMaschi
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini con la mano abbassata e " & NumLett(NFemmine) & " bambini che alzano la mano. "
                TestoConsegna += "Quanti sono i bambini che alzano la mano in meno rispetto ai bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = NMaschi
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' The addition reuses N as the lowered count and redraws until the sum is at most
                ' ten.
                While NFemmine + N > 10
                    NFemmine = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano e " & NumLett(N) & " bambini con la mano abbassata. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NFemmine + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                While NFemmine + N > 10
                    NFemmine = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " bambini con la mano abbassata e " & NumLett(NFemmine) & " bambini che alzano la mano. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NFemmine + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NMaschi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano. I bambini con la mano abbassata sono uno in più rispetto ai bambini che alzano la mano. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano. I bambini con la mano abbassata sono " & NumLett(NMaschi) & " in più rispetto ai bambini che alzano la mano. "
                End If
                TestoConsegna += "Quanti sono i bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NMaschi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano. I bambini che alzano la mano sono uno in meno rispetto ai bambini con la mano abbassata. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano. I bambini che alzano la mano sono " & NumLett(NMaschi) & " in meno rispetto ai bambini con la mano abbassata. "
                End If
                TestoConsegna += "Quanti sono i bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total and the lowered part N are given; the raised part, NFemmine, is asked.
                While NFemmine + N > 10
                    NFemmine = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine + N) & " bambini. C'è un bambino con la mano abbassata e gli altri alzano la mano. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine + N) & " bambini. I bambini con la mano abbassata sono " & NumLett(N) & " e gli altri alzano la mano. "
                End If
                TestoConsegna += "Quanti sono i bambini che alzano la mano? "
                FormEs01.NumeroEsatto = NFemmine
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total and the raised part are given; the lowered part N is asked.
                While NFemmine + N > 10
                    NFemmine = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NFemmine = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine + N) & " bambini. C'è un bambino che alza la mano e gli altri sono con la mano abbassata. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine + N) & " bambini. I bambini che alzano la mano sono " & NumLett(NFemmine) & " e gli altri sono con la mano abbassata. "
                End If
                TestoConsegna += "Quanti sono i bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = N
            ' Cases 10 and 11 are the same bare difference question, answered with NMaschi.
            Case 10 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano e " & NumLett(N) & " bambini con la mano abbassata. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NMaschi
            Case 11 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " bambini che alzano la mano e " & NumLett(N) & " bambini con la mano abbassata. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NMaschi
            ' The difference comes first and the raised count last; the answer is the lowered
            ' total N.
            Case 12 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NMaschi = 1 Then
                    TestoConsegna = "I bambini con la mano abbassata sono uno in più rispetto ai bambini che alzano la mano, che sono " & NumLett(NFemmine) & ". "
                Else
                    TestoConsegna = "I bambini con la mano abbassata sono " & NumLett(NMaschi) & " in più rispetto ai bambini che alzano la mano, che sono " & NumLett(NFemmine) & ". "
                End If
                TestoConsegna += "Quanti sono i bambini con la mano abbassata? "
                FormEs01.NumeroEsatto = N
            Case 13 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NMaschi = 1 Then
                    TestoConsegna = "I bambini che alzano la mano sono uno in meno rispetto ai bambini con la mano abbassata, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I bambini che alzano la mano sono " & NumLett(NMaschi) & " in meno rispetto ai bambini con la mano abbassata, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i bambini che alzano la mano? "
                FormEs01.NumeroEsatto = NFemmine
        End Select

        ' Written only after the Select, so the text and the stored answer always match.
        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Girls and boys over scene a07. NFemmine is the smaller group, NMaschi the difference, and N
    ''' the boys, with Cases 4, 5, 8 and 9 reusing N as in CreaProblema5.
    ''' </summary>
    Public Sub CreaProblema13()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' caso 13
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a07.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ' NMaschi is the difference here, not the number of boys named in the text.
        Dim NFemmine As Integer = MioRandom.Next(2, 11)
        Dim NMaschi As Integer = MioRandom.Next(2, 11)
        ' Keeps girls plus the difference within ten; after a redraw the difference can be 1.
        While NFemmine + NMaschi > 10
            NFemmine = MioRandom.Next(2, 11)
            NMaschi = MioRandom.Next(1, 11)
        End While
        ' Example: NFemmine = 4 and NMaschi = 5 give N = 9: four girls and nine boys.
        N = NFemmine + NMaschi
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine e " & NumLett(N) & " maschi. "
                TestoConsegna += "Quanti sono i maschi in più rispetto alle femmine? "
                FormEs01.NumeroEsatto = NMaschi
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine e " & NumLett(N) & " maschi. "
                TestoConsegna += "Quante sono le femmine in meno rispetto ai maschi? "
                FormEs01.NumeroEsatto = NMaschi
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " maschi e " & NumLett(NFemmine) & " femmine. "
                TestoConsegna += "Quanti sono i maschi in più rispetto alle femmine? "
                FormEs01.NumeroEsatto = NMaschi
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " maschi e " & NumLett(NFemmine) & " femmine. "
                TestoConsegna += "Quante sono le femmine in meno rispetto ai maschi? "
                FormEs01.NumeroEsatto = NMaschi
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' N is reused as the number of boys in the addition, and the pair is redrawn until
                ' the sum is at most ten. If the loop does not run, N keeps the earlier sum.
                While NFemmine + N > 10
                    NFemmine = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine e " & NumLett(N) & " maschi. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NFemmine + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                While NFemmine + N > 10
                    NFemmine = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " maschi e " & NumLett(NFemmine) & " femmine. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NFemmine + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NMaschi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine. I maschi sono uno in più rispetto alle femmine. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine. I maschi sono " & NumLett(NMaschi) & " in più rispetto alle femmine. "
                End If
                TestoConsegna += "Quanti sono i maschi? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NMaschi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine. Le femmine sono una in meno rispetto ai maschi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine. Le femmine sono " & NumLett(NMaschi) & " in meno rispetto ai maschi. "
                End If
                TestoConsegna += "Quanti sono i maschi? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total and the boys N are given; the girls, NFemmine, are asked.
                While NFemmine + N > 10
                    NFemmine = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine + N) & " bambini. C'è un maschio e le altre sono femmine. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine + N) & " bambini. I maschi sono " & NumLett(N) & " e le altre sono femmine. "
                End If
                TestoConsegna += "Quante sono le femmine? "
                FormEs01.NumeroEsatto = NFemmine
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total and the girls are given; the boys N are the answer.
                While NFemmine + N > 10
                    NFemmine = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NFemmine = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine + N) & " bambini. C'è una femmina e gli altri sono maschi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine + N) & " bambini. Le femmine sono " & NumLett(NFemmine) & " e gli altri sono maschi. "
                End If
                TestoConsegna += "Quanti sono i maschi? "
                FormEs01.NumeroEsatto = N
            ' Pairing each girl with a boy leaves NMaschi boys over, so the boy total asked for is
            ' N.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NMaschi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine. Se ad ogni femmina metto vicino un maschio, rimane un maschio. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine. Se ad ogni femmina metto vicino un maschio, rimangono " & NumLett(NMaschi) & " maschi. "
                End If
                TestoConsegna += "Quanti sono i maschi? "
                FormEs01.NumeroEsatto = N
            ' The boy total N and the leftover are given, so the answer is the girl count
            ' NFemmine.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NMaschi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " maschi. Se ad ogni femmina metto vicino un maschio, rimane un maschio. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " maschi. Se ad ogni femmina metto vicino un maschio, rimangono " & NumLett(NMaschi) & " maschi. "
                End If
                TestoConsegna += "Quante sono le femmine? "
                FormEs01.NumeroEsatto = NFemmine
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine e " & NumLett(N) & " maschi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NMaschi
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NFemmine) & " femmine e " & NumLett(N) & " maschi. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NMaschi
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NMaschi = 1 Then
                    TestoConsegna = "I maschi sono uno in più rispetto alle femmine, che sono " & NumLett(NFemmine) & ". "
                Else
                    TestoConsegna = "I maschi sono " & NumLett(NMaschi) & " in più rispetto alle femmine, che sono " & NumLett(NFemmine) & ". "
                End If
                TestoConsegna += "Quanti sono i maschi? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NMaschi = 1 Then
                    TestoConsegna = "Le femmine sono una in meno rispetto ai maschi, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "Le femmine sono " & NumLett(NMaschi) & " in meno rispetto ai maschi, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quante sono le femmine? "
                FormEs01.NumeroEsatto = NFemmine
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub

    ''' <summary>
    ''' Mirror of CreaProblema13 over scene a07. The boys are the smaller group, NFemmine is the
    ''' difference, and the girls are N.
    ''' </summary>
    Public Sub CreaProblema14()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''  carica il filmato con scenografia e legenda
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' caso 14
        FormEs01.AxShockwaveFlash1.Movie = My.Application.Info.DirectoryPath & "\swf\a07.swf"
        FormEs01.AxShockwaveFlash1.GotoFrame(0)
        FormEs01.AxShockwaveFlash1.Play()

        Dim N As Integer
        Dim Scelta As Integer
        Dim TestoConsegna As String

        ' NFemmine is the difference in this method; the girls named in the text are N.
        Dim NMaschi As Integer = MioRandom.Next(2, 11)
        Dim NFemmine As Integer = MioRandom.Next(2, 11)
        ' Redraw until boys plus the difference is at most ten, so N stays within ten.
        While NMaschi + NFemmine > 10
            NMaschi = MioRandom.Next(2, 11)
            NFemmine = MioRandom.Next(1, 11)
        End While
        ' Example: NMaschi = 3 and NFemmine = 2 give N = 5: three boys and five girls.
        N = NMaschi + NFemmine
        Scelta = MioRandom.Next(16)
        TestoConsegna = ""

        Select Case Scelta
            Case 0 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi e " & NumLett(N) & " femmine. "
                TestoConsegna += "Quante sono le femmine in più rispetto ai maschi? "
                FormEs01.NumeroEsatto = NFemmine
            Case 1 ' " Ci sono ... rosati e ... blu. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi e " & NumLett(N) & " femmine. "
                TestoConsegna += "Quanti sono i maschi in meno rispetto alle femmine? "
                FormEs01.NumeroEsatto = NFemmine
            Case 2 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i blu in più rispetto ai rosati? "
                TestoConsegna = "Ci sono " & NumLett(N) & " femmine e " & NumLett(NMaschi) & " maschi. "
                TestoConsegna += "Quante sono le femmine in più rispetto ai maschi? "
                FormEs01.NumeroEsatto = NFemmine
            Case 3 ' " Ci sono ... blu e ... rosati. " - " Quanti sono i rosati in meno rispetto ai blu? "
                TestoConsegna = "Ci sono " & NumLett(N) & " femmine e " & NumLett(NMaschi) & " maschi. "
                TestoConsegna += "Quanti sono i maschi in meno rispetto alle femmine? "
                FormEs01.NumeroEsatto = NFemmine
            Case 4 ' " Ci sono ... rosati e ... blu. " - " Quanti sono in totale? "
                ' The addition reuses N as the number of girls and redraws until the sum is at
                ' most ten.
                While NMaschi + N > 10
                    NMaschi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi e " & NumLett(N) & " femmine. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NMaschi + N
            Case 5 ' " Ci sono ... blu e ... rosati. " - " Quanti sono in totale? "
                While NMaschi + N > 10
                    NMaschi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                TestoConsegna = "Ci sono " & NumLett(N) & " femmine e " & NumLett(NMaschi) & " maschi. "
                TestoConsegna += "Quanti bambini? "
                FormEs01.NumeroEsatto = NMaschi + N
            Case 6 ' " Ci sono ... rosati. Gli ... blu sono ... in più rispetto agli ... rosati. "
                If NFemmine = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi. Le femmine sono una in più rispetto ai maschi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi. Le femmine sono " & NumLett(NFemmine) & " in più rispetto ai maschi. "
                End If
                TestoConsegna += "Quante sono le femmine? "
                FormEs01.NumeroEsatto = N
            Case 7 ' " Ci sono ... rosati. Gli ... rosati sono ... in meno rispetto agli ... blu; "
                If NFemmine = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi. I maschi sono uno in meno rispetto alle femmine. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi. I maschi sono " & NumLett(NFemmine) & " in meno rispetto alle femmine. "
                End If
                TestoConsegna += "Quante sono le femmine? "
                FormEs01.NumeroEsatto = N
            Case 8 ' " Ci sono ... blu. Gli ... blu sono ... in più rispetto agli ... rosati; "
                ' The total and the girls N are given; the boys, NMaschi, are the answer.
                While NMaschi + N > 10
                    NMaschi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If N = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi + N) & " bambini. C'è una femmina e gli altri sono maschi. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi + N) & " bambini. Le femmine sono " & NumLett(N) & " e gli altri sono maschi. "
                End If
                TestoConsegna += "Quanti sono i maschi? "
                FormEs01.NumeroEsatto = NMaschi
            Case 9 ' " Ci sono ... blu. Gli ... rosati sono ... in meno rispetto agli ... blu. "
                ' The total and the boys are given; the girls N are the answer.
                While NMaschi + N > 10
                    NMaschi = MioRandom.Next(2, 11)
                    N = MioRandom.Next(1, 11)
                End While
                If NMaschi = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi + N) & " bambini. C'è un maschio e le altre sono femmine. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi + N) & " bambini. I maschi sono " & NumLett(NMaschi) & " e le altre sono femmine. "
                End If
                TestoConsegna += "Quante sono le femmine? "
                FormEs01.NumeroEsatto = N
            ' Pairing each boy with a girl leaves NFemmine girls over, so the girl total asked for
            ' is N.
            Case 10 ' " Ci sono ... rosati. Avvicino un ... blu ad ogni ... rosato; ... rosato rimane senza ... blu. " Quanti sono i ... "
                If NFemmine = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi. Se ad ogni maschio metto vicino una femmina, rimane una femmina. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi. Se ad ogni maschio metto vicino una femmina, rimangono " & NumLett(NFemmine) & " femmine. "
                End If
                TestoConsegna += "Quante sono le femmine? "
                FormEs01.NumeroEsatto = N
            ' The girl total N and the leftover are given, so the answer is the boy count NMaschi.
            Case 11 ' " Ci sono ... blu. Avvicino un ... rosato ad ogni ... blu; ... blu rimane senza ... rosato. " Quanti sono i ... "
                If NFemmine = 1 Then
                    TestoConsegna = "Ci sono " & NumLett(N) & " femmine. Se ad ogni maschio metto vicino una femmina, rimane una femmina. "
                Else
                    TestoConsegna = "Ci sono " & NumLett(N) & " femmine. Se ad ogni maschio metto vicino una femminao, rimangono " & NumLett(NFemmine) & " femmine. "
                End If
                TestoConsegna += "Quanti sono i maschi? "
                FormEs01.NumeroEsatto = NMaschi
            Case 12 ' " Ci sono ... rosati e ... blu. " - " Quale ...ì è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi e " & NumLett(N) & " femmine. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NFemmine
            Case 13 ' " Ci sono ... rossi e ... blu. " - " Quale ... è la differenza? "
                TestoConsegna = "Ci sono " & NumLett(NMaschi) & " maschi e " & NumLett(N) & " femmine. "
                TestoConsegna += "Quale è la differenza? "
                FormEs01.NumeroEsatto = NFemmine
            Case 14 ' " Gli rosati sono ... in più rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NFemmine = 1 Then
                    TestoConsegna = "Le femmine sono una in più rispetto ai maschi, che sono " & NumLett(NMaschi) & ". "
                Else
                    TestoConsegna = "Le femmine sono " & NumLett(NFemmine) & " in più rispetto ai maschi, che sono " & NumLett(NMaschi) & ". "
                End If
                TestoConsegna += "Quante sono le femmine? "
                FormEs01.NumeroEsatto = N
            Case 15 ' " I ... rossi sono ... in meno rispetto agli ... blu, che sono ... ; Quanti sono i ... "
                If NFemmine = 1 Then
                    TestoConsegna = "I maschi sono uno in meno rispetto alle femmine, che sono " & NumLett(N) & ". "
                Else
                    TestoConsegna = "I maschi sono " & NumLett(NFemmine) & " in meno rispetto alle femmine, che sono " & NumLett(N) & ". "
                End If
                TestoConsegna += "Quanti sono i maschi? "
                FormEs01.NumeroEsatto = NMaschi
        End Select

        FormEs01.LabelConsegna.Text = TestoConsegna
    End Sub
#End Region

End Module
