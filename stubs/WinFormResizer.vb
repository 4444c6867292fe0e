' Replacement for FengariSystem's WinFormResizer, an outside library that can't be had: when its
' Target form loads, the form's controls are scaled from the reference screen (ReferenceWidth by
' ReferenceHeight) to the screen the form is shown on. ReferenceDpi and SaveTargetBounds are kept
' as the designer sets them; nothing here reads them.
Namespace FengariSystem.Windows.Forms
    Public Class WinFormResizer
        Inherits Component
        Implements ISupportInitialize

        Private mTarget As Form

        Public Property Name As String
        Public Property ReferenceDpi As Integer
        Public Property ReferenceWidth As Integer
        Public Property ReferenceHeight As Integer
        Public Property SaveTargetBounds As Boolean

        Public Sub New(ByVal Contenitore As IContainer)
            Contenitore.Add(Me)
        End Sub

        Public Property Target() As Form
            Get
                Return mTarget
            End Get
            Set(ByVal value As Form)
                If mTarget IsNot Nothing Then RemoveHandler mTarget.Load, AddressOf Target_Load
                mTarget = value
                If mTarget IsNot Nothing Then AddHandler mTarget.Load, AddressOf Target_Load
            End Set
        End Property

        Private Sub Target_Load(ByVal sender As Object, ByVal e As EventArgs)
            Dim Schermo As Rectangle = Screen.FromControl(mTarget).Bounds
            Dim Fattore As New SizeF(CSng(Schermo.Width / ReferenceWidth), CSng(Schermo.Height / ReferenceHeight))
            For Each Controllo As Control In mTarget.Controls
                Controllo.Scale(Fattore)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
