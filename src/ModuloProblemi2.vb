''' <summary>
''' Holds one shared table of five-character codes and twelve subs that each load a fixed layout
''' into it. Callers choose a layout by calling one numbered sub, then read DatiSwf. Every sub
''' writes slots 1 through 10, so the most recent call fully replaces the previous layout and no
''' earlier values survive in those slots. No sub here writes slot 0.
''' </summary>
Module ModuloProblemi2
    ''' <summary>
    ''' The bounds 0 To 10 give eleven slots, but the layouts fill only positions 1 to 10. Slot 0
    ''' keeps whatever it already held, which is Nothing unless it is set elsewhere. Until one of
    ''' the subs has run, every slot is Nothing.
    ''' </summary>
    Public DatiSwf(0 To 10) As String
    ''' <summary>
    ''' Each assignment writes one slot, so the sub can be called again, or after any other layout,
    ''' without clearing the array first.
    ''' </summary>
    Public Sub LeggiDatiSwf_1()
        DatiSwf(1) = "BSm0v"
        DatiSwf(2) = "BSm00"
        DatiSwf(3) = "BSm0b"
        DatiSwf(4) = "BSmAb"
        DatiSwf(5) = "BSf0r"
        DatiSwf(6) = "BSfAb"
        DatiSwf(7) = "BSfAB"
        DatiSwf(8) = "BSM00"
        DatiSwf(9) = "BSf0R"
        DatiSwf(10) = "0S0X0"
    End Sub
    ''' <summary>
    ''' Like the other subs, this one assigns all ten slots. Position 10 has the same value here as
    ''' in the first layout.
    ''' </summary>
    Public Sub LeggiDatiSwf_2()
        DatiSwf(1) = "BSmAv"
        DatiSwf(2) = "0SFA0"
        DatiSwf(3) = "BSmAb"
        DatiSwf(4) = "BSfAB"
        DatiSwf(5) = "BSm00"
        DatiSwf(6) = "BS0X0"
        DatiSwf(7) = "0SF00"
        DatiSwf(8) = "BSm0r"
        DatiSwf(9) = "BSfAR"
        DatiSwf(10) = "0S0X0"
    End Sub
    Public Sub LeggiDatiSwf_3()
        DatiSwf(1) = "BSm0v"
        DatiSwf(2) = "BSM00"
        DatiSwf(3) = "BSmAr"
        DatiSwf(4) = "BSmAB"
        DatiSwf(5) = "B0M00"
        DatiSwf(6) = "BSF00"
        DatiSwf(7) = "BS0X0"
        DatiSwf(8) = "BSfAv"
        DatiSwf(9) = "BSf0R"
        DatiSwf(10) = "000X0"
    End Sub
    Public Sub LeggiDatiSwf_4()
        DatiSwf(1) = "BSMAv"
        DatiSwf(2) = "BSF00"
        DatiSwf(3) = "BSF0b"
        DatiSwf(4) = "BS0Xb"
        DatiSwf(5) = "0S0X0"
        DatiSwf(6) = "BS0X0"
        DatiSwf(7) = "BSfAB"
        DatiSwf(8) = "0S0X0"
        DatiSwf(9) = "BSmAR"
        DatiSwf(10) = "0S0X0"
    End Sub
    ''' <summary>
    ''' This layout matches LeggiDatiSwf_4 except for the second character of slots 1, 2, 3, 5, 8
    ''' and 10, which is 0 here instead of S.
    ''' </summary>
    Public Sub LeggiDatiSwf_5()
        DatiSwf(1) = "B0MAv"
        DatiSwf(2) = "B0F00"
        DatiSwf(3) = "B0F0b"
        DatiSwf(4) = "BS0Xb"
        DatiSwf(5) = "000X0"
        DatiSwf(6) = "BS0X0"
        DatiSwf(7) = "BSfAB"
        DatiSwf(8) = "000X0"
        DatiSwf(9) = "BSmAR"
        DatiSwf(10) = "000X0"
    End Sub
    Public Sub LeggiDatiSwf_6()
        DatiSwf(1) = "B0MA0"
        DatiSwf(2) = "BSFAv"
        DatiSwf(3) = "B00X0"
        DatiSwf(4) = "BSmA0"
        DatiSwf(5) = "000X0"
        DatiSwf(6) = "BSfAB"
        DatiSwf(7) = "BSf0v"
        DatiSwf(8) = "000X0"
        DatiSwf(9) = "BSmAR"
        DatiSwf(10) = "000X0"
    End Sub
    ''' <summary>
    ''' Slots 4 through 10 match LeggiDatiSwf_6 exactly. Only the first three entries differ between
    ''' the two layouts.
    ''' </summary>
    Public Sub LeggiDatiSwf_7()
        DatiSwf(1) = "BSMAv"
        DatiSwf(2) = "BSF0v"
        DatiSwf(3) = "BS0X0"
        DatiSwf(4) = "BSmA0"
        DatiSwf(5) = "000X0"
        DatiSwf(6) = "BSfAB"
        DatiSwf(7) = "BSf0v"
        DatiSwf(8) = "000X0"
        DatiSwf(9) = "BSmAR"
        DatiSwf(10) = "000X0"
    End Sub
    Public Sub LeggiDatiSwf_8()
        DatiSwf(1) = "00MA0"
        DatiSwf(2) = "BSf0v"
        DatiSwf(3) = "00M00"
        DatiSwf(4) = "BSF00"
        DatiSwf(5) = "00MA0"
        DatiSwf(6) = "BS0XB"
        DatiSwf(7) = "BSfAv"
        DatiSwf(8) = "000X0"
        DatiSwf(9) = "BS0XR"
        DatiSwf(10) = "000X0"
    End Sub
    Public Sub LeggiDatiSwf_9()
        DatiSwf(1) = "BSM00"
        DatiSwf(2) = "BSf0v"
        DatiSwf(3) = "BSFA0"
        DatiSwf(4) = "0S0X0"
        DatiSwf(5) = "0S0X0"
        DatiSwf(6) = "0S0XB"
        DatiSwf(7) = "00fAv"
        DatiSwf(8) = "000X0"
        DatiSwf(9) = "000X0"
        DatiSwf(10) = "000X0"
    End Sub
    Public Sub LeggiDatiSwf_10()
        DatiSwf(1) = "BSMA0"
        DatiSwf(2) = "BSf0v"
        DatiSwf(3) = "B0FA0"
        DatiSwf(4) = "000X0"
        DatiSwf(5) = "000X0"
        DatiSwf(6) = "000XB"
        DatiSwf(7) = "00fA0"
        DatiSwf(8) = "000X0"
        DatiSwf(9) = "000X0"
        DatiSwf(10) = "000X0"
    End Sub
    Public Sub LeggiDatiSwf_11()
        DatiSwf(1) = "BSm0v"
        DatiSwf(2) = "BS0X0"
        DatiSwf(3) = "BSmAb"
        DatiSwf(4) = "BS0Xb"
        DatiSwf(5) = "BSf0r"
        DatiSwf(6) = "BS0X0"
        DatiSwf(7) = "BSfAB"
        DatiSwf(8) = "BS0X0"
        DatiSwf(9) = "BSfAR"
        DatiSwf(10) = "BS0X0"
    End Sub
    ''' <summary>
    ''' Slot 10 matches the value in the first layout, as in most of the other layouts.
    ''' </summary>
    Public Sub LeggiDatiSwf_12()
        DatiSwf(1) = "BSm0v"
        DatiSwf(2) = "BS0X0"
        DatiSwf(3) = "BS0Xb"
        DatiSwf(4) = "BS0Xb"
        DatiSwf(5) = "BS0Xr"
        DatiSwf(6) = "BSmAb"
        DatiSwf(7) = "BSf0B"
        DatiSwf(8) = "BSF00"
        DatiSwf(9) = "0SFA0"
        DatiSwf(10) = "0S0X0"
    End Sub
End Module
