''' <summary>
''' Recolours one row of the DataGridViewProg grid on FormMain according to a standard code.
''' CellColor starts with a colour table whose slots all hold the grid's alternating-row back
''' colour. The Select Case then switches the columns listed for the given code to dim grey. A final
''' loop copies the table onto the row's cells from cColCanal through cColInv. Cells outside that
''' column range are never touched, and the row index must exist in the grid.
''' </summary>
Module Color

    Public Sub CellColor(ByVal standard As String, ByVal row As Integer)
        Dim Dg As DataGridView = FormMain.DataGridViewProg
        ' The active colour is read from the grid's alternating-row style on each call, so
        ' changing that style changes every active cell coloured here, whichever row it sits on.
        Dim ColorOn As System.Drawing.Color = Dg.AlternatingRowsDefaultCellStyle.BackColor
        Dim ColorOff As System.Drawing.Color = System.Drawing.Color.DimGray
        ' Fifteen slots, indexed directly by the cCol constants; every index from cColCanal to
        ' cColInv must be below 15, or the Select Case or the final loop throws
        ' IndexOutOfRangeException.
        Dim Clrs As System.Drawing.Color() = {ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn, ColorOn}

        Select Case standard
            ' Empty or "-" leaves every cell at ColorOn, and so does any code not listed below,
            ' since there is no Case Else.
            Case "", "-"
            Case "BG", "DK", "I", "L", "MN"
                Clrs(cColPolar) = ColorOff
                Clrs(cColBande) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColBW) = ColorOff
                Clrs(cColSR) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
            Case "FM"
                Clrs(cColCanal) = ColorOff
                Clrs(cColPlanFreq) = ColorOff
                Clrs(cColPolar) = ColorOff
                Clrs(cColBande) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColBW) = ColorOff
                Clrs(cColSR) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
            Case "DAB"
                Clrs(cColPlanFreq) = ColorOff
                Clrs(cColPolar) = ColorOff
                Clrs(cColBande) = ColorOff
                Clrs(cColAudio) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColBW) = ColorOff
                Clrs(cColSR) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
            ' "CW" greys ten of the named columns, the most of any case; unlike the "BG" group it
            ' also greys cColCanal, cColPlanFreq and cColAudio.
            Case "CW"
                Clrs(cColCanal) = ColorOff
                Clrs(cColPlanFreq) = ColorOff
                Clrs(cColPolar) = ColorOff
                Clrs(cColBande) = ColorOff
                Clrs(cColAudio) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColBW) = ColorOff
                Clrs(cColSR) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
            Case "DVB-C", "MCNS"
                Clrs(cColPolar) = ColorOff
                Clrs(cColBande) = ColorOff
                Clrs(cColAudio) = ColorOff
                Clrs(cColBW) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
            Case "DVB-C2"
                Clrs(cColPolar) = ColorOff
                Clrs(cColBande) = ColorOff
                Clrs(cColAudio) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColSR) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
            Case "DVB-T/H"
                Clrs(cColPolar) = ColorOff
                Clrs(cColBande) = ColorOff
                Clrs(cColAudio) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColSR) = ColorOff
            Case "DVB-T2"
                Clrs(cColPolar) = ColorOff
                Clrs(cColBande) = ColorOff
                Clrs(cColAudio) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColSR) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
            Case "PAL", "SECAM", "NTSC"
                Clrs(cColCanal) = ColorOff
                Clrs(cColPlanFreq) = ColorOff
                Clrs(cColAudio) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColBW) = ColorOff
                Clrs(cColSR) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
            Case "DVB-S", "DSS", "DVB-S2"
                Clrs(cColCanal) = ColorOff
                Clrs(cColPlanFreq) = ColorOff
                Clrs(cColAudio) = ColorOff
                Clrs(cColConst) = ColorOff
                Clrs(cColBW) = ColorOff
                Clrs(cColGI) = ColorOff
                Clrs(cColInv) = ColorOff
        End Select

        ' Every cell in the range is rewritten, not only the greyed ones, so when a row switches
        ' from "CW" to "DVB-C", cells such as cColCanal go back to ColorOn.
        For i As Integer = cColCanal To cColInv
            ' Item takes the column index first and the row index second.
            Dg.Item(i, row).Style.BackColor = Clrs(i)
        Next

    End Sub

End Module
