''' <summary>
''' Settings that both exercise screens apply in the same way: the cursor, the face of the question
''' label and the sounds that follow an answer.
''' </summary>
Module ModuloBase

    ''' <summary>
    ''' Called by each screen's Load. The program's own cursor art is missing, so when the setting
    ''' is on the hand cursor stands for it.
    ''' </summary>
    Public Sub ImpostaForm(ByVal Modulo As Form)
        If My.Settings.UtilizzaCursorePersonalizzato Then Modulo.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' The question label's font at the given size. MinuscoloMaiuscoloCorsivo 0 (minuscolo) and 1
    ''' (maiuscolo) keep the plain face of the forms, 2 (corsivo) sets it in italics.
    ''' </summary>
    Public Function CreaFont(ByVal Dimensione As Integer) As Font
        If My.Settings.MinuscoloMaiuscoloCorsivo = 2 Then
            Return New Font("Tahoma", Dimensione, FontStyle.Italic)
        End If
        Return New Font("Tahoma", Dimensione, FontStyle.Regular)
    End Function

    Public Sub SuonoSi()
        Suona(My.Settings.SuoniRinforzoSi, Media.SystemSounds.Asterisk)
    End Sub

    Public Sub SuonoNo()
        Suona(My.Settings.SuoniRinforzoNo, Media.SystemSounds.Hand)
    End Sub

    ''' <summary>
    ''' Plays the wav file named by the setting, or the system's sound where none is named. A sound
    ''' that can't be played is left out, so the answer goes on all the same.
    ''' </summary>
    Private Sub Suona(ByVal File As String, ByVal SuonoDiSistema As Media.SystemSound)
        If Not My.Settings.SuoniRinforzo Then Exit Sub
        Try
            If File = "" Then
                My.Computer.Audio.PlaySystemSound(SuonoDiSistema)
            Else
                My.Computer.Audio.Play(File)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Module
