' Plain stand-in for the OpenOffice text document of LibBririvex: it stands for the library's
' driver and for the office program together, which is not rebuilt. The document is a list of
' paragraphs; a new document is shown in a plain window with its text, and SalvaPDF writes the
' paragraphs to a text-only PDF file in the user's Documents folder.
Namespace LibBririvex
    Public Class clsOO_Testo
        Private Shared Paragrafi As New List(Of String)
        Private Shared Cursore As Integer
        Private Shared Titolo As String = "Senza titolo"
        Private Shared Finestra As Form
        Private Shared Casella As TextBox

        ''' <summary>True: the stand-in is the office program.</summary>
        Public Shared Function ControllaPresenzaOpenOffice() As Boolean
            Return True
        End Function

        Public Shared Sub CreaNuovoDocumento()
            CreaDocumentoNascosto()
            Casella = New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
            Finestra = New Form With {.Text = Titolo, .Size = New Size(640, 720)}
            Finestra.Controls.Add(Casella)
            Finestra.Show()
        End Sub

        Public Shared Sub CreaDocumentoNascosto()
            Paragrafi = New List(Of String)
            Cursore = 0
            Titolo = "Senza titolo"
            Finestra = Nothing
        End Sub

        Public Shared Sub InserisciData()
            ScriviTesto(Today.ToShortDateString, 0)
        End Sub

        Public Shared Sub InserisciTitolo(ByVal Testo As String)
            Titolo = Testo
            ScriviTesto(Testo, 0)
        End Sub

        ''' <summary>
        ''' Writes a paragraph at the insertion point. The style is not kept: the document is text
        ''' only.
        ''' </summary>
        Public Shared Sub ScriviTesto(ByVal Testo As String, ByVal Stile As Integer)
            Paragrafi.Insert(Cursore, Testo)
            Cursore += 1
            If Finestra Is Nothing Then Exit Sub
            Finestra.Text = Titolo
            Casella.Text = String.Join(vbCrLf, Paragrafi)
        End Sub

        Public Shared Sub Crea_OggCursoreTesto()
            Cursore = Paragrafi.Count
        End Sub

        Public Shared Sub CursoreInFondo()
            Cursore = Paragrafi.Count
        End Sub

        ''' <summary>
        ''' Writes the paragraphs in order to "Titolo.pdf" in the Documents folder: A4 pages of
        ''' Helvetica 10, lines broken at spaces to fit.
        ''' </summary>
        Public Shared Sub SalvaPDF()
            Dim Righe As New List(Of String)
            For Each Paragrafo As String In Paragrafi
                Do While Paragrafo.Length > 78
                    Dim Taglio As Integer = Paragrafo.LastIndexOf(" "c, 78)
                    If Taglio <= 0 Then Taglio = 78
                    Righe.Add(Paragrafo.Substring(0, Taglio))
                    Paragrafo = Paragrafo.Substring(Taglio).TrimStart()
                Loop
                Righe.Add(Paragrafo)
            Next

            Dim Pagine As Integer = Math.Max(1, (Righe.Count + 54) \ 55)
            Dim Pdf As New Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim Posizioni As New List(Of Integer)
            Dim Figli As New Text.StringBuilder
            For p As Integer = 0 To Pagine - 1
                Figli.Append(4 + 2 * p & " 0 R ")
            Next
            Dim Oggetti As New List(Of String) From {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [" & Figli.ToString & "] /Count " & Pagine & " >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            For p As Integer = 0 To Pagine - 1
                Dim Contenuto As New Text.StringBuilder("BT /F1 10 Tf 13 TL 50 792 Td" & vbLf)
                For r As Integer = p * 55 To Math.Min(Righe.Count, p * 55 + 55) - 1
                    Contenuto.Append("(" & Righe(r).Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
                Next
                Contenuto.Append("ET")
                Oggetti.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & 5 + 2 * p & " 0 R >>")
                Oggetti.Add("<< /Length " & Contenuto.Length & " >>" & vbLf & "stream" & vbLf & Contenuto.ToString & vbLf & "endstream")
            Next
            For i As Integer = 0 To Oggetti.Count - 1
                Posizioni.Add(Pdf.Length)
                Pdf.Append(i + 1 & " 0 obj" & vbLf & Oggetti(i) & vbLf & "endobj" & vbLf)
            Next
            Dim InizioXref As Integer = Pdf.Length
            Pdf.Append("xref" & vbLf & "0 " & Oggetti.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
            For Each Posizione As Integer In Posizioni
                Pdf.Append(Posizione.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            Pdf.Append("trailer" & vbLf & "<< /Size " & Oggetti.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & InizioXref & vbLf & "%%EOF" & vbLf)

            Dim Documenti As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            IO.File.WriteAllText(IO.Path.Combine(Documenti, Titolo & ".pdf"), Pdf.ToString, Text.Encoding.GetEncoding(28591))
        End Sub

        Public Shared Sub ChiudiDocumento()
            If Finestra IsNot Nothing Then Finestra.Close()
            CreaDocumentoNascosto()
        End Sub
    End Class
End Namespace
