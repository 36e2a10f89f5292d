' Turns one block of a results file into a table in TFILME, then plays that table back as an
' animated chart with moving markers. FILMAR finds the block for the checked combination whose
' speed key is within one of VELOC and writes it into TFILME as a title row, a row of times, a
' zero row and one row per X position. FGFILME reads that layout from the top rows of TFILME and
' builds a marker list from COMBOIOS. It then redraws series A and green markers for each time
' column. FILMAR must fill TFILME first, and both rely on NCOMB.
Option Compare Text

Imports System.IO
Imports System.Threading
Imports System.Text

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub FILMAR()

        Dim STREAMR1 As StreamReader
        Dim FILE1 As FileStream

        ' Nothing happens unless DIREC gives a non-empty result for the path. AUX1B records
        ' whether any LCX item is checked, and NCOMB becomes the text before the first underscore
        ' of the first checked item.
        If DIREC(NOME_ACTUAL + CERRADOS + CAS, 0) <> "" Then
            AUX1B = False
            If LCX.CheckedItems.Count > 0 Then
                A1T = Split(LCX.CheckedItems(0).ToString, "_")
                NCOMB = A1T(0)
                AUX1B = True
            End If
            ' Combination NCOMB owns three COMBOIOS columns. The third of them must hold TX(33) in
            ' row 2 before the file is read.
            If CStr(COMBOIOS.Item((NCOMB - 1) * 3 + 3, 2).Value) = TX(33) And AUX1B Then
                FILE1 = New FileStream(NOME_ACTUAL + CERRADOS + CAS, FileMode.Open, FileAccess.Read)
                STREAMR1 = New StreamReader(FILE1, System.Text.Encoding.Default)
                STREAMR1.BaseStream.Seek(0, SeekOrigin.Begin)

                AUX1B = False
                ' Scans for a "§" line and compares the line after it with NCOMB#speed, where
                ' speed is VELOC rounded, or rounded after subtracting or adding 1. For NCOMB 2
                ' and VELOC 79.6, the keys 2#80, 2#79 and 2#81 all match. The line after a "§" is
                ' consumed even when it does not match.
                Do While STREAMR1.Peek() > -1 And AUX1B = False
                    AUX2T = STREAMR1.ReadLine()
                    If AUX2T = "§" Then
                        AUX2T = STREAMR1.ReadLine()
                        If AUX2T = CStr(NCOMB) + "#" + CStr(Math.Round(VELOC, 0)) Then
                            AUX1B = True
                        Else
                            If AUX2T = CStr(NCOMB) + "#" + CStr(Math.Round(VELOC - 1, 0)) Then
                                AUX1B = True
                            Else
                                If AUX2T = CStr(NCOMB) + "#" + CStr(Math.Round(VELOC + 1, 0)) Then
                                    AUX1B = True
                                End If
                            End If
                        End If
                    End If
                Loop

                ' A1T(0) stays empty, and the block's lines go from index 1 up to the next "§",
                ' which is appended and then trimmed, or up to end of file. If no key matched, A1T
                ' keeps only index 0 and the table is left unchanged.
                ReDim A1T(0)
                If AUX1B Then
                    AUX1B = False
                    Do While STREAMR1.Peek() > -1 And AUX1B = False
                        ReDim Preserve A1T(UBound(A1T) + 1)
                        A1T(UBound(A1T)) = STREAMR1.ReadLine()

                        If A1T(UBound(A1T)) = "§" Then
                            ReDim Preserve A1T(UBound(A1T) - 1)
                            AUX1B = True
                        End If
                    Loop
                End If
                STREAMR1.Close()

                If UBound(A1T) > 0 Then

                    For INT1 = LBound(A1T) To UBound(A1T)
                        A1T(INT1) = PVIRGULA(A1T(INT1))
                    Next
                    ' INT3 is the last column index, equal to the number of "#" in A1T(4) minus
                    ' one, so a line with six separators gives columns 0 to 5.
                    INT3 = Len(A1T(4)) - Len(Replace(A1T(4), "#", "")) - 1

                    ' Columns are created only while TFILME has none; later calls reuse them.
                    If TFILME.Columns.Count = 0 Then
                        TFILME.AutoGenerateColumns = False
                        TFILME.Visible = True
                        For INT1 = 0 To INT3
                            TFILME.Columns.Add(INT1, "")
                            TFILME.Columns(INT1).SortMode = DataGridViewColumnSortMode.NotSortable
                            TFILME.Columns(INT1).Width = 65
                            TFILME.Columns(INT1).FillWeight = 0.01
                            ' PROGR33 only shows activity: it counts up by one and wraps to 0
                            ' rather than pass its Maximum.
                            If PROGR33.Value + 1 > PROGR33.Maximum Then
                                PROGR33.Value = 0
                            Else
                                PROGR33.Value += 1
                            End If
                        Next
                    End If

                    A2T = Split(A1T(1), "#")

                    TFILME.Rows.Add()
                    If PROGR33.Value + 1 > PROGR33.Maximum Then
                        PROGR33.Value = 0
                    Else
                        PROGR33.Value += 1
                    End If

                    ' LINHA is advanced before each row is written, so it always indexes the row
                    ' just added. FGFILME reads this block from row 0, so the block must start
                    ' there.
                    LINHA += 1
                    TFILME.Item(0, LINHA).Value = A2T(0)
                    ' From A1T(1), field 0 becomes the title, and field 1 loses two leading
                    ' characters before being divided by FC("km/h") and rounded for the V= label.
                    AUX1T = RIGHTF(A2T(1), Len(A2T(1)) - 2)
                    AUX1T = Math.Round(AUX1T / FC("km/h"), 0)
                    TFILME.Item(1, LINHA).Value = "V=" & AUX1T & " " & TEXTU("[km/h]")
                    If CAS = "1" Then
                        TFILME.Item(2, LINHA).Value = GroupBox1.Text
                    Else
                        TFILME.Item(2, LINHA).Value = GroupBox2.Text
                    End If
                    If RDX.Checked Then
                        AUX1T = TEXTU("[m]")
                    Else
                        If RMX.Checked Then
                            AUX1T = TEXTU("[kNm]")
                        Else
                            If RAX.Checked Then
                                AUX1T = TEXTU("[m/s^2]")
                            End If
                        End If
                    End If
                    TFILME.Item(3, LINHA).Value = AUX1T
                    For INT1 = 4 To INT3
                        TFILME_VER_ACRESCENTA_COLUNA(INT1)
                        TFILME.Item(INT1, LINHA).Value = "T" & CStr(Math.Round(INT1 - 4, 0))
                    Next
                    ' The second row holds labels in columns 0 to 3 and, from column 4 on, the
                    ' same fields of A1T(2); FGFILME reads these values from row 1 as frame times.
                    TFILME.Rows.Add()
                    LINHA += 1
                    TFILME.Item(0, LINHA).Value = TX(40) & " " & TEXTU("[m]")
                    TFILME.Item(1, LINHA).Value = TX(41)
                    TFILME.Item(2, LINHA).Value = TX(42)
                    TFILME.Item(3, LINHA).Value = TX(43)

                    A2T = Split(A1T(2), "#")

                    For INT1 = 4 To INT3
                        TFILME.Item(INT1, LINHA).Value = A2T(INT1)
                    Next
                    ' A row of zeros comes before the data. A1T(3) is skipped, and each line from
                    ' A1T(4) on becomes a row, with column 0 divided by FC("m") and rounded to 2
                    ' decimals, and every other column divided by FCUNIS in scientific format.
                    TFILME.Rows.Add()
                    LINHA += 1
                    For INT1 = 0 To INT3
                        TFILME.Item(INT1, LINHA).Value = "0"
                    Next

                    For INT1 = 4 To UBound(A1T)
                        A2T = Split(A1T(INT1), "#")
                        TFILME.Rows.Add()
                        LINHA += 1
                        If PROGR33.Value + 1 > PROGR33.Maximum Then
                            PROGR33.Value = 0
                        Else
                            PROGR33.Value += 1
                        End If
                        For INT2 = 0 To INT3
                            If INT2 = 0 Then
                                TFILME.Item(INT2, LINHA).Value = CStr(Math.Round(A2T(INT2) / FC("m"), 2))
                            Else
                                TFILME.Item(INT2, LINHA).Value = Format(A2T(INT2) / FCUNIS, "Scientific")
                            End If
                        Next
                    Next

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Expects FILMAR's layout at the top of TFILME, with the title in cell (0, 0) and frame times
    ''' in row 1.
    ''' </summary>
    Private Sub FGFILME()

        SBTIME.Enabled = True

        With GFILME
            ' The chart title starts in AUX1T and the Y axis title in AUX2T, chosen by FDX, FMX or
            ' FAX. If none is checked, both keep whatever they last held.
            If FDX.Checked Then
                AUX1T = FDX.Text
                AUX2T = TX(44) & " " & TEXTU("[m]")
            Else
                If FMX.Checked Then
                    AUX1T = FMX.Text
                    AUX2T = TX(45) & " " & TEXTU("[kNm]")
                Else
                    If FAX.Checked Then
                        AUX1T = FAX.Text
                        AUX2T = TX(46) & " " & TEXTU("[m/s^2]")
                    End If
                End If
            End If

            AUX1T = AUX1T + (" - " + TFILME.Item(0, 0).Value)
            If FC1X.Checked Then
                AUX1T = AUX1T + " - " + GroupBox1.Text + " - t="
            Else
                AUX1T = AUX1T + " - " + GroupBox2.Text + " - t="
            End If

            ' AUX3 becomes the largest value of column 1 and AUX4 the smallest of column 2, over
            ' rows 3 to Count - 2.
            AUX3 = -999999999999999
            AUX4 = 999999999999999
            For INT2 = 3 To TFILME.Rows.Count - 2
                If AUX3 < CDbl(TFILME.Item(1, INT2).Value) Then AUX3 = TFILME.Item(1, INT2).Value
                If AUX4 > CDbl(TFILME.Item(2, INT2).Value) Then AUX4 = TFILME.Item(2, INT2).Value
            Next
            ' Forces a range that spans zero, with the smaller side at least a third of the
            ' larger. For AUX3 = 9 and AUX4 = -1, AUX4 becomes -3; for AUX3 = -2 and AUX4 = -6,
            ' AUX3 becomes 2.
            If AUX3 < 0 And AUX4 < 0 Then AUX3 = -AUX4 / 3
            If AUX3 > 0 And AUX4 > 0 Then AUX4 = -AUX3 / 3

            If Math.Abs(AUX3) < Math.Abs(AUX4) / 3 Then
                AUX3 = Math.Abs(AUX4) / 3
            Else
                If Math.Abs(AUX4) < Math.Abs(AUX3) / 3 Then
                    AUX4 = -Math.Abs(AUX3) / 3
                End If
            End If

            .ChartAreas.Item("ChartArea1").AxisX.Minimum = 0
            .ChartAreas.Item("ChartArea1").AxisX.Maximum = Math.Max(0.00001, LX.Value / FCL())

            ' Each limit is the range times 1.25, passed through RONDA with FA, then clamped so
            ' that 0 always lies inside the axis.
            .ChartAreas.Item("ChartArea1").AxisY.Minimum = Math.Min(0, RONDA(AUX4 * 1.25, FA(AUX4 * 1.25)))
            .ChartAreas.Item("ChartArea1").AxisY.Maximum = Math.Max(0, RONDA(AUX3 * 1.25, FA(AUX3 * 1.25)))

            ' Equal limits can only both be 0 after the clamping. The minimum drops by 0.5 and the
            ' maximum is set from the new minimum, giving -0.5 to 0.
            If .ChartAreas.Item("ChartArea1").AxisY.Maximum = .ChartAreas.Item("ChartArea1").AxisY.Minimum Then
                .ChartAreas.Item("ChartArea1").AxisY.Minimum = .ChartAreas.Item("ChartArea1").AxisY.Minimum - 0.5
                .ChartAreas.Item("ChartArea1").AxisY.Maximum = .ChartAreas.Item("ChartArea1").AxisY.Minimum + 0.5
            End If
            .ChartAreas.Item("ChartArea1").AxisY.Title = AUX2T
            .ChartAreas.Item("ChartArea1").AxisX.Title = "X " + TEXTU("[m]")
            If FMX.Checked Then
                .ChartAreas.Item("ChartArea1").AxisY.IsReversed = True
            Else
                .ChartAreas.Item("ChartArea1").AxisY.IsReversed = False
            End If

            AUX9 = 0

            ' AUX9 is the largest numeric value in rows 6 to 105 of the combination's second
            ' column, starting from 0. Each marker's height is its value times AUX8 divided by
            ' AUX9, and AUX8 is 35 percent of the upper range, or of the lower one when FMX is
            ' checked.
            For INT2 = 6 To 105
                If ENumerico(COMBOIOS.Item((NCOMB - 1) * 3 + 2, INT2).Value) Then
                    If AUX9 < CDbl(COMBOIOS.Item((NCOMB - 1) * 3 + 2, INT2).Value) Then
                        AUX9 = COMBOIOS.Item((NCOMB - 1) * 3 + 2, INT2).Value
                    End If
                End If
            Next

            If FMX.Checked Then
                AUX8 = AUX4 * 0.35
            Else
                AUX8 = AUX3 * 0.35
            End If

            ' Each row yields NTR markers spaced ATR apart; with NTR = 1 the offset (INT2 - 1) *
            ' ATR is 0 anyway.
            NTR = NTRX.Value
            If NTR = 1 Then
                ATR = 100
            Else
                ATR = ATRX.Value * FC("cm") / 100
            End If

            ' Per COMBOIOS row from 6 on, COMBOIOAUX keeps the second-column value and the
            ' third-column value times FC("m"). An empty cell gets -1000000001, which fails the
            ' -1000000000 test below.
            ReDim COMBOIOAUX(0, 0)
            ReDim COMBOIOAUX(COMBOIOS.Rows.Count - 6, 2)
            For INT1 = 1 To COMBOIOS.Rows.Count - 6
                If Not (IsNothing(COMBOIOS.Item((NCOMB - 1) * 3 + 2, 5 + INT1).Value)) Then
                    COMBOIOAUX(INT1, 1) = COMBOIOS.Item((NCOMB - 1) * 3 + 2, 5 + INT1).Value
                Else
                    COMBOIOAUX(INT1, 1) = -1000000001
                End If

                If Not (IsNothing(COMBOIOS.Item((NCOMB - 1) * 3 + 3, 5 + INT1).Value)) Then
                    COMBOIOAUX(INT1, 2) = COMBOIOS.Item((NCOMB - 1) * 3 + 3, 5 + INT1).Value * FC("m")
                Else
                    COMBOIOAUX(INT1, 2) = -1000000001
                End If
            Next

            ReDim COMBOIO(0, 0)
            ReDim COMBOIO(2100, 2)
            NEIXOS = 0
            ' Copy INT2 of a row takes its value times CP(1, INT2), or times 1 when NTR is 1, at
            ' its position plus (INT2 - 1) * ATR. With NTR = 2, a row at 5 gives positions 5 and 5
            ' + ATR. The first row with an empty cell ends the list, and NEIXOS counts the
            ' entries.
            For INT1 = 1 To COMBOIOS.Rows.Count - 6

                If COMBOIOAUX(INT1, 1) > -1000000000 And COMBOIOAUX(INT1, 2) > -1000000000 Then
                    For INT2 = 1 To NTR
                        NEIXOS += 1
                        If NTR < 1.5 Then
                            AUX3 = 1
                        Else
                            AUX3 = CP.Item(1, INT2).Value
                        End If
                        COMBOIO(NEIXOS, 1) = COMBOIOAUX(INT1, 1) * AUX3
                        COMBOIO(NEIXOS, 2) = COMBOIOAUX(INT1, 2) + (INT2 - 1) * ATR
                    Next
                Else
                    GoTo SAIR1
                End If
            Next
