' Replacement for the tally controls of LibBririvex, an outside library that can't be had: the
' counts of right and wrong answers with a face for the last one. ctrlEsattiErratiOrizzontale
' lays them side by side, ctrlEsattiErratiVerticale stacks them.
Namespace LibBririvex
    Public MustInherit Class ctrlEsattiErrati
        Inherits UserControl

        Private ReadOnly Pannello As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .BackColor = Color.Transparent}
        Private ReadOnly EtichettaEsatti As New Label With {.AutoSize = True}
        Private ReadOnly EtichettaErrati As New Label With {.AutoSize = True}
        Private ReadOnly Faccia As New PictureBox With {.Size = New Size(48, 48), .SizeMode = PictureBoxSizeMode.Zoom}
        Private ImmagineSi, ImmagineNo As Image
        Private mStringaEsatti As String = "Esatti"
        Private mStringaErrati As String = "Errati"
        Private mQuantiEsatti, mQuantiErrati As Integer

        Protected Sub New(ByVal Direzione As FlowDirection)
            Pannello.FlowDirection = Direzione
            Pannello.Controls.AddRange(New Control() {EtichettaEsatti, EtichettaErrati, Faccia})
            Controls.Add(Pannello)
            Aggiorna()
        End Sub

        Public Property ColoreEtichette() As Color
            Get
                Return EtichettaEsatti.ForeColor
            End Get
            Set(ByVal value As Color)
                EtichettaEsatti.ForeColor = value
                EtichettaErrati.ForeColor = value
            End Set
        End Property

        Public Property DimensioneFont() As Integer
            Get
                Return CInt(EtichettaEsatti.Font.Size)
            End Get
            Set(ByVal value As Integer)
                EtichettaEsatti.Font = New Font(Font.FontFamily, value)
                EtichettaErrati.Font = EtichettaEsatti.Font
            End Set
        End Property

        Public Property StringaEsatti() As String
            Get
                Return mStringaEsatti
            End Get
            Set(ByVal value As String)
                mStringaEsatti = value
                Aggiorna()
            End Set
        End Property

        Public Property StringaErrati() As String
            Get
                Return mStringaErrati
            End Get
            Set(ByVal value As String)
                mStringaErrati = value
                Aggiorna()
            End Set
        End Property

        Public ReadOnly Property QuantiEsatti() As Integer
            Get
                Return mQuantiEsatti
            End Get
        End Property

        Public ReadOnly Property QuantiErrati() As Integer
            Get
                Return mQuantiErrati
            End Get
        End Property

        Public Sub Azzera()
            mQuantiEsatti = 0
            mQuantiErrati = 0
            NessunaFaccia()
            Aggiorna()
        End Sub

        Public Sub Esatto()
            mQuantiEsatti += 1
            Faccia.Image = ImmagineSi
            Aggiorna()
        End Sub

        Public Sub Errato()
            mQuantiErrati += 1
            Faccia.Image = ImmagineNo
            Aggiorna()
        End Sub

        Public Sub NessunaFaccia()
            Faccia.Image = Nothing
        End Sub

        ''' <summary>
        ''' The faces for a right and a wrong answer, from image files. A name that is empty or
        ''' names no file gives no picture.
        ''' </summary>
        Public Sub ImpostaImmagini(ByVal FileSi As String, ByVal FileNo As String)
            ImmagineSi = If(IO.File.Exists(FileSi), Image.FromFile(FileSi), Nothing)
            ImmagineNo = If(IO.File.Exists(FileNo), Image.FromFile(FileNo), Nothing)
        End Sub

        Private Sub Aggiorna()
            EtichettaEsatti.Text = mStringaEsatti & " " & mQuantiEsatti
            EtichettaErrati.Text = mStringaErrati & " " & mQuantiErrati
        End Sub
    End Class

    Public Class ctrlEsattiErratiOrizzontale
        Inherits ctrlEsattiErrati

        Public Sub New()
            MyBase.New(FlowDirection.LeftToRight)
        End Sub
    End Class

    Public Class ctrlEsattiErratiVerticale
        Inherits ctrlEsattiErrati

        Public Sub New()
            MyBase.New(FlowDirection.TopDown)
        End Sub
    End Class
End Namespace
