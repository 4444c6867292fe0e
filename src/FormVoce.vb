''' <summary>
''' Reads the question aloud for both screens, which use it through its default instance and never
''' show it.
''' </summary>
Public Class FormVoce
    Inherits System.Windows.Forms.Form

    Private Sintesi As New System.Speech.Synthesis.SpeechSynthesizer

    ''' <summary>
    ''' Starts reading the text and returns at once, with the voice named by NomeVoce at the speed
    ''' VelocitaVoce. Where that voice is not installed, the engine's own voice reads.
    ''' </summary>
    Public Sub Parla(ByVal Testo As String)
        Try
            Sintesi.SelectVoice(My.Settings.NomeVoce)
        Catch ex As ArgumentException
        End Try
        Sintesi.Rate = My.Settings.VelocitaVoce
        Sintesi.SpeakAsync(Testo)
    End Sub

    Public Sub InterrompiLettura()
        Sintesi.SpeakAsyncCancelAll()
    End Sub
End Class
