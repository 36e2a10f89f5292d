' Switches the form between metric and imperial units. TEXTU rewrites bracketed unit labels. FC
' turns a displayed value into the metric units the calculations use. FCDATA gives the factor that
' re-expresses stored values once the unit choice has changed, and CONVERTER applies it to the
' input controls, their limits and the COMBOIOS grid. DDTT and CONTARE read values through FC to
' preview time steps and count analysis runs. UNIT1.Checked is the state every one of them reads,
' and Option Compare Text makes their string = comparisons case-insensitive.
Option Compare Text
Imports System.Math
Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the caption unchanged in metric mode; otherwise swaps each bracketed metric unit for
    ''' its imperial label. The brackets stop short tokens matching inside longer ones, so "[cm]"
    ''' leaves "[cm^4]" alone and "[m]" leaves "[m/s^2]" alone.
    ''' </summary>
    Function TEXTU(ByVal TU1 As String) As String
        If UNIT1.Checked = True Then
            Return TU1
        Else
            TEXTU = Replace(TU1, "[m]", "[ft]")
            TEXTU = Replace(TEXTU, "[MPa]", "[Mlbf/ft^2]")
            TEXTU = Replace(TEXTU, "[kNm]", "[klbf.ft]")
            TEXTU = Replace(TEXTU, "[m/s^2]", "[ft/s^2]")
            TEXTU = Replace(TEXTU, "[km/h]", "[miles/h]")
            TEXTU = Replace(TEXTU, "[s]", "[s]")
            TEXTU = Replace(TEXTU, "[kg/m]", "[klbm/ft]")
            TEXTU = Replace(TEXTU, "[cm]", "[inches]")
            TEXTU = Replace(TEXTU, "[cm^4]", "[inches^4]")
            TEXTU = Replace(TEXTU, "[kN]", "[klbf]")
        End If
    End Function

    ''' <summary>
    ''' Gives the multiplier that turns a value shown in the current system into metric. It is 1 in
    ''' metric mode, otherwise the imperial-to-metric factor; for example, 10 inches times FC("cm")
    ''' gives 25.4 cm.
    ''' </summary>
    Function FC(ByVal FC1 As String) As Double
        If UNIT1.Checked = True Then Return 1
        If FC1 = "cm" Then Return 2.54
        If FC1 = "m" Then Return 0.3048
        If FC1 = "MPa" Then Return 47.880258889
        If FC1 = "kNm" Then Return 1.355817952
        If FC1 = "kN" Then Return 4.4482216
        If FC1 = "m/s^2" Then Return 0.3048
        If FC1 = "km/h" Then Return 1.609344
        If FC1 = "kg/m" Then Return 1.4881639435695537
        If FC1 = "s" Then Return 1
        Return "sss"
    End Function
    ''' <summary>
    ''' Uses the same table as FC, but is meant for the moment the unit choice has just flipped, so
    ''' existing values follow it. Switching to metric multiplies by the factor and switching to
    ''' imperial divides by it, so 100 km/h becomes 100 / 1.609344 ≈ 62.14 miles/h.
    ''' </summary>
    Function FCDATA(ByVal FCDATA1 As String) As Double
        If FCDATA1 = "cm" Then
            FCDATA = 2.54
        ElseIf FCDATA1 = "m" Then
            FCDATA = 0.3048
        ElseIf FCDATA1 = "MPa" Then
            FCDATA = 47.880258889
        ElseIf FCDATA1 = "kNm" Then
            FCDATA = 1.355817952
        ElseIf FCDATA1 = "kN" Then
            FCDATA = 4.4482216
        ElseIf FCDATA1 = "m/s^2" Then
            FCDATA = 0.3048
        ElseIf FCDATA1 = "km/h" Then
            FCDATA = 1.609344
        ElseIf FCDATA1 = "kg/m" Then
            FCDATA = 1.4881639435695537
        ElseIf FCDATA1 = "s" Then
            FCDATA = 1
        Else
            FCDATA = "sss"
        End If
        ' The inversion comes after the lookup so that one table serves both directions.
        If UNIT1.Checked = False Then FCDATA = 1 / FCDATA
    End Function
    Sub CONVERTER()
        ' All 24 values are copied out before any limit changes, because moving a control's
        ' Minimum or Maximum can clamp its current Value; the copies keep the unclamped figures.
        ' Only the speed controls with suffixes 2 to 6 get rescaled limits, while the rest keep
        ' theirs and rely on the clamp below.
        ReDim A1(23)
        A1(0) = LX.Value
        A1(1) = VMAXX2.Value
        A1(2) = VMINX2.Value
        A1(3) = IVAX2.Value
        A1(4) = VMAXX3.Value
        A1(5) = VMAXX4.Value
        A1(6) = VMINX4.Value
        A1(7) = IVAX4.Value
        A1(8) = VMAXX5.Value
        A1(9) = VMINX5.Value
        A1(10) = IVAX5.Value
        A1(11) = VMAXX6.Value
        A1(12) = VMINX6.Value
        A1(13) = IVAX6.Value
        A1(14) = VMAXX.Value
        A1(15) = VMINX.Value
        A1(16) = IVAX.Value
        A1(17) = ATRX.Value
        A1(18) = EX1.Value
        A1(19) = IX1.Value
        A1(20) = MUCX1.Value
        A1(21) = EX2.Value
        A1(22) = IX2.Value
        A1(23) = MUCX2.Value
        'VALORES LIMITES MINIMO E MAXIMO CONVERTIDOS PARA OS VALORES MAXIMO E MINIMO'
        'VALORES LIMITES MINIMO
        VMAXX2.Minimum = Round(VMAXX2.Minimum * FCDATA("km/h"))
        VMINX2.Minimum = Round(VMINX2.Minimum * FCDATA("km/h"))
        IVAX2.Minimum = Round(IVAX2.Minimum * FCDATA("km/h"))
        VMAXX3.Minimum = Round(VMAXX3.Minimum * FCDATA("km/h"))
        VMAXX4.Minimum = Round(VMAXX4.Minimum * FCDATA("km/h"))
        VMINX4.Minimum = Round(VMINX4.Minimum * FCDATA("km/h"))
        IVAX4.Minimum = Round(IVAX4.Minimum * FCDATA("km/h"))
        VMAXX5.Minimum = Round(VMAXX5.Minimum * FCDATA("km/h"))
        VMINX5.Minimum = Round(VMINX5.Minimum * FCDATA("km/h"))
        IVAX5.Minimum = Round(IVAX5.Minimum * FCDATA("km/h"))
        VMAXX6.Minimum = Round(VMAXX6.Minimum * FCDATA("km/h"))
        VMINX6.Minimum = Round(VMINX6.Minimum * FCDATA("km/h"))
        IVAX6.Minimum = Round(IVAX6.Minimum * FCDATA("km/h"))
        'VALORES LIMITES MAXIMO
        VMAXX2.Maximum = Round(VMAXX2.Maximum * FCDATA("km/h"))
        VMINX2.Maximum = Round(VMINX2.Maximum * FCDATA("km/h"))
        IVAX2.Maximum = Round(IVAX2.Maximum * FCDATA("km/h"))
        VMAXX3.Maximum = Round(VMAXX3.Maximum * FCDATA("km/h"))
        VMAXX4.Maximum = Round(VMAXX4.Maximum * FCDATA("km/h"))
        VMINX4.Maximum = Round(VMINX4.Maximum * FCDATA("km/h"))
        IVAX4.Maximum = Round(IVAX4.Maximum * FCDATA("km/h"))
        VMAXX5.Maximum = Round(VMAXX5.Maximum * FCDATA("km/h"))
        VMINX5.Maximum = Round(VMINX5.Maximum * FCDATA("km/h"))
        IVAX5.Maximum = Round(IVAX5.Maximum * FCDATA("km/h"))
        VMAXX6.Maximum = Round(VMAXX6.Maximum * FCDATA("km/h"))
        VMINX6.Maximum = Round(VMINX6.Maximum * FCDATA("km/h"))
        IVAX6.Maximum = Round(IVAX6.Maximum * FCDATA("km/h"))
        'VALOR A SER MUDADO CONVERTIDO PARA OS LIMITES EXISTENTES CONVERTIDOS
        LX.Value = Min(LX.Maximum, Max(LX.Minimum, (Round(A1(0) * FCDATA("cm")))))
        ' Each value is rebuilt from its snapshot, rounded to a whole number (Math.Round sends
        ' halves to even, so 62.5 gives 62), then held between the control's current Minimum and
        ' Maximum so the assignment stays in range.
        VMAXX2.Value = Min(VMAXX2.Maximum, Max(VMAXX2.Minimum, (Round(A1(1) * FCDATA("km/h")))))
        VMINX2.Value = Min(VMINX2.Maximum, Max(VMINX2.Minimum, (Round(A1(2) * FCDATA("km/h")))))
        IVAX2.Value = Min(IVAX2.Maximum, Max(IVAX2.Minimum, (Round(A1(3) * FCDATA("km/h")))))
        VMAXX3.Value = Min(VMAXX3.Maximum, Max(VMAXX3.Minimum, (Round(A1(4) * FCDATA("km/h")))))
        VMAXX4.Value = Min(VMAXX4.Maximum, Max(VMAXX4.Minimum, (Round(A1(5) * FCDATA("km/h")))))
        VMINX4.Value = Min(VMINX4.Maximum, Max(VMINX4.Minimum, (Round(A1(6) * FCDATA("km/h")))))
        IVAX4.Value = Min(IVAX4.Maximum, Max(IVAX4.Minimum, (Round(A1(7) * FCDATA("km/h")))))
        VMAXX5.Value = Min(VMAXX5.Maximum, Max(VMAXX5.Minimum, (Round(A1(8) * FCDATA("km/h")))))
        VMINX5.Value = Min(VMINX5.Maximum, Max(VMINX5.Minimum, (Round(A1(9) * FCDATA("km/h")))))
        IVAX5.Value = Min(IVAX5.Maximum, Max(IVAX5.Minimum, (Round(A1(10) * FCDATA("km/h")))))
        VMAXX6.Value = Min(VMAXX6.Maximum, Max(VMAXX6.Minimum, (Round(A1(11) * FCDATA("km/h")))))
        VMINX6.Value = Min(VMINX6.Maximum, Max(VMINX6.Minimum, (Round(A1(12) * FCDATA("km/h")))))
        IVAX6.Value = Min(IVAX6.Maximum, Max(IVAX6.Minimum, (Round(A1(13) * FCDATA("km/h")))))
        VMAXX.Value = Min(VMAXX.Maximum, Max(VMAXX.Minimum, (Round(A1(14) * FCDATA("km/h")))))
        VMINX.Value = Min(VMINX.Maximum, Max(VMINX.Minimum, (Round(A1(15) * FCDATA("km/h")))))
        IVAX.Value = Min(IVAX.Maximum, Max(IVAX.Minimum, (Round(A1(16) * FCDATA("km/h")))))
        ATRX.Value = Min(ATRX.Maximum, Max(ATRX.Minimum, (Round(A1(17) * FCDATA("cm")))))
        EX1.Value = Min(EX1.Maximum, Max(EX1.Minimum, (Round(A1(18) * FCDATA("MPa")))))
        ' ^ binds tighter than *, so the length factor is raised to the fourth power before
        ' multiplying, as a cm^4 quantity needs. For example, 1 inch^4 becomes 2.54^4 ≈ 41.62
        ' cm^4, rounded to 42.
        IX1.Value = Min(IX1.Maximum, Max(IX1.Minimum, (Round(A1(19) * FCDATA("cm") ^ 4))))
        MUCX1.Value = Min(MUCX1.Maximum, Max(MUCX1.Minimum, (Round(A1(20) * FCDATA("kg/m")))))
        EX2.Value = Min(EX2.Maximum, Max(EX2.Minimum, (Round(A1(21) * FCDATA("MPa")))))
        IX2.Value = Min(IX2.Maximum, Max(IX2.Minimum, (Round(A1(22) * FCDATA("cm") ^ 4))))
        MUCX2.Value = Min(MUCX2.Maximum, Max(MUCX2.Minimum, (Round(A1(23) * FCDATA("kg/m")))))
        ' COMBOIOS holds three rows per combination, rows (INT1-1)*3+1 to +3 for combination INT1.
        ' Column 4 holds a length in m on the first row and speeds in km/h on the other two. From
        ' column 6 on, the second row holds forces in kN and the third holds lengths in m. Cells
        ' that ENumerico rejects are left as they are, and converted cells keep 1 or 2 decimals.
        For INT1 = 1 To SBCOMB.Maximum
            If ENumerico(COMBOIOS(((INT1 - 1) * 3) + 1, 4).Value) = True Then COMBOIOS(((INT1 - 1) * 3) + 1, 4).Value = Round(CDbl(COMBOIOS(((INT1 - 1) * 3) + 1, 4).Value) * FCDATA("m"), 2)
            If ENumerico(COMBOIOS(((INT1 - 1) * 3) + 2, 4).Value) = True Then COMBOIOS(((INT1 - 1) * 3) + 2, 4).Value = Round(CDbl(COMBOIOS(((INT1 - 1) * 3) + 2, 4).Value) * FCDATA("km/h"), 1)
            If ENumerico(COMBOIOS(((INT1 - 1) * 3) + 3, 4).Value) = True Then COMBOIOS(((INT1 - 1) * 3) + 3, 4).Value = Round(CDbl(COMBOIOS(((INT1 - 1) * 3) + 3, 4).Value) * FCDATA("km/h"), 1)
            For INT2 = 6 To COMBOIOS.Rows.Count - 1
                If ENumerico(COMBOIOS(((INT1 - 1) * 3) + 2, INT2).Value) = True Then COMBOIOS(((INT1 - 1) * 3) + 2, INT2).Value = Round(CDbl(COMBOIOS(((INT1 - 1) * 3) + 2, INT2).Value) * FCDATA("kN"), 2)
                If ENumerico(COMBOIOS(((INT1 - 1) * 3) + 3, INT2).Value) = True Then COMBOIOS(((INT1 - 1) * 3) + 3, INT2).Value = Round(CDbl(COMBOIOS(((INT1 - 1) * 3) + 3, INT2).Value) * FCDATA("m"), 2)
            Next
        Next
    End Sub
    Function FCL() As Integer
        If UNIT1.Checked = True Then Return 100
        Return 12
    End Function
    Sub DDTT()
        ' LX is read in cm or inches, turned into cm by FC, rounded and divided by 100 to give L
        ' in metres. The speeds are brought to km/h with one decimal.
        L = (Round(LX.Value * FC("cm")) / 100)
        PIDM = PIDMX.Value
        PIA = PIAX.Value
        VMAX = Round(VMAXX.Value * FC("km/h"), 1)
        VMIN = Round(VMINX.Value * FC("km/h"), 1)
        ' Dividing km/h by 3.6 gives m/s, so L / speed is the time to cross L, and dividing again
        ' by PIDM (or PIA below) gives dt. For example, L = 20 m at 300 km/h takes 0.24 s, which
        ' is 0.0024000 s with PIDM = 100. The maximum speed gives the lower bound. A zero speed or
        ' divisor yields an infinite or NaN Double in the label, not an exception.
        AUX1T = (L / (VMAX / 3.6) / (PIDM)).ToString("0.0000000")
        AUX2T = (L / (VMIN / 3.6) / (PIDM)).ToString("0.0000000")
        Label7.Text = TL7 & " (dt=" & AUX1T & " s <-> " & AUX2T & " s )"
        AUX1T = (L / (VMAX / 3.6) / (PIA)).ToString("0.0000000")
        AUX2T = (L / (VMIN / 3.6) / (PIA)).ToString("0.0000000")
        Label6.Text = TL6 & " (dt=" & AUX1T & " s <-> " & AUX2T & " s )"
    End Sub
    Sub RESULTCLEAN()

        ' Empties and hides the grid so it can be rebuilt from scratch; the four routines below do
        ' the same for their own grids.
        RESULT.Rows.Clear()
        RESULT.Columns.Clear()
        RESULT.Visible = False
    End Sub
    Sub TFILMECLEAN()

        TFILME.Rows.Clear()
        TFILME.Columns.Clear()
        TFILME.Visible = False
    End Sub
    Sub TYTCLEAN()

        TYT.Rows.Clear()
        TYT.Columns.Clear()
        TYT.Visible = False
    End Sub
    Sub TXYCLEAN()

        TXY.Rows.Clear()
        TXY.Columns.Clear()
        TXY.Visible = False
    End Sub
    Sub TVYCLEAN()

        TVY.Rows.Clear()
        TVY.Columns.Clear()
        TVY.Visible = False
    End Sub
    ''' <summary>
    ''' Counts the analysis runs the current settings would produce. A combination counts only if
    ''' some checked LCX item's text before its first "_" equals the combination number and its
    ''' third row's column 2 equals TX(33). Each speed of the sweep VELMIN to VELMAX by VELINC that
    ''' falls inside the combination's own range, from column 4 of its second row to column 4 of its
    ''' third row, adds one.
    ''' </summary>
    Function CONTARE() As Long
        Dim Bas1(0) As String
        Dim STR1 As String
        Dim VARIA1 As Boolean
        CONTARE = 0
        Dim VELMAX As Double
        Dim VELMIN As Double
        Dim VELINC As Double
        VELMAX = Round(VMAXX.Value * FC("km/h"), 1)
        VELMIN = Round(VMINX.Value * FC("km/h"), 1)
        VELINC = Round(IVAX.Value * FC("km/h"), 1)
        For ICOMB As Integer = 1 To SBCOMB.Maximum
            VARIA1 = False
            For i As Integer = 0 To LCX.CheckedItems.Count - 1
                STR1 = LCX.CheckedItems(i).ToString
                Bas1 = Split(STR1, "_")
                If Bas1(0) = CStr(ICOMB) Then
                    VARIA1 = True
                End If
            Next
            If CStr(COMBOIOS(((ICOMB - 1) * 3) + 3, 2).Value) = TX(33) And VARIA1 = True Then
                ' The 1.0001 margin keeps the final speed despite floating-point drift, and the
                ' 0.99999 and 1.01 factors below widen the range slightly. For example, a sweep
                ' from 100 to 200 by 10 against a range of 120 to 180 counts 7 speeds.
                For VELd As Double = VELMIN To VELMAX * 1.0001 Step VELINC
                    If VELd >= (Round(CDbl(COMBOIOS(((ICOMB - 1) * 3) + 2, 4).Value) * FC("km/h"), 2) * 0.99999) And VELd <= (Round(CDbl(COMBOIOS(((ICOMB - 1) * 3) + 3, 4).Value) * FC("km/h"), 2) * 1.01) Then
                        CONTARE = CONTARE + 1
                    End If
                Next
            End If
        Next
        ' The count is multiplied by how many of ADX, AMX and AAX are checked (0 to 3), then
        ' doubled when both CAS1 and CAS2 are checked and zeroed when neither is. So 7 speeds with
        ' two boxes and both cases gives 28.
        Dim D As SByte
        D = 0
        If ADX.Checked = True Then D = D + 1
        If AMX.Checked = True Then D = D + 1
        If AAX.Checked = True Then D = D + 1
        CONTARE = CONTARE * D
        If CAS1.Checked = True And CAS2.Checked = True Then
            CONTARE = CONTARE * 2
        ElseIf CAS1.Checked = False And CAS2.Checked = False Then
            CONTARE = 0
        End If


    End Function

    Private Sub EXPCSV_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EXPCSV.Click
        VERIFICAR_SEPARADORES(True)
        ' Tab indices 2 to 6 each export their own grid in full, passing its button and progress
        ' bar; any other tab exports nothing.
        If INICIO.SelectedIndex = 2 Then
            GRAVARPARACSV(RESULT, 0, RESULT.Rows.Count - 1, 0, RESULT.Columns.Count - 1, BTABELAS, PROGR1)
        ElseIf INICIO.SelectedIndex = 3 Then
            GRAVARPARACSV(TFILME, 0, TFILME.Rows.Count - 1, 0, TFILME.Columns.Count - 1, BFILME, PROGR33)
        ElseIf INICIO.SelectedIndex = 4 Then
            GRAVARPARACSV(TYT, 0, TYT.Rows.Count - 1, 0, TYT.Columns.Count - 1, BYT, PROGR2)
        ElseIf INICIO.SelectedIndex = 5 Then
            GRAVARPARACSV(TXY, 0, TXY.Rows.Count - 1, 0, TXY.Columns.Count - 1, BXY, PROGR3)
        ElseIf INICIO.SelectedIndex = 6 Then
            GRAVARPARACSV(TVY, 0, TVY.Rows.Count - 1, 0, TVY.Columns.Count - 1, BVY, PROGR4)
        End If
    End Sub

End Class
