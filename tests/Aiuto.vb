' The screens are used as the program joins them: opened from FormMenu through their default
' instances, with keys raised on the answer box and menu items clicked.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Aiuto

    ''' <summary>Pumps the message loop until the condition holds, for five seconds at most.</summary>
    Sub Attendi(ByVal Condizione As Func(Of Boolean))
        Dim Fine As Date = Now.AddSeconds(5)
        Do Until Condizione() OrElse Now > Fine
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(Condizione())
    End Sub

    ''' <summary>Clicks a button of the menu and waits for the screen's first question.</summary>
    Sub Apri(ByVal Pulsante As Func(Of in_aula.FormMenu, Button), ByVal Consegna As Label)
        Dim Menu As in_aula.FormMenu = in_aula.My.MyProject.Forms.FormMenu
        Menu.Show()
        Pulsante(Menu).PerformClick()
        Attendi(Function() Consegna.Text.Trim() <> "")
    End Sub

    ''' <summary>Types the text key by key, through the box's key filter, then Enter.</summary>
    Sub Rispondi(ByVal Casella As TextBox, ByVal Testo As String)
        For Each Tasto As Char In Testo
            Dim Premuto As New KeyPressEventArgs(Tasto)
            Evento(Casella, "OnKeyPress", Premuto)
            If Not Premuto.Handled Then Casella.Text &= Tasto
        Next
        Evento(Casella, "OnKeyUp", New KeyEventArgs(Keys.Enter))
    End Sub

    Sub Evento(ByVal Controllo As Control, ByVal Nome As String, ByVal Argomento As EventArgs)
        GetType(Control).GetMethod(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Controllo, {Argomento})
    End Sub

    Function Campo(ByVal Tipo As Type, ByVal Nome As String) As Reflection.FieldInfo
        Return Tipo.GetField(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static)
    End Function
End Module

''' <summary>A Random that gives back the values it was handed, in order.</summary>
Class Copione
    Inherits Random

    Private ReadOnly Valori As Queue(Of Integer)

    Sub New(ByVal ParamArray Valori() As Integer)
        Me.Valori = New Queue(Of Integer)(Valori)
    End Sub

    Public Overrides Function [Next](ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        Return Valori.Dequeue()
    End Function

    Public Overrides Function [Next](ByVal maxValue As Integer) As Integer
        Return Valori.Dequeue()
    End Function
End Class
