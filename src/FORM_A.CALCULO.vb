' Computes a span's response to moving axle loads for each selected load combination and speed,
' and writes the results to text files, one file per requested analysis pass ("d", "m", "a").
' CALCULAR converts form inputs through FC and builds modal frequencies in MODOS, trimming the
' mode count when LNMV is checked. For each pass it expands the combination's axle list into
' COMBOIO/NEIXOS, then loops over speed, section XX and time T, calling FRYDAR and collecting
' RESULTADO into RES. RES is then sign-normalised, moving-averaged on the "a" pass and written as
' '#'-separated blocks. Data moves through shared fields rather than parameters.
Option Compare Text
Imports System.IO
Imports System.Text

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub CALCULAR()
        Dim fileSW1 As StreamWriter
        Dim fs1 As FileStream

        ' L is rounded to whole units of FC("cm") before dividing by 100. DL splits the span into
        ' NSX+1 equal parts, so L=20, NSX=9 gives sections at 2, 4, …, 18.
        L = Math.Round(LX.Value * FC("cm"), 0) / 100 : DL = L / (NSX.Value + 1)
        PIDM = PIDMX.Value : PIA = PIAX.Value : PAL = PALX.Value
        VMAX = Math.Round(VMAXX.Value * FC("km/h"), 1) : VMIN = Math.Round(VMINX.Value * FC("km/h"), 1)
        IVA = Math.Round(IVAX.Value * FC("km/h"), 1) : NTR = CSByte(NTRX.Value)
        NMV = NMVX.Value
        ' With LNMV checked the mode list starts at 50 and is cut back below by frequency.
        If LNMV.Checked = True Then NMV = 50
        ' A single unit never uses ATR, because its offset (INT2-1)*ATR is zero.
        If NTR = 1 Then ATR = 100 Else ATR = (ATRX.Value * FC("cm") / 100)
        ' CAS picks which input group supplies the section data and is also the output file-name
        ' suffix.
        If CAS = "1" Then
            E = Math.Round(EX1.Value * FC("MPa"), 0) / 1000 : I = Math.Round(IX1.Value * FC("cm") ^ 4, 0) / 100000000.0#
            MUC = Math.Round(MUCX1.Value * FC("kg/m"), 0) / 1000 : A = CDbl(AX1.Value)
        Else
            E = Math.Round(EX2.Value * FC("MPa"), 0) / 1000 : I = Math.Round(IX2.Value * FC("cm") ^ 4, 0) / 100000000.0#
            MUC = Math.Round(MUCX2.Value * FC("kg/m"), 0) / 1000 : A = CDbl(AX2.Value)
        End If
        ' Per mode n: row 1 is the kept flag, 2 the index, 3 the circular frequency, 4 the same in
        ' Hz, 5 and 7 derived from wd.
        ReDim MODOS(10, CInt(NMV))
        For INT1 = 1 To NMV
            MODOS(1, INT1) = 0 : MODOS(2, INT1) = INT1
            ' The value scales with n^2, so frequencies rise with mode number and the kept modes
            ' below form a contiguous run starting at mode 1.
            MODOS(3, INT1) = (INT1 ^ 4 * 97.40909103400242 * E * 1000000.0# * I / L ^ 4 / MUC) ^ 0.5
            MODOS(4, INT1) = MODOS(3, INT1) / 2 / Math.PI
            ' wd comes from mode 1 only and is reused unchanged for every higher mode.
            If INT1 = 1 Then wd = MODOS(3, INT1) * A
            MODOS(5, INT1) = (MODOS(3, INT1) ^ 2 - wd ^ 2) ^ 0.5
            MODOS(7, INT1) = (MODOS(5, INT1) ^ 2 + wd ^ 2) ^ 0.5
        Next

        ' Cutoff is max(30, 1.5·f1, f3) plus a small margin. With f1=2 Hz (f_n=2n²) it is 30.0001,
        ' so modes 1–3 are kept, mode 4 (32 Hz) fails and AUX3 becomes 3.
        AUX2 = Math.Max(30, MODOS(4, 1) * 1.5)
        AUX2 = Math.Max(AUX2, MODOS(4, 3)) + 0.0001 : AUX3 = 0

        For INT1 = 1 To NMV
            If ((MODOS(4, INT1) <= AUX2) And LNMV.Checked = True) Or LNMV.Checked = False _
            Or INT1 = 1 Then
                MODOS(1, INT1) = 1
            Else
                ' AUX3 records only the first rejected mode, as the index just before it.
                If AUX3 < 0.5 Then AUX3 = INT1 - 1
                MODOS(1, INT1) = 0
            End If
        Next
        If LNMV.Checked = True And AUX3 > 0.5 Then NMV = AUX3

        For NANALISE = 1 To 3
            ' And binds tighter than Or, so each pass runs only when its own checkbox is ticked.
            If NANALISE = 1 And ADX.Checked = True Or NANALISE = 2 And AMX.Checked = True Or NANALISE = 3 And AAX.Checked = True Then
                If NANALISE = 1 Then AUX1T = "d"
                If NANALISE = 2 Then AUX1T = "m"
                If NANALISE = 3 Then AUX1T = "a"
                If NANALISE = 2 Then EXPOENTE = 3 Else EXPOENTE = 1
                ' Any earlier output for this pass and case is deleted before the file is
                ' recreated.
                If DIREC(NOME_ACTUAL & AUX1T & CAS, 0) <> "" Then
                    My.Computer.FileSystem.DeleteFile(NOME_ACTUAL & AUX1T & CAS, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                End If
                fs1 = New FileStream(NOME_ACTUAL & AUX1T & CAS, FileMode.Create, FileAccess.Write)
                fileSW1 = New StreamWriter(fs1, System.Text.Encoding.Default)
                fileSW1.BaseStream.Seek(0, SeekOrigin.Begin)  ' Colocar cursor no comienzo
                ' Finally closes the writer even if an exception leaves the pass.
                Try

                For NCOMB = 1 To SBCOMB.Maximum
                    AUX1B = False
                    ' A combination is selected when any checked LCX item's text before "_" equals
                    ' its number; under Option Compare Text this match is case-insensitive.
                    For INT1 = 0 To LCX.CheckedItems.Count - 1
                        AUX1T = LCX.CheckedItems(INT1).ToString
                        A1T = Split(AUX1T, "_")
                        If A1T(0) = CStr(NCOMB) Then AUX1B = True
                    Next
                    If CStr(COMBOIOS.Item(3 + (NCOMB - 1) * 3, 2).Value) = TX(33) And AUX1B = True Then
                        ReDim COMBOIOAUX(0, 0)
                        ' Each combination owns three grid columns starting at 1+(NCOMB-1)*3. Rows
                        ' from 6 down hold one axle each: load in the second column, position in
                        ' the third.
                        ReDim COMBOIOAUX(COMBOIOS.Rows.Count - 6, 2)
                        For INT1 = 1 To COMBOIOS.Rows.Count - 6
                            If Not IsNothing(COMBOIOS.Item(2 + (NCOMB - 1) * 3, 5 + INT1).Value) Then
                                COMBOIOAUX(INT1, 1) = Math.Round(CDbl(COMBOIOS.Item(2 + (NCOMB - 1) * 3, 5 + INT1).Value) * FC("kN"), 2)
                            Else
                                ' -1000000001 marks an empty cell and fails the > -1e9 test below.
                                COMBOIOAUX(INT1, 1) = -1000000001
                            End If
                            If Not IsNothing(COMBOIOS.Item(3 + (NCOMB - 1) * 3, 5 + INT1).Value) Then
                                COMBOIOAUX(INT1, 2) = Math.Round(CDbl(COMBOIOS.Item(3 + (NCOMB - 1) * 3, 5 + INT1).Value) * FC("m"), 2)
                            Else
                                COMBOIOAUX(INT1, 2) = -1000000001
                            End If
                        Next
                        ReDim COMBOIO(0, 0)
                        ' Capacity covers every grid row times the largest possible unit count.
                        ReDim COMBOIO(CInt(COMBOIOS.Rows.Count * NTRX.Maximum), 2)
                        NEIXOS = 0
                        For INT1 = 1 To COMBOIOS.Rows.Count - 6
                            If COMBOIOAUX(INT1, 1) > -1000000000.0# And COMBOIOAUX(INT1, 2) > -1000000000.0# Then
                                For INT2 = 1 To NTR
                                    NEIXOS += 1
                                    ' Each repeated unit is a copy of the axle list, scaled by its
                                    ' CP factor and shifted by ATR per unit.
                                    If NTR < 1.5 Then AUX3 = 1 Else AUX3 = CP.Item(1, INT2).Value
                                    COMBOIO(NEIXOS, 1) = COMBOIOAUX(INT1, 1) * AUX3
                                    COMBOIO(NEIXOS, 2) = COMBOIOAUX(INT1, 2) + (INT2 - 1) * ATR
                                Next
                            Else
                                ' The first incomplete axle row ends the list.
                                Exit For
                            End If
                        Next

                        ' The 1.0001 factor keeps VMAX inside the loop despite floating
                        ' accumulation of IVA steps.
                        For VELOC = VMIN To VMAX * 1.0001 Step IVA
                            ' Only speeds inside the combination's own range (row 4, second and
                            ' third columns, with small tolerances) are computed.
                            If VELOC >= Math.Round(CDbl(COMBOIOS.Item(2 + (NCOMB - 1) * 3, 4).Value) * FC("km/h"), 2) * 0.99999 And VELOC <= _
                            Math.Round(CDbl(COMBOIOS.Item(3 + (NCOMB - 1) * 3, 4).Value) * FC("km/h"), 2) * 1.01 Then
                                ' Duration is the train length plus the unit offsets plus the
                                ' span, divided by speed in m/s, plus PAL. For example, 400 m + 20
                                ' m at 100 m/s with PAL=2 gives 6.2 s.
                                Tmax = (Math.Round(CDbl(COMBOIOS.Item(1 + (NCOMB - 1) * 3, 4).Value) * FC("m"), 2) + (NTR - 1) * ATR) + L
                                Tmax = Tmax / (VELOC / 3.6) + PAL
                                ' The step divides one span crossing into PIDM (or PIA on the "a"
                                ' pass) steps: 20 m at 100 m/s with 200 gives 0.001 s, i.e. 6201
                                ' samples for 6.2 s.
                                If NANALISE < 2.5 Then INCRET = L / (VELOC / 3.6) / PIDM Else INCRET = L / (VELOC / 3.6) / PIA
                                ' Caps a combination at 16000 time samples by lengthening the
                                ' step.
                                If (((Tmax) / INCRET) + 1) > 16000 Then INCRET = Tmax / 16000
                                INCRET = Math.Round(INCRET, 7)
                                ' RES row 0 holds the time stamps and rows 1..NSX the sections.
                                ' Column 1 is x, 2 max, 3 min, 4 max absolute, 5 onward the
                                ' samples.
                                ReDim RES(CInt(NSX.Value), Math.Round(4 + Tmax / INCRET + 1, 0))
                                NCICLOS = Math.Round(((Tmax / INCRET) + 1.0#) * NSX.Value, 0)
                                LINHA = 0
                                DATA2 = TX(48) & Math.Round((System.DateTime.Now - DATA1).Days, 0) & TX(49) &
                                Math.Round((System.DateTime.Now - DATA1).Hours, 0) & TX(50) &
                                Math.Round((System.DateTime.Now - DATA1).Minutes, 0) & TX(51)
                                ' AUX8 is the time to travel a quarter span and sets when the sign
                                ' check below fires.
                                FMULT = 0 : AUX8 = L / 4.0# / (VELOC / 3.6)
                                ' The L-0.01L end excludes x=L while tolerating rounding, giving
                                ' NSX sections.
                                For XX = DL To L - L * 0.01 Step DL
                                    LINHA += 1 : RES(LINHA, 1) = XX : COLUNA = 4
                                    Vx = -9000000000.0# : Vi = 9000000000.0#
                                    If NANALISE = 1 Then AUX1T = ADX.Text
                                    If NANALISE = 2 Then AUX1T = AMX.Text
                                    If NANALISE = 3 Then AUX1T = AAX.Text
                                    If CAS = "1" Then AUX1T = AUX1T & "  (" & GroupBox1.Text & ")" Else AUX1T = AUX1T & "  (" & GroupBox2.Text & ")"
                                    Label14.Text = AUX1T & vbLf & TX(35) & COMBOIOS.Item(2 + (NCOMB - 1) * 3, 2).Value & vbLf & TX(36) &
                                    Math.Round(VELOC / FC("km/h"), 0) & " " & TEXTU(" [km/h]") & vbLf & TX(37) & NCICLOS & vbLf & DATA2 & vbLf : Label14.Refresh()
                                    For T = 0 To Tmax * 1.000001 Step INCRET
                                        ' Time stamps are written only while filling the first
                                        ' section.
                                        COLUNA += 1 : If Math.Abs(XX - DL) < 0.000001 Then RES(0, COLUNA) = T
                                        ' FRYDAR takes no arguments and works from the shared
                                        ' fields. The midspan check can match only when NSX is
                                        ' odd.
                                        Call FRYDAR() : If Math.Abs(L / 2.0# - XX) < 0.0001 Then
                                            If FMULT = 0 Then
                                                ' FMULT is fixed once, at midspan: after half the
                                                ' crossing time on the "d" and "m" passes, after a
                                                ' quarter on the "a" pass, from the sign of
                                                ' RESULTADO then.
                                                If T >= AUX8 * 2 And NANALISE < 2.5 Then
                                                    If NANALISE = 1 Then
                                                        If RESULTADO > 0 Then FMULT = -1 Else FMULT = 1
                                                    ElseIf NANALISE = 2 Then
                                                        If RESULTADO > 0 Then FMULT = 1 Else FMULT = -1
                                                    End If
                                                ElseIf T >= AUX8 And NANALISE > 2.5 Then
                                                    If RESULTADO > 0 Then FMULT = -1 Else FMULT = 1
                                                End If
                                            End If
                                        End If
                                        ' Vx and Vi were reset to ±9e9 before this section's time
                                        ' loop, so they end as its max and min.
                                        If Vi > RESULTADO Then Vi = RESULTADO
                                        If Vx < RESULTADO Then Vx = RESULTADO
                                        RES(LINHA, COLUNA) = RESULTADO
                                    Next

                                    RES(LINHA, 2) = Vx : RES(LINHA, 3) = Vi
                                    RES(LINHA, 4) = Math.Max(Math.Abs(Vx), Math.Abs(Vi))
                                Next

                                ' When FMULT is -1, every sample is negated, and max and min swap
                                ' roles with their signs flipped; column 4 is unchanged by this.
                                If Math.Abs(FMULT - -1) < 0.000001 Then
                                    For INT1 = 1 To UBound(RES, 1)
                                        For INT2 = 5 To UBound(RES, 2)
                                            RES(INT1, INT2) = RES(INT1, INT2) * FMULT
                                        Next
                                    Next

                                    ' AA1 holds the old maxima so the new minima can be set after
                                    ' column 2 is overwritten.
                                    ReDim AA1(UBound(RES, 1), 0)
                                    For INT1 = 1 To UBound(RES, 1)
                                        AA1(INT1, 0) = RES(INT1, 2)
                                    Next
                                    For INT1 = 1 To UBound(RES, 1)
                                        RES(INT1, 2) = -RES(INT1, 3)
                                    Next
                                    For INT1 = 1 To UBound(RES, 1)
                                        RES(INT1, 3) = -AA1(INT1, 0)
                                    Next
                                End If
                                ' The "a" pass replaces each sample by a centred moving average.
                                ' Half-width is 0.02 s of samples, at least 5: INCRET=0.001 gives
                                ' 20, a 41-sample window.
                                If NANALISE > 2.5 Then
                                    For INT1 = 1 To UBound(RES, 1)
                                        ReDim A2(UBound(RES, 2))
                                        INT10 = Math.Max(5, Math.Round(0.02 / INCRET, 0))
                                        INT6 = UBound(RES, 2) : INT7 = INT10 * 2 + 1
                                        If INT10 > 1 And UBound(RES, 2) > 4 * INT7 + 5 Then
                                            For INT2 = 2 To INT6
                                                A2(INT2) = RES(INT1, INT2)
                                            Next
                                            AUX2B = False : Vx = -9000000000.0# : Vi = 9000000000.0#
                                            For INT2 = 5 To INT6
                                                If AUX2B = False Then
                                                    ' Once time passes Tmax-PAL, the half-width is
                                                    ' tripled for the remaining samples.
                                                    If RES(0, INT2) > Tmax - PAL And INT10 > 1 Then INT10 = 3 * (INT10) : AUX2B = True
                                                End If
                                                ' The window stays symmetric by shrinking near
                                                ' either end: at INT2=10 with half-width 20 it spans
                                                ' columns 5..15.
                                                If INT2 <= INT6 / 2.0# Then
                                                    INT3 = Math.Max(5, (INT2 - INT10))
                                                    INT4 = INT2 + (INT2 - INT3)
                                                Else
                                                    INT4 = Math.Min(INT6, INT2 + (INT10))
                                                    INT3 = INT2 - (INT4 - INT2)
                                                End If
                                                AUX8 = 0.0#
                                                For INT5 = INT3 To INT4
                                                    AUX8 += A2(INT5)
                                                Next
                                                ' Averages come from the unsmoothed copy in A2, so
                                                ' earlier results do not feed later windows.
                                                RES(INT1, INT2) = AUX8 / (INT4 - INT3 + 1)
                                                If Vi > RES(INT1, INT2) Then Vi = RES(INT1, INT2)
                                                If Vx < RES(INT1, INT2) Then Vx = RES(INT1, INT2)
                                            Next
                                            RES(INT1, 2) = Vx : RES(INT1, 3) = Vi
                                            RES(INT1, 4) = Math.Max(Math.Abs(Vx), Math.Abs(Vi))
                                        End If
                                    Next
                                End If
                                ' Each block is "§", a header, the time row, a zero row, one row
                                ' per section and a closing row holding L.
                                fileSW1.WriteLine("§")
                                fileSW1.WriteLine(CStr(NCOMB) & "#" & Math.Round(VELOC, 0))
                                fileSW1.WriteLine(COMBOIOS.Item(2 + (NCOMB - 1) * 3, 2).Value + "#V=" + CStr(Math.Round(VELOC, 0)) + "#Min.#Abs.#t0#t1#t2#t3#...")
                                AUX1T = ""
                                For INT2 = 1 To UBound(RES, 2)
                                    If AUX1T = "" Then AUX1T = Math.Round(RES(0, INT2), 5) Else AUX1T += "#" & Math.Round(RES(0, INT2), 5)
                                Next : fileSW1.WriteLine(AUX1T)
                                AUX1T = ""
                                For INT2 = 1 To UBound(RES, 2)
                                    If AUX1T = "" Then AUX1T = "0" Else AUX1T += "#0"
                                Next : fileSW1.WriteLine(AUX1T)
                                For INT1 = 1 To UBound(RES, 1)
                                    AUX1T = "" : For INT2 = 1 To UBound(RES, 2)
                                        ' Section values are rounded to 8 places and any comma
                                        ' decimal separator becomes a dot.
                                        If AUX1T = "" Then AUX1T = Math.Round(RES(INT1, INT2), 8) Else AUX1T = AUX1T & "#" &
                                        Math.Round(RES(INT1, INT2), 8)
                                    Next : fileSW1.WriteLine(Replace(AUX1T, ",", "."))
                                Next : AUX1T = ""
                                For INT2 = 1 To UBound(RES, 2)
                                    If AUX1T = "" Then AUX1T = Math.Round(L, 3) Else AUX1T += "#0"
                                Next : fileSW1.WriteLine(AUX1T)
                                CONTOU = CONTOU + 1
                            End If
                        Next
                    Else
                        ' Selected combinations whose row-2 flag differs from TX(33) are listed in
                        ' CERRADOS, joined by "/". This happens only for case 1, or case 2 with
                        ' CAS1 unchecked.
                        If CStr(COMBOIOS.Item(3 + (NCOMB - 1) * 3, 2).Value) <> TX(33) And AUX1B = True And (CAS = "1" _
                            Or (CAS = "2" And CAS1.Checked = False)) Then
                            If CERRADOS = "" Then CERRADOS = CStr(NCOMB) Else CERRADOS = CERRADOS & "/" & NCOMB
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
