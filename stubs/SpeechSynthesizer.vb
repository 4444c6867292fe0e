' Plain stand-in for the Windows speech engine (System.Speech), which Mono lacks: each text it is
' given to read is written to standard output with the voice and the rate.
Namespace System.Speech.Synthesis
    Public Class SpeechSynthesizer
        Private Voce As String = ""
        Private InLettura As Boolean

        Public Property Rate As Integer

        Public Sub SelectVoice(ByVal name As String)
            Voce = name
        End Sub

        Public Sub SpeakAsync(ByVal textToSpeak As String)
            Console.WriteLine("Lettura [" & Voce & ", velocità " & Rate & "]: " & textToSpeak)
            InLettura = True
        End Sub

        Public Sub SpeakAsyncCancelAll()
            If InLettura Then Console.WriteLine("Lettura interrotta")
            InLettura = False
        End Sub
    End Class
End Namespace