SAIR1:
            ' Series Z is the black baseline from 0 to LX.Value / FCL(); its two points are
            ' appended on every call.
            .Series.Item("Z").ChartType = DataVisualization.Charting.SeriesChartType.Line

            .Series.Item("Z").Points.AddXY(0, 0)
            .Series.Item("Z").Points.AddXY(LX.Value / FCL(), 0)

            .Series.Item("Z").Color = Color.Black
            .Series.Item("Z").BorderWidth = 2

            ' One frame per time column from 4 on. The title takes that column's time from row 1,
            ' and series A is replotted from row 2 down, zero row included, with column 0 as X.
            For INT1 = 4 To TFILME.Columns.Count - 1
                .Titles.Item(0).Text = AUX1T + " " + CDbl(TFILME.Item(INT1, 1).Value).ToString("0.00") & " s"

                .Series.Item("A").Points.Clear()

                For INT2 = 2 To TFILME.Rows.Count - 1
                    .Series.Item("A").Points.AddXY(CDbl(TFILME.Item(0, INT2).Value), CDbl(TFILME.Item(INT1, INT2).Value))
                Next

                ' Series past the first two are the previous frame's markers. They are removed
                ' before new ones are added under the names "1", "2" and so on, counted by INT10.
                For INT2 = .Series.Count - 1 To 2 Step -1
                    .Series.RemoveAt(INT2)
                Next

                ' VF is VMAXX3 times FC("km/h") divided by 3.6, the ratio of km/h to m/s. A marker
                ' shows while the frame time is between AUX3, its position over VF, and AUX4,
                ' which also adds LX.Value * FC("cm") / 100 over VF. Its X is (time - AUX3) * VF,
                ' so position 10 with VF 20 enters at 0.5 and sits at 6 when t = 0.8.
                VF = VMAXX3.Value * FC("km/h") / 3.6
                INT10 = 0
                For INT2 = 1 To NEIXOS
                    AUX3 = COMBOIO(INT2, 2) / VF
                    AUX4 = (COMBOIO(INT2, 2) + LX.Value * FC("cm") / 100) / VF
                    AUX5 = TFILME.Item(INT1, 1).Value
                    ' A marker whose start time is still ahead ends the scan, which assumes later
                    ' COMBOIO entries never start earlier.
                    If AUX3 <= AUX5 And AUX5 <= AUX4 Then
                        INT10 += 1
                        .Series.Add(INT10)
                        .Series.Item(CStr(INT10)).ChartType = DataVisualization.Charting.SeriesChartType.Line
                        AUX3 = (AUX5 - AUX3) * VF
                        If AUX3 < LX.Value / FCL() Then
                            .Series.Item(CStr(INT10)).Points.AddXY(AUX3 / FC("m"), 0)
                            .Series.Item(CStr(INT10)).Points.AddXY(AUX3 / FC("m"), COMBOIO(INT2, 1) * AUX8 / AUX9)
                            .Series.Item(CStr(INT10)).Color = Color.Green
                            .Series.Item(CStr(INT10)).BorderWidth = 5
                        End If
                    ElseIf AUX3 > AUX5 Then
                        GoTo SAIR2
                    End If
                Next

SAIR2:
                ' Each frame waits 250 divided by SBTIME.Value milliseconds, so a value of 5 gives
                ' 50 ms. DoEvents lets the chart repaint and the form react between frames.
                System.Threading.Thread.Sleep(250 / SBTIME.Value)
                System.Windows.Forms.Application.DoEvents()
            Next

            ' After the last frame, every series past index 0 is removed and series A is reset to
            ' a flat line from 0 to LX.Value / FCL().
            For INT2 = .Series.Count - 1 To 1 Step -1
                .Series.RemoveAt(INT2)
            Next

            .Series.Item("A").Points.Clear()
            .Series.Item("A").Points.AddXY(0, 0)
            .Series.Item("A").Points.AddXY(LX.Value / FCL(), 0)
        End With

    End Sub

End Class
