' Computes a time-domain sum of modal responses to a series of moving point loads and stores it in
' RESULTADO. FRYDAR first derives the speed c from VELOC and the forcing frequency w from c and L.
' For each mode it then stores an amplitude factor and three phase angles in rows 6, 8, 9 and 10
' of MODOS. Next, for each load row in COMBOIO, it adds every selected mode's contribution at time
' T and position XX. MODOS rows 1, 2, 3, 5 and 7, wd and the other shared fields must be set
' before the call.
Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub FRYDAR()
        ' Dividing by 3.6 turns km/h into m/s; for example, VELOC = 72 gives c = 20, and with L =
        ' 20 this gives w = π·20/20 ≈ 3.14.
        c = VELOC / 3.6
        w = Math.PI * c / L
        For INT1 = 1 To NMV
            ' Rows 6, 8, 9 and 10 must be filled here, before the load loop below reads them for
            ' every load row.
            MODOS(6, INT1) = ((MODOS(5, INT1) ^ 2 + wd ^ 2 - MODOS(2, INT1) ^ 2 * w ^ 2) ^ 2 + 4 * MODOS(2, INT1) ^ 2 * w ^ 2 * wd ^ 2) ^ 0.5
            MODOS(8, INT1) = Math.Atan(-2 * MODOS(2, INT1) * w * wd / (MODOS(7, INT1) ^ 2 - MODOS(2, INT1) ^ 2 * w ^ 2))
            MODOS(9, INT1) = Math.Atan(2 * wd * MODOS(5, INT1) / (wd ^ 2 - MODOS(5, INT1) ^ 2 + MODOS(2, INT1) ^ 2 * w ^ 2))
            MODOS(10, INT1) = MODOS(9, INT1) + Math.Atan(2 * wd * MODOS(5, INT1) / (MODOS(5, INT1) ^ 2 - wd ^ 2))
        Next

        ' RESULTADO is rebuilt from zero on each call, and only rows with a positive first column
        ' add to it.
        RESULTADO = 0
        For INT2 = 1 To NEIXOS
            ReDim A1(0)
            ReDim A1(48)
            If COMBOIO(INT2, 1) > 0 Then
                ' tn is when this load reaches the span and TTn is when it leaves; for a
                ' second-column value of 10 with c = 20 and L = 20, tn = 0.5 and TTn = 1.5.
                tn = COMBOIO(INT2, 2) / c
                TTn = (L + COMBOIO(INT2, 2)) / c
                If NANALISE = 2 Then
                    Vo = 2 * COMBOIO(INT2, 1) * L / (Math.PI ^ 2)
                Else
                    Vo = (2 * COMBOIO(INT2, 1) * L ^ 3) / (Math.PI ^ 4) / (E * 10 ^ 6) / I
                End If
                xn = c * T - COMBOIO(INT2, 2)
                ' These step values switch on the entry term once T reaches tn and the exit term
                ' once T reaches TTn; at T = 1.0 in the example, only the entry term counts.
                If T - tn < 0 Then
                    httn = 0.0
                Else
                    httn = 1.0
                End If
                If T - TTn < 0 Then
                    htTTn = 0.0
                Else
                    htTTn = 1.0
                End If
                AUX6 = 0.0
                For INT3 = 1 To NMV
                    ' Modes whose row-1 value is 0.1 or less add nothing.
                    If MODOS(1, INT3) > 0.1 Then
                        ' When NANALISE is 2.5 or more, the other formula is used, with the
                        ' MODOS(10) phase in place of MODOS(9).
                        If NANALISE < 2.5 Then
                            If httn <> 0 Then

                                AUX4 = 1 / MODOS(5, INT3) / MODOS(6, INT3) * (MODOS(5, INT3) / MODOS(2, INT3) / w * Math.Sin(MODOS(2, INT3) * w * (T - tn) + MODOS(8, INT3)) - Math.Exp(-wd * (T - tn)) * Math.Sin(MODOS(5, INT3) * (T - tn) + MODOS(9, INT3)))
                            Else
                                AUX4 = 0.0
                            End If
                            If htTTn <> 0 Then

                                AUX5 = 1 / MODOS(5, INT3) / MODOS(6, INT3) * (MODOS(5, INT3) / MODOS(2, INT3) / w * Math.Sin(MODOS(2, INT3) * w * (T - TTn) + MODOS(8, INT3)) - Math.Exp(-wd * (T - TTn)) * Math.Sin(MODOS(5, INT3) * (T - TTn) + MODOS(9, INT3)))
                            Else
                                AUX5 = 0.0
                            End If
                        Else
                            If httn <> 0 Then

                                AUX4 = -((MODOS(5, INT3) ^ 2 - wd ^ 2) / MODOS(5, INT3) / MODOS(6, INT3)) * (MODOS(2, INT3) * w * MODOS(5, INT3) / (MODOS(5, INT3) ^ 2 - wd ^ 2) * Math.Sin(MODOS(2, INT3) * w * (T - tn) + MODOS(8, INT3)) - Math.Exp(-wd * (T - tn)) * Math.Sin(MODOS(5, INT3) * (T - tn) + MODOS(10, INT3)))
                            Else
                                AUX4 = 0.0
                            End If
                            If htTTn <> 0 Then

                                AUX5 = -((MODOS(5, INT3) ^ 2 - wd ^ 2) / MODOS(5, INT3) / MODOS(6, INT3)) * (MODOS(2, INT3) * w * MODOS(5, INT3) / (MODOS(5, INT3) ^ 2 - wd ^ 2) * Math.Sin(MODOS(2, INT3) * w * (T - TTn) + MODOS(8, INT3)) - Math.Exp(-wd * (T - TTn)) * Math.Sin(MODOS(5, INT3) * (T - TTn) + MODOS(10, INT3)))
                            Else
                                AUX5 = 0.0
                            End If
                        End If


                        ' The exit term is subtracted with sign (−1)^n for mode number n, so for n
                        ' = 1 it is added, and sin(n·π·XX/L) weights the mode at position XX.
                        AUX6 = AUX6 + Vo * COMBOIO(INT2, 1) / COMBOIO(INT2, 1) * MODOS(2, INT3) ^ EXPOENTE * w * MODOS(3, 1) ^ 2 * (AUX4 * httn - (-1.0) ^ MODOS(2, INT3) * AUX5 * htTTn) * Math.Sin(MODOS(2, INT3) * Math.PI * XX / (L))

                    End If
                Next
                RESULTADO = RESULTADO + AUX6
            End If
        Next

    End Sub
End Class
