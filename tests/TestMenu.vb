''' <summary>
''' The menu's button must hide the menu and show FormEs01, and the screen's Esci must show the menu
''' again and dispose the screen.
''' </summary>
Public Class TestMenu

    <Fact>
    Public Sub IlMenuApreUnoSchermoEdEsciLoRiporta()
        Dim Menu As in_aula.FormMenu = in_aula.My.MyProject.Forms.FormMenu
        Dim Schermo As in_aula.FormEs01 = in_aula.My.MyProject.Forms.FormEs01
        Apri(Function(m) m.ButtonEs01, Schermo.LabelConsegna)
        Assert.True(Schermo.Visible)
        Assert.False(Menu.Visible)

        Schermo.mnuEsci.PerformClick()
        Assert.True(Menu.Visible)
        Assert.True(Schermo.IsDisposed)
        Menu.Close()
    End Sub
End Class
