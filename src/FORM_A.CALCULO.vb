Option Compare Text
Imports System.IO
Imports System.Text

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub CALCULAR()
        Dim fileSW1 As StreamWriter
        Dim fs1 As FileStream

        ' L is rounded to whole centimetres and split into NSX + 1 equal parts (L = 20 m with
        ' NSX = 9 gives DL = 2 m).
        VARIAVEIS.L = Math.Round(LX.Value * FC("cm"), 0) / 100 : VARIAVEIS.DL = VARIAVEIS.L / (NSX.Value + 1)
        VARIAVEIS.PIDM = PIDMX.Value : VARIAVEIS.PIA = PIAX.Value : VARIAVEIS.PAL = PALX.Value
        VARIAVEIS.VMAX = Math.Round(VMAXX.Value * FC("km/h"), 1) : VARIAVEIS.VMIN = Math.Round(VMINX.Value * FC("km/h"), 1)
        VARIAVEIS.IVA = Math.Round(IVAX.Value * FC("km/h"), 1) : VARIAVEIS.NTR = CSByte(NTRX.Value)
        VARIAVEIS.NMV = NMVX.Value
        If LNMV.Checked = True Then VARIAVEIS.NMV = 50
        ' With NTR = 1 the 100 never takes effect, since ATR enters only multiplied by a zero.
        If VARIAVEIS.NTR = 1 Then VARIAVEIS.ATR = 100 Else VARIAVEIS.ATR = (ATRX.Value * FC("cm") / 100)
        If VARIAVEIS.CAS = "1" Then
            VARIAVEIS.E = Math.Round(EX1.Value * FC("MPa"), 0) / 1000 : VARIAVEIS.I = Math.Round(IX1.Value * FC("cm") ^ 4, 0) / 100000000.0#
            VARIAVEIS.MUC = Math.Round(MUCX1.Value * FC("kg/m"), 0) / 1000 : VARIAVEIS.A = CDbl(AX1.Value)
        Else
            VARIAVEIS.E = Math.Round(EX2.Value * FC("MPa"), 0) / 1000 : VARIAVEIS.I = Math.Round(IX2.Value * FC("cm") ^ 4, 0) / 100000000.0#
            VARIAVEIS.MUC = Math.Round(MUCX2.Value * FC("kg/m"), 0) / 1000 : VARIAVEIS.A = CDbl(AX2.Value)
        End If
        ReDim VARIAVEIS.MODOS(10, CInt(VARIAVEIS.NMV))
        For VARIAVEIS.INT1 = 1 To VARIAVEIS.NMV
            VARIAVEIS.MODOS(1, VARIAVEIS.INT1) = 0 : VARIAVEIS.MODOS(2, VARIAVEIS.INT1) = VARIAVEIS.INT1
            ' ω_n = (nπ/L)² √(EI/m), where 97.409... is π⁴.
            VARIAVEIS.MODOS(3, VARIAVEIS.INT1) = (((((VARIAVEIS.INT1) ^ 4 * 97.40909103400242 * VARIAVEIS.E * 1000000.0#) *
            VARIAVEIS.I) / (VARIAVEIS.L ^ 4)) / VARIAVEIS.MUC) ^ (1.0# / 2.0#)
            VARIAVEIS.MODOS(4, VARIAVEIS.INT1) = VARIAVEIS.MODOS(3, VARIAVEIS.INT1) / 2 / Math.PI
            ' wd is fixed from mode 1 and reused for every mode, so the loop must start at 1.
            ' Mode 1 needs A of at most 1, or the square root below turns negative and gives
            ' NaN.
            If VARIAVEIS.INT1 = 1 Then VARIAVEIS.wd = VARIAVEIS.MODOS(3, VARIAVEIS.INT1) * VARIAVEIS.A
            VARIAVEIS.MODOS(5, VARIAVEIS.INT1) = (((VARIAVEIS.MODOS(3, VARIAVEIS.INT1) ^ 2 - VARIAVEIS.wd ^ 2) ^ 0.5))
            VARIAVEIS.MODOS(7, VARIAVEIS.INT1) = ((VARIAVEIS.MODOS(5, VARIAVEIS.INT1) ^ 2 + VARIAVEIS.wd ^ 2) ^ 0.5)
        Next

        ' Modes are kept up to max(30 Hz, 1.5 f1, f3), so at least three stay. f1 = 5 Hz and
        ' f3 = 45 Hz give 45.0001 Hz. Reading MODOS(4, 3) needs NMV of at least 3, and the
        ' 0.0001 keeps a mode lying exactly on the limit.
        VARIAVEIS.AUX2 = Math.Max(30, VARIAVEIS.MODOS(4, 1) * 1.5)
        VARIAVEIS.AUX2 = Math.Max(VARIAVEIS.AUX2, VARIAVEIS.MODOS(4, 3)) + 0.0001 : VARIAVEIS.AUX3 = 0

        For VARIAVEIS.INT1 = 1 To VARIAVEIS.NMV
            If ((VARIAVEIS.MODOS(4, VARIAVEIS.INT1) <= VARIAVEIS.AUX2) And LNMV.Checked = True) Or LNMV.Checked = False _
            Or VARIAVEIS.INT1 = 1 Then
                VARIAVEIS.MODOS(1, VARIAVEIS.INT1) = 1
            Else
                ' Frequencies grow with n², so once one mode exceeds the limit all later ones
                ' do. AUX3 takes the count before the first such mode and is set only once.
                If VARIAVEIS.AUX3 < 0.5 Then VARIAVEIS.AUX3 = VARIAVEIS.INT1 - 1
                VARIAVEIS.MODOS(1, VARIAVEIS.INT1) = 0
            End If
        Next
        ' If no mode exceeds the limit, NMV stays 50.
        If LNMV.Checked = True And VARIAVEIS.AUX3 > 0.5 Then VARIAVEIS.NMV = VARIAVEIS.AUX3

        For VARIAVEIS.NANALISE = 1 To 3
            ' And binds tighter than Or, so each analysis number pairs with its own check box.
            If VARIAVEIS.NANALISE = 1 And ADX.Checked = True Or VARIAVEIS.NANALISE = 2 And AMX.Checked = True Or VARIAVEIS.NANALISE = 3 And AAX.Checked = True Then
                If VARIAVEIS.NANALISE = 1 Then VARIAVEIS.AUX1T = "d"
                If VARIAVEIS.NANALISE = 2 Then VARIAVEIS.AUX1T = "m"
                If VARIAVEIS.NANALISE = 3 Then VARIAVEIS.AUX1T = "a"
                If VARIAVEIS.NANALISE = 2 Then VARIAVEIS.EXPOENTE = 3 Else VARIAVEIS.EXPOENTE = 1
                If DIREC(VARIAVEIS.NOME_ACTUAL & VARIAVEIS.AUX1T & VARIAVEIS.CAS, 0) <> "" Then
                    My.Computer.FileSystem.DeleteFile(VARIAVEIS.NOME_ACTUAL & VARIAVEIS.AUX1T & VARIAVEIS.CAS, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                End If
                fs1 = New FileStream(VARIAVEIS.NOME_ACTUAL & VARIAVEIS.AUX1T & VARIAVEIS.CAS, FileMode.Create, FileAccess.Write)
                fileSW1 = New StreamWriter(fs1, System.Text.Encoding.Default)
                fileSW1.BaseStream.Seek(0, SeekOrigin.Begin)  ' Colocar cursor no comienzo
                Try

                For VARIAVEIS.NCOMB = 1 To SBCOMB.Maximum
                    VARIAVEIS.AUX1B = False
                    For VARIAVEIS.INT1 = 0 To LCX.CheckedItems.Count - 1
                        ' AUX1T is reused here; the file named from it is already open.
                        VARIAVEIS.AUX1T = LCX.CheckedItems(VARIAVEIS.INT1).ToString
                        VARIAVEIS.A1T = Split(VARIAVEIS.AUX1T, "_")
                        If VARIAVEIS.A1T(0) = CStr(VARIAVEIS.NCOMB) Then VARIAVEIS.AUX1B = True
                    Next
                    ' Only trains ticked in LCX (item text whose part before "_" is the train
                    ' number) and whose flag cell equals TX(33) are computed.
                    If CStr(COMBOIOS.Item(3 + (VARIAVEIS.NCOMB - 1) * 3, 2).Value) = VARIAVEIS.TX(33) And VARIAVEIS.AUX1B = True Then
                        ReDim VARIAVEIS.COMBOIOAUX(0, 0)
                        ReDim VARIAVEIS.COMBOIOAUX(COMBOIOS.Rows.Count - 6, 2)
                        For VARIAVEIS.INT1 = 1 To COMBOIOS.Rows.Count - 6
                            ' Item takes (column, row). Each train owns three columns, and its
                            ' axle rows start at row 6, with loads in its second column and
                            ' positions in its third.
                            If Not IsNothing(COMBOIOS.Item(2 + (VARIAVEIS.NCOMB - 1) * 3, 5 + VARIAVEIS.INT1).Value) Then
                                VARIAVEIS.COMBOIOAUX(VARIAVEIS.INT1, 1) = Math.Round(CDbl(COMBOIOS.Item(2 + (VARIAVEIS.NCOMB - 1) * 3, 5 + VARIAVEIS.INT1).Value) * FC("kN"), 2)
                            Else
                                VARIAVEIS.COMBOIOAUX(VARIAVEIS.INT1, 1) = -1000000001
                            End If
                            If Not IsNothing(COMBOIOS.Item(3 + (VARIAVEIS.NCOMB - 1) * 3, 5 + VARIAVEIS.INT1).Value) Then
                                VARIAVEIS.COMBOIOAUX(VARIAVEIS.INT1, 2) = Math.Round(CDbl(COMBOIOS.Item(3 + (VARIAVEIS.NCOMB - 1) * 3, 5 + VARIAVEIS.INT1).Value) * FC("m"), 2)
                            Else
                                VARIAVEIS.COMBOIOAUX(VARIAVEIS.INT1, 2) = -1000000001
                            End If
                        Next
                        ReDim VARIAVEIS.COMBOIO(0, 0)
                        ReDim VARIAVEIS.COMBOIO(CInt(COMBOIOS.Rows.Count * NTRX.Maximum), 2)
                        VARIAVEIS.NEIXOS = 0
                        For VARIAVEIS.INT1 = 1 To COMBOIOS.Rows.Count - 6
                            ' Empty cells carry the -1000000001 sentinel. The first axle
                            ' missing a load or position ends the list, so axles after a gap
                            ' are ignored.
                            If VARIAVEIS.COMBOIOAUX(VARIAVEIS.INT1, 1) > -1000000000.0# And VARIAVEIS.COMBOIOAUX(VARIAVEIS.INT1, 2) > -1000000000.0# Then
                                ' Each axle is repeated NTR times: copy k is scaled by CP(1,
                                ' k) and shifted by (k - 1)·ATR. An axle at 3 m with ATR = 10
                                ' m and NTR = 2 gives axles at 3 m and 13 m.
                                For VARIAVEIS.INT2 = 1 To VARIAVEIS.NTR
                                    VARIAVEIS.NEIXOS += 1
                                    ' AUX3 is reused as a factor here; its mode count was
                                    ' already copied into NMV.
                                    If VARIAVEIS.NTR < 1.5 Then VARIAVEIS.AUX3 = 1 Else VARIAVEIS.AUX3 = CP.Item(1, VARIAVEIS.INT2).Value
                                    VARIAVEIS.COMBOIO(VARIAVEIS.NEIXOS, 1) = VARIAVEIS.COMBOIOAUX(VARIAVEIS.INT1, 1) * VARIAVEIS.AUX3
                                    VARIAVEIS.COMBOIO(VARIAVEIS.NEIXOS, 2) = VARIAVEIS.COMBOIOAUX(VARIAVEIS.INT1, 2) + (VARIAVEIS.INT2 - 1) * VARIAVEIS.ATR
                                Next
                            Else
                                Exit For
                            End If
                        Next

                        ' The 1.0001 and 1.000001 factors absorb accumulated rounding so VMAX
                        ' and Tmax themselves are reached.
                        For VARIAVEIS.VELOC = VARIAVEIS.VMIN To VARIAVEIS.VMAX * 1.0001 Step VARIAVEIS.IVA
                            ' Only speeds within the train's own range (row 4 of its second
                            ' and third columns) run, with a small tolerance.
                            If VARIAVEIS.VELOC >= Math.Round(CDbl(COMBOIOS.Item(2 + (VARIAVEIS.NCOMB - 1) * 3, 4).Value) * FC("km/h"), 2) * 0.99999 And VARIAVEIS.VELOC <= _
                            Math.Round(CDbl(COMBOIOS.Item(3 + (VARIAVEIS.NCOMB - 1) * 3, 4).Value) * FC("km/h"), 2) * 1.01 Then
                                ' Tmax is the time for the train, plus the (NTR - 1)·ATR
                                ' offset, to clear the span, followed by PAL seconds. A 200 m
                                ' train on L = 20 m at 180 km/h (50 m/s) gives 4.4 s + PAL.
                                VARIAVEIS.Tmax = (Math.Round(CDbl(COMBOIOS.Item(1 + (VARIAVEIS.NCOMB - 1) * 3, 4).Value) * FC("m"), 2) + (VARIAVEIS.NTR - 1) * VARIAVEIS.ATR) + VARIAVEIS.L
                                VARIAVEIS.Tmax = VARIAVEIS.Tmax / (VARIAVEIS.VELOC / 3.6) + VARIAVEIS.PAL
                                ' One span crossing is split into PIDM steps, or PIA for
                                ' accelerations. L = 20 m at 50 m/s with PIDM = 200 gives
                                ' 0.002 s.
                                If VARIAVEIS.NANALISE < 2.5 Then VARIAVEIS.INCRET = VARIAVEIS.L / (VARIAVEIS.VELOC / 3.6) / VARIAVEIS.PIDM Else VARIAVEIS.INCRET = VARIAVEIS.L / (VARIAVEIS.VELOC / 3.6) / VARIAVEIS.PIA
                                ' Widens the step so one run never exceeds 16000 time steps.
                                If (((VARIAVEIS.Tmax) / VARIAVEIS.INCRET) + 1) > 16000 Then VARIAVEIS.INCRET = VARIAVEIS.Tmax / 16000
                                VARIAVEIS.INCRET = Math.Round(VARIAVEIS.INCRET, 7)
                                ' Row 0 holds the times and rows 1 to NSX the sections. Column
                                ' 1 is x, 2 the max, 3 the min, 4 the largest absolute value,
                                ' and 5 onward the history.
                                ReDim VARIAVEIS.RES(CInt(NSX.Value), Math.Round(4 + VARIAVEIS.Tmax / VARIAVEIS.INCRET + 1, 0))
                                VARIAVEIS.NCICLOS = Math.Round(((VARIAVEIS.Tmax / VARIAVEIS.INCRET) + 1.0#) * NSX.Value, 0)
                                VARIAVEIS.LINHA = 0
                                VARIAVEIS.DATA2 = VARIAVEIS.TX(48) & Math.Round((System.DateTime.Now - VARIAVEIS.DATA1).Days, 0) & VARIAVEIS.TX(49) &
                                Math.Round((System.DateTime.Now - VARIAVEIS.DATA1).Hours, 0) & VARIAVEIS.TX(50) &
                                Math.Round((System.DateTime.Now - VARIAVEIS.DATA1).Minutes, 0) & VARIAVEIS.TX(51)
                                ' AUX8 is a quarter of the crossing time and triggers the sign
                                ' sampling (twice it for d and m).
                                VARIAVEIS.FMULT = 0 : VARIAVEIS.AUX8 = VARIAVEIS.L / 4.0# / (VARIAVEIS.VELOC / 3.6)
                                ' The 1 % margin stops the loop before the support at x = L,
                                ' giving exactly NSX rows.
                                For VARIAVEIS.XX = VARIAVEIS.DL To VARIAVEIS.L - VARIAVEIS.L * 0.01 Step VARIAVEIS.DL
                                    VARIAVEIS.LINHA += 1 : VARIAVEIS.RES(VARIAVEIS.LINHA, 1) = VARIAVEIS.XX : VARIAVEIS.COLUNA = 4
                                    VARIAVEIS.Vx = -9000000000.0# : VARIAVEIS.Vi = 9000000000.0#
                                    If VARIAVEIS.NANALISE = 1 Then VARIAVEIS.AUX1T = ADX.Text
                                    If VARIAVEIS.NANALISE = 2 Then VARIAVEIS.AUX1T = AMX.Text
                                    If VARIAVEIS.NANALISE = 3 Then VARIAVEIS.AUX1T = AAX.Text
                                    If VARIAVEIS.CAS = "1" Then VARIAVEIS.AUX1T = VARIAVEIS.AUX1T & "  (" & GroupBox1.Text & ")" Else VARIAVEIS.AUX1T = VARIAVEIS.AUX1T & "  (" & GroupBox2.Text & ")"
                                    Label14.Text = VARIAVEIS.AUX1T & vbLf & VARIAVEIS.TX(35) & COMBOIOS.Item(2 + (VARIAVEIS.NCOMB - 1) * 3, 2).Value & vbLf & VARIAVEIS.TX(36) &
                                    Math.Round(VARIAVEIS.VELOC / FC("km/h"), 0) & " " & TEXTU(" [km/h]") & vbLf & VARIAVEIS.TX(37) & VARIAVEIS.NCICLOS & vbLf & VARIAVEIS.DATA2 & vbLf : Label14.Refresh()
                                    For VARIAVEIS.T = 0 To VARIAVEIS.Tmax * 1.000001 Step VARIAVEIS.INCRET
                                        VARIAVEIS.COLUNA += 1 : If Math.Abs(VARIAVEIS.XX - VARIAVEIS.DL) < 0.000001 Then VARIAVEIS.RES(0, VARIAVEIS.COLUNA) = VARIAVEIS.T
                                        ' RESULTADO is read right after FRYDAR for the current
                                        ' XX and T. The sign is sampled only at a section
                                        ' within 0.0001 m of midspan, once per speed, at the
                                        ' first step past half a crossing (d, m) or a quarter
                                        ' crossing (a). A midspan section exists only when NSX
                                        ' is odd (NSX = 9 puts section 5 at L/2). Otherwise
                                        ' FMULT stays 0 and nothing is flipped.
                                        Call FRYDAR() : If Math.Abs(VARIAVEIS.L / 2.0# - VARIAVEIS.XX) < 0.0001 Then
                                            If VARIAVEIS.FMULT = 0 Then
                                                If VARIAVEIS.T >= VARIAVEIS.AUX8 * 2 And VARIAVEIS.NANALISE < 2.5 Then
                                                    If VARIAVEIS.NANALISE = 1 Then
                                                        If VARIAVEIS.RESULTADO > 0 Then VARIAVEIS.FMULT = -1 Else VARIAVEIS.FMULT = 1
                                                    ElseIf VARIAVEIS.NANALISE = 2 Then
                                                        If VARIAVEIS.RESULTADO > 0 Then VARIAVEIS.FMULT = 1 Else VARIAVEIS.FMULT = -1
                                                    End If
                                                ElseIf VARIAVEIS.T >= VARIAVEIS.AUX8 And VARIAVEIS.NANALISE > 2.5 Then
                                                    If VARIAVEIS.RESULTADO > 0 Then VARIAVEIS.FMULT = -1 Else VARIAVEIS.FMULT = 1
                                                End If
                                            End If
                                        End If
                                        If VARIAVEIS.Vi > VARIAVEIS.RESULTADO Then VARIAVEIS.Vi = VARIAVEIS.RESULTADO
                                        If VARIAVEIS.Vx < VARIAVEIS.RESULTADO Then VARIAVEIS.Vx = VARIAVEIS.RESULTADO
                                        VARIAVEIS.RES(VARIAVEIS.LINHA, VARIAVEIS.COLUNA) = VARIAVEIS.RESULTADO
                                    Next

                                    VARIAVEIS.RES(VARIAVEIS.LINHA, 2) = VARIAVEIS.Vx : VARIAVEIS.RES(VARIAVEIS.LINHA, 3) = VARIAVEIS.Vi
                                    VARIAVEIS.RES(VARIAVEIS.LINHA, 4) = Math.Max(Math.Abs(VARIAVEIS.Vx), Math.Abs(VARIAVEIS.Vi))
                                Next

                                ' FMULT of -1 flips the sign of every history column (5
                                ' onward) and swaps the extremes: new max = -old min and new
                                ' min = -old max, so column 4 keeps its value. AA1 holds the
                                ' old max because column 2 is overwritten first.
                                If Math.Abs(VARIAVEIS.FMULT - -1) < 0.000001 Then
                                    For VARIAVEIS.INT1 = 1 To UBound(VARIAVEIS.RES, 1)
                                        For VARIAVEIS.INT2 = 5 To UBound(VARIAVEIS.RES, 2)
                                            VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2) = VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2) * VARIAVEIS.FMULT
                                        Next
                                    Next

                                    ReDim VARIAVEIS.AA1(UBound(VARIAVEIS.RES, 1), 0)
                                    For VARIAVEIS.INT1 = 1 To UBound(VARIAVEIS.RES, 1)
                                        VARIAVEIS.AA1(VARIAVEIS.INT1, 0) = VARIAVEIS.RES(VARIAVEIS.INT1, 2)
                                    Next
                                    For VARIAVEIS.INT1 = 1 To UBound(VARIAVEIS.RES, 1)
                                        VARIAVEIS.RES(VARIAVEIS.INT1, 2) = -VARIAVEIS.RES(VARIAVEIS.INT1, 3)
                                    Next
                                    For VARIAVEIS.INT1 = 1 To UBound(VARIAVEIS.RES, 1)
                                        VARIAVEIS.RES(VARIAVEIS.INT1, 3) = -VARIAVEIS.AA1(VARIAVEIS.INT1, 0)
                                    Next
                                End If
                                If VARIAVEIS.NANALISE > 2.5 Then
                                    For VARIAVEIS.INT1 = 1 To UBound(VARIAVEIS.RES, 1)
                                        ReDim VARIAVEIS.A2(UBound(VARIAVEIS.RES, 2))
                                        ' INT10 is the half-window in steps, about 0.02 s each
                                        ' side and never under 5. INCRET = 0.001 s gives 20, a
                                        ' 41-step window. It is reset for each section because
                                        ' the loop below may triple it.
                                        VARIAVEIS.INT10 = Math.Max(5, Math.Round(0.02 / VARIAVEIS.INCRET, 0))
                                        VARIAVEIS.INT6 = UBound(VARIAVEIS.RES, 2) : VARIAVEIS.INT7 = VARIAVEIS.INT10 * 2 + 1
                                        ' Rows with 4 * INT7 + 5 columns or fewer keep their
                                        ' raw values.
                                        If VARIAVEIS.INT10 > 1 And UBound(VARIAVEIS.RES, 2) > 4 * VARIAVEIS.INT7 + 5 Then
                                            ' A2 copies the raw row, so each average reads
                                            ' unsmoothed values while RES is overwritten in
                                            ' place.
                                            For VARIAVEIS.INT2 = 2 To VARIAVEIS.INT6
                                                VARIAVEIS.A2(VARIAVEIS.INT2) = VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2)
                                            Next
                                            VARIAVEIS.AUX2B = False : VARIAVEIS.Vx = -9000000000.0# : VARIAVEIS.Vi = 9000000000.0#
                                            For VARIAVEIS.INT2 = 5 To VARIAVEIS.INT6
                                                If VARIAVEIS.AUX2B = False Then
                                                    ' Once the time passes Tmax - PAL, the window
                                                    ' triples, at most once per section.
                                                    If VARIAVEIS.RES(0, VARIAVEIS.INT2) > VARIAVEIS.Tmax - VARIAVEIS.PAL And VARIAVEIS.INT10 > 1 Then VARIAVEIS.INT10 = 3 * (VARIAVEIS.INT10) : VARIAVEIS.AUX2B = True
                                                End If
                                                ' In the first half the window is clipped at column
                                                ' 5 and mirrored to stay centred. In the second half
                                                ' it is clipped at INT6. INT2 = 7 with INT10 = 20
                                                ' averages columns 5 to 9.
                                                If VARIAVEIS.INT2 <= VARIAVEIS.INT6 / 2.0# Then
                                                    VARIAVEIS.INT3 = Math.Max(5, (VARIAVEIS.INT2 - VARIAVEIS.INT10))
                                                    VARIAVEIS.INT4 = VARIAVEIS.INT2 + (VARIAVEIS.INT2 - VARIAVEIS.INT3)
                                                Else
                                                    VARIAVEIS.INT4 = Math.Min(VARIAVEIS.INT6, VARIAVEIS.INT2 + (VARIAVEIS.INT10))
                                                    VARIAVEIS.INT3 = VARIAVEIS.INT2 - (VARIAVEIS.INT4 - VARIAVEIS.INT2)
                                                End If
                                                VARIAVEIS.AUX8 = 0.0#
                                                For VARIAVEIS.INT5 = VARIAVEIS.INT3 To VARIAVEIS.INT4
                                                    VARIAVEIS.AUX8 += VARIAVEIS.A2(VARIAVEIS.INT5)
                                                Next
                                                VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2) = VARIAVEIS.AUX8 / (VARIAVEIS.INT4 - VARIAVEIS.INT3 + 1)
                                                If VARIAVEIS.Vi > VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2) Then VARIAVEIS.Vi = VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2)
                                                If VARIAVEIS.Vx < VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2) Then VARIAVEIS.Vx = VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2)
                                            Next
                                            VARIAVEIS.RES(VARIAVEIS.INT1, 2) = VARIAVEIS.Vx : VARIAVEIS.RES(VARIAVEIS.INT1, 3) = VARIAVEIS.Vi
                                            VARIAVEIS.RES(VARIAVEIS.INT1, 4) = Math.Max(Math.Abs(VARIAVEIS.Vx), Math.Abs(VARIAVEIS.Vi))
                                        End If
                                    Next
                                End If
                                ' Each train and speed gets one block. It holds "§",
                                ' number#speed, a header, the times row, a zero row for x = 0,
                                ' the section rows and a closing row starting with L. Only
                                ' section rows get commas replaced by points.
                                fileSW1.WriteLine("§")
                                fileSW1.WriteLine(CStr(VARIAVEIS.NCOMB) & "#" & Math.Round(VARIAVEIS.VELOC, 0))
                                fileSW1.WriteLine(COMBOIOS.Item(2 + (VARIAVEIS.NCOMB - 1) * 3, 2).Value + "#V=" + CStr(Math.Round(VARIAVEIS.VELOC, 0)) + "#Min.#Abs.#t0#t1#t2#t3#...")
                                VARIAVEIS.AUX1T = ""
                                For VARIAVEIS.INT2 = 1 To UBound(VARIAVEIS.RES, 2)
                                    If VARIAVEIS.AUX1T = "" Then VARIAVEIS.AUX1T = Math.Round(VARIAVEIS.RES(0, VARIAVEIS.INT2), 5) Else VARIAVEIS.AUX1T += "#" & Math.Round(VARIAVEIS.RES(0, VARIAVEIS.INT2), 5)
                                Next : fileSW1.WriteLine(VARIAVEIS.AUX1T)
                                VARIAVEIS.AUX1T = ""
                                For VARIAVEIS.INT2 = 1 To UBound(VARIAVEIS.RES, 2)
                                    If VARIAVEIS.AUX1T = "" Then VARIAVEIS.AUX1T = "0" Else VARIAVEIS.AUX1T += "#0"
                                Next : fileSW1.WriteLine(VARIAVEIS.AUX1T)
                                For VARIAVEIS.INT1 = 1 To UBound(VARIAVEIS.RES, 1)
                                    VARIAVEIS.AUX1T = "" : For VARIAVEIS.INT2 = 1 To UBound(VARIAVEIS.RES, 2)
                                        If VARIAVEIS.AUX1T = "" Then VARIAVEIS.AUX1T = Math.Round(VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2), 8) Else VARIAVEIS.AUX1T = VARIAVEIS.AUX1T & "#" &
                                        Math.Round(VARIAVEIS.RES(VARIAVEIS.INT1, VARIAVEIS.INT2), 8)
                                    Next : fileSW1.WriteLine(Replace(VARIAVEIS.AUX1T, ",", "."))
                                Next : VARIAVEIS.AUX1T = ""
                                For VARIAVEIS.INT2 = 1 To UBound(VARIAVEIS.RES, 2)
                                    If VARIAVEIS.AUX1T = "" Then VARIAVEIS.AUX1T = Math.Round(VARIAVEIS.L, 3) Else VARIAVEIS.AUX1T += "#0"
                                Next : fileSW1.WriteLine(VARIAVEIS.AUX1T)
                                VARIAVEIS.CONTOU = VARIAVEIS.CONTOU + 1
                            End If
                        Next
                    Else
                        ' Selected trains whose flag cell differs from TX(33) are listed in
                        ' CERRADOS as "3/5/7". For CAS "2" this happens only when CAS1 is
                        ' unchecked.
                        If CStr(COMBOIOS.Item(3 + (VARIAVEIS.NCOMB - 1) * 3, 2).Value) <> VARIAVEIS.TX(33) And VARIAVEIS.AUX1B = True And (VARIAVEIS.CAS = "1" _
                            Or (VARIAVEIS.CAS = "2" And CAS1.Checked = False)) Then
                            If VARIAVEIS.CERRADOS = "" Then VARIAVEIS.CERRADOS = CStr(VARIAVEIS.NCOMB) Else VARIAVEIS.CERRADOS = VARIAVEIS.CERRADOS & "/" & VARIAVEIS.NCOMB
                        End If
                    End If
                Next

                Finally
                fileSW1.Close()
                End Try
            End If
        Next
    End Sub

End Class
