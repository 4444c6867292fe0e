' Plain stand-in for the Flash player control that plays the classroom scenes: no Flash player is
' rebuilt and no swf files ship. It shows the file name of the movie it was given.
Namespace AxShockwaveFlashObjects
    Public Class AxShockwaveFlash
        Inherits Label
        Implements ISupportInitialize

        Private mMovie As String = ""

        Public Sub New()
            TextAlign = ContentAlignment.MiddleCenter
        End Sub

        Public Property Movie() As String
            Get
                Return mMovie
            End Get
            Set(ByVal value As String)
                mMovie = value
                Text = value.Substring(value.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
            End Set
        End Property

        ''' <summary>Takes Nothing: the stand-in has no saved player state.</summary>
        Public Property OcxState As AxHost.State

        Public Sub GotoFrame(ByVal Fotogramma As Integer)
        End Sub

        Public Sub Play()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
