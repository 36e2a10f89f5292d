' Fills two DataGridView result tables, TXY and TYT, from a text file of blocks separated by "§"
' lines, found at NOME_ACTUAL & CERRADOS & CAS. XYAR and YTAR run the same nested loops: each
' NCOMB that is ticked in LCX and marked TX(33) in COMBOIOS, then each speed from VMIN to VMAX.
' For each pair they reread the file from its start, find the block whose header is "NCOMB#speed"
' and copy that block's lines into A1T. XYAR writes one row per data line, while YTAR writes a
' title row, a label row and the single data line chosen by NSEC. Both share module state (LINHA,
' RESULTADO, A1T, A2T, AUX1B, AUX1T, INT1 to INT3), end each block with a red row, and, under
' Option Compare Text, match headers case-insensitively.
Option Compare Text
Option Explicit On

Imports Radyss.MODULO1
Imports System.IO

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends to TXY one block per selected NCOMB and speed found: a title row, a heading row, one
    ''' row per data line from A1T(3) on, and a red row. LINHA must equal the index of TXY's last
    ''' row on entry (for example -1 on an empty grid), because each Rows.Add is followed by LINHA
    ''' += 1 and cells are addressed through LINHA.
    ''' </summary>
    Private Sub XYAR()
        ' Nothing is written unless DIREC returns a non-empty string for the results path; the
        ' same path is reopened for every speed below.
        If DIREC(NOME_ACTUAL & CERRADOS & CAS) <> "" Then
            'ALTERACOES 2014
            For NCOMB = 1 To SBCOMB.Maximum
                ' AUX1B becomes True when some ticked LCX entry has NCOMB as its text before the
                ' first "_", so "3_..." selects NCOMB 3; the match is exact, so "13_..." does not
                ' select 3.
                AUX1B = False
                For INT1 = 0 To LCX.CheckedItems.Count - 1
                    AUX1T = LCX.CheckedItems.Item(INT1).ToString
                    A1T = Split(AUX1T, "_")
                    If A1T(0) = CStr(NCOMB) Then AUX1B = True
                Next
                ' The cell read is column (NCOMB - 1) * 3 + 3 of row 2, so NCOMB 1 uses column 3
                ' and NCOMB 2 uses column 6; the block runs only when that text equals TX(33) and
                ' the item was ticked.
                If CStr(COMBOIOS.Item((NCOMB - 1) * 3 + 3, 2).Value) = TX(33) And AUX1B = True Then

                    ' The 1% margin keeps VMAX in range despite floating-point step drift; with
                    ' VMIN 100, VMAX 200 and IVA 10 the loop runs 100, 110, ..., 200 and stops
                    ' before 202.
                    For VELOC = VMIN To VMAX * 1.01 Step IVA
                        ' The file is opened fresh for each speed and closed after reading, so
                        ' every search starts at the first line.
                        Dim Fl As New FileStream(NOME_ACTUAL & CERRADOS & CAS, FileMode.Open, FileAccess.Read)
                        Dim Flein As New StreamReader(Fl, System.Text.Encoding.Default)
                        Flein.BaseStream.Seek(0, SeekOrigin.Begin)
                        AUX1B = False
                        ' A header is the line right after a "§" line. It matches when it equals
                        ' NCOMB & "#" & the rounded speed, or that speed minus or plus one, so for
                        ' NCOMB 2 and speed 149.6 the headers "2#150", "2#149" and "2#151" all
                        ' match, and the first one in file order wins.
                        While Flein.Peek > -1 And AUX1B = False
                            AUX2T = Flein.ReadLine()
                            If AUX2T = "§" Then
                                AUX2T = Flein.ReadLine()
                                If AUX2T = CStr(NCOMB) & "#" & Math.Round(VELOC, 0) Then
                                    AUX1B = True
                                ElseIf AUX2T = CStr(NCOMB) & "#" & Math.Round((VELOC - 1), 0) Then
                                    AUX1B = True
                                ElseIf AUX2T = CStr(NCOMB) & "#" & Math.Round(VELOC + 1, 0) Then
                                    AUX1B = True
                                End If
                            End If
                        End While
                        ' A1T restarts with only an empty element 0, so block lines land from
                        ' index 1 on, and UBound(A1T) > 0 means at least one line was read; if no
                        ' header matched, nothing is added for this speed.
                        ReDim A1T(0)
                        If AUX1B = True Then
                            AUX1B = False
                            While Flein.Peek > -1 And AUX1B = False
                                ' Lines after the header are appended until the next "§", which is
                                ' removed again, or until the end of the file, in which case every
                                ' remaining line is kept.
                                ReDim Preserve A1T(UBound(A1T) + 1)
                                A1T(UBound(A1T)) = Flein.ReadLine()
                                If A1T(UBound(A1T)) = "§" Then
                                    ReDim Preserve A1T(UBound(A1T) - 1)
                                    AUX1B = True
                                End If
                            End While
                        End If
                        Flein.Close()
                        'FIM
                        If UBound(A1T) > 0 Then

                            ' The five columns are created only when the grid has none; later
                            ' blocks reuse them.
                            If TXY.Columns.Count = 0 Then
                                TXY.AutoGenerateColumns = False
                                For INT1 = 0 To 4
                                    TXY.Columns.Add(CStr(INT1), "")
                                    TXY.Columns(INT1).SortMode = DataGridViewColumnSortMode.NotSortable
                                    TXY.Columns(INT1).Width = 65
                                    TXY.Columns(INT1).FillWeight = 0.01
                                Next
                            End If

                            ' The first block line is split on "#". Field 0 goes to column 1, and
                            ' field 1 minus its first two characters is read as a speed, divided
                            ' by FC("km/h") and rounded to whole units.
                            A2T = Split(A1T(1), "#")

                            TXY.Rows.Add()
                            LINHA += 1
                            ' PROGR3 advances one step per added row and wraps to 0 instead of
                            ' passing its Maximum.
                            If PROGR3.Value + 1 > PROGR3.Maximum Then PROGR3.Value = 0 Else PROGR3.Value += 1
                            RESULTADO += 1
                            TXY(0, LINHA).Value = CStr(Math.Round(RESULTADO, 0))
                            TXY(1, LINHA).Value = A2T(0)
                            AUX1T = RIGHTF(A2T(1), Len(A2T(1)) - 2)
                            AUX1T = Math.Round((CDbl(AUX1T) / FC("km/h")), 0) & " " & TEXTU("[km/h]")
                            TXY(2, LINHA).Value = "V=" & AUX1T
                            ' Column 3 shows GroupBox1's caption when CAS is "1" and GroupBox2's
                            ' caption for any other value.
                            If CAS = "1" Then
                                TXY(3, LINHA).Value = GroupBox1.Text
                            Else
                                TXY(3, LINHA).Value = GroupBox2.Text
                            End If
                            ' Column 4 gets the unit for whichever of XYDX, XYMX and XYAX is
                            ' checked.
                            If XYDX.Checked = True Then
                                AUX1T = TEXTU("[m]")
                            ElseIf XYMX.Checked = True Then
                                AUX1T = TEXTU("[kNm]")
                            ElseIf XYAX.Checked = True Then
                                AUX1T = TEXTU("[m/s^2]")
                            End If
                            TXY(4, LINHA).Value = AUX1T
                            'TABELA
                            TXY.Rows.Add()
                            LINHA += 1
                            If PROGR3.Value + 1 > PROGR3.Maximum Then PROGR3.Value = 0 Else PROGR3.Value += 1
                            ' INT2 packs the headings of the ticked value columns to the left, so
                            ' with only XYVMINX and XYVABSX ticked their headings sit in columns 1
                            ' and 2 with no gap.
                            INT2 = 0
                            TXY(INT2, LINHA).Value = "X " & TEXTU("[m]")
                            If XYVMAXX.Checked Then INT2 += 1 : TXY(INT2, LINHA).Value = TX(41)
                            If XYVMINX.Checked Then INT2 += 1 : TXY(INT2, LINHA).Value = TX(42)
                            If XYVABSX.Checked Then INT2 += 1 : TXY(INT2, LINHA).Value = TX(43)
                            ' Data lines start at index 3, and index 2 is not read by this table.
                            ' Each line goes through PVIRGULA before its "#" fields are converted
                            ' with CDbl.
                            For INT1 = 3 To UBound(A1T)
                                A1T(INT1) = PVIRGULA(A1T(INT1))
                                A2T = Split(A1T(INT1), "#")
                                TXY.Rows.Add()
                                LINHA += 1
                                If PROGR3.Value + 1 > PROGR3.Maximum Then PROGR3.Value = 0 Else PROGR3.Value += 1
                                INT2 = 0
                                ' The position is divided by FC("m") and rounded to two decimals,
                                ' and each value is divided by FCUNIS and shown in scientific
                                ' notation. The same INT2 packing as in the heading row keeps
                                ' values under their headings.
                                TXY(INT2, LINHA).Value = CStr(Math.Round(CDbl(A2T(0)) / FC("m"), 2))
                                If XYVMAXX.Checked Then INT2 += 1 : TXY(INT2, LINHA).Value = Format(CDbl(A2T(1)) / FCUNIS, "Scientific")
                                If XYVMINX.Checked Then INT2 += 1 : TXY(INT2, LINHA).Value = Format(CDbl(A2T(2)) / FCUNIS, "Scientific")
                                If XYVABSX.Checked Then INT2 += 1 : TXY(INT2, LINHA).Value = Format(CDbl(A2T(3)) / FCUNIS, "Scientific")
                            Next INT1

                            TXY.Rows.Add()
                            LINHA += 1
                            If PROGR3.Value + 1 > PROGR3.Maximum Then PROGR3.Value = 0 Else PROGR3.Value += 1
                            ' The empty red row separates this block from the next one.
                            TXY.Rows(LINHA).DefaultCellStyle.BackColor = Color.Red

                        End If

                    Next VELOC
                End If

            Next NCOMB
        End If
    End Sub
    ''' <summary>
    ''' Appends to TYT one block per selected NCOMB and speed, using the same selection, search and
    ''' LINHA rule as XYAR, but laid out across columns: a title row, a row of labels from the
    ''' block's second line, the one data line picked by NSEC, and a red row.
    ''' </summary>
    Private Sub YTAR()
        If DIREC(NOME_ACTUAL & CERRADOS & CAS) <> "" Then

            For NCOMB = 1 To SBCOMB.Maximum
                AUX1B = False
                For INT1 = 0 To LCX.CheckedItems.Count - 1
                    AUX1T = LCX.CheckedItems.Item(INT1).ToString
                    A1T = Split(AUX1T, "_")
                    If A1T(0) = CStr(NCOMB) Then AUX1B = True
                Next
                If CStr(COMBOIOS.Item((NCOMB - 1) * 3 + 3, 2).Value) = TX(33) And AUX1B = True Then

                    For VELOC = VMIN To VMAX * 1.01 Step IVA
                        Dim Fl As New FileStream(NOME_ACTUAL & CERRADOS & CAS, FileMode.Open, FileAccess.Read)
                        Dim Flein As New StreamReader(Fl, System.Text.Encoding.Default)
                        Flein.BaseStream.Seek(0, SeekOrigin.Begin)
                        AUX1B = False
                        While Flein.Peek > -1 And AUX1B = False
                            AUX2T = Flein.ReadLine()
                            If AUX2T = "§" Then
                                AUX2T = Flein.ReadLine()
                                If AUX2T = CStr(NCOMB) & "#" & Math.Round(VELOC, 0) Then
                                    AUX1B = True
                                ElseIf AUX2T = CStr(NCOMB) & "#" & Math.Round((VELOC - 1), 0) Then
                                    AUX1B = True
                                ElseIf AUX2T = CStr(NCOMB) & "#" & Math.Round(VELOC + 1, 0) Then
                                    AUX1B = True
                                End If
                            End If
                        End While
                        ReDim A1T(0)
                        If AUX1B = True Then
                            AUX1B = False
                            While Flein.Peek > -1 And AUX1B = False
                                ReDim Preserve A1T(UBound(A1T) + 1)
                                A1T(UBound(A1T)) = Flein.ReadLine()
                                If A1T(UBound(A1T)) = "§" Then
                                    ReDim Preserve A1T(UBound(A1T) - 1)
                                    AUX1B = True
                                End If
                            End While
                        End If
                        Flein.Close()

                        If UBound(A1T) > 0 Then

                            ' Every line, including the empty element 0, goes through PVIRGULA
                            ' before any field is read.
                            For INT1 = LBound(A1T) To UBound(A1T)
                                A1T(INT1) = PVIRGULA(A1T(INT1))
                            Next INT1

                            ' INT3 is the number of "#" in the fourth block line minus one. With
                            ' ten "#", the split gives fields 0 to 10 and INT3 is 9, so field 10
                            ' is never shown.
                            INT3 = Len(A1T(4)) - Len(Replace(A1T(4), "#", "")) - 1
                            'CREAR TABELA TYT

                            If TYT.Columns.Count = 0 Then
                                TYT.AutoGenerateColumns = False
                                ' Columns 0 to INT3 - 3 are created (seven for INT3 = 9), and only
                                ' while TYT has none, so the first block written fixes the count;
                                ' PROGR2 also steps once per column.
                                For INT1 = 0 To INT3 - 3
                                    TYT.Columns.Add(CStr(INT1), "")
                                    TYT.Columns(INT1).SortMode = DataGridViewColumnSortMode.NotSortable
                                    TYT.Columns(INT1).Width = 65
                                    TYT.Columns(INT1).FillWeight = 0.01
                                    If PROGR2.Value + 1 > PROGR2.Maximum Then PROGR2.Value = 0 Else PROGR2.Value += 1
                                Next
                            End If

                            'TABELA TYT 1o Ligne
                            A2T = Split(A1T(1), "#")
                            TYT.Rows.Add()
                            LINHA += 1
                            If PROGR2.Value + 1 > PROGR2.Maximum Then PROGR2.Value = 0 Else PROGR2.Value += 1
                            RESULTADO += 1
                            TYT(0, LINHA).Value = CStr(Math.Round(RESULTADO, 0))
                            TYT(1, LINHA).Value = A2T(0)
                            AUX1T = RIGHTF(A2T(1), Len(A2T(1)) - 2)
                            AUX1T = Math.Round(CDbl(AUX1T) / FC("km/h"), 0)
                            TYT(2, LINHA).Value = "V=" & AUX1T & " " & TEXTU("[km/h]")
                            If CAS = "1" Then
                                TYT(3, LINHA).Value = GroupBox1.Text
                            Else
                                TYT(3, LINHA).Value = GroupBox2.Text
                            End If
                            If YTDX.Checked = True Then
                                AUX1T = TEXTU("[m]")
                            ElseIf YTMX.Checked = True Then
                                AUX1T = TEXTU("[kNm]")
                            ElseIf YTAX.Checked = True Then
                                AUX1T = TEXTU("[m/s^2]")
                            End If
                            TYT(4, LINHA).Value = AUX1T
                            ' From column 5 on, the title row labels column c as "T" & (c - 1), so
                            ' with INT3 = 9 columns 5 and 6 read "T4" and "T5".
                            ' TYT_VER_ACRESCENTA_COLUNA receives each column index before that
                            ' column's cell is set.
                            For INT1 = 5 To INT3 - 3
                                TYT_VER_ACRESCENTA_COLUNA(INT1)

                                TYT(INT1, LINHA).Value = "T" & Math.Round(INT1 - 1, 0)
                                If CAS = "1" Then
                                    TYT(3, LINHA).Value = GroupBox1.Text
                                Else
                                    TYT(3, LINHA).Value = GroupBox2.Text
                                End If
                                If PROGR2.Value + 1 > PROGR2.Maximum Then PROGR2.Value = 0 Else PROGR2.Value += 1
                            Next INT1
                            'TABELA TYT 2o Linha
                            TYT.Rows.Add()
                            LINHA += 1
                            If PROGR2.Value + 1 > PROGR2.Maximum Then PROGR2.Value = 0 Else PROGR2.Value += 1
                            TYT(0, LINHA).Value = TX(40) & " " & TEXTU("[m]")
                            A2T = Split(A1T(2), "#")
                            ' Fields 4 to INT3 of the second block line go to columns 1 to INT3 -
                            ' 3, shifted left by three, so field 4 lands in column 1.
                            For INT1 = 4 To INT3
                                TYT(INT1 - 3, LINHA).Value = A2T(INT1)
                            Next INT1
                            'TABELA TYT 3o Linha
                            INT1 = 3 + NSEC
                            A2T = Split(A1T(INT1), "#")
                            TYT.Rows.Add()
                            LINHA += 1
                            If PROGR2.Value + 1 > PROGR2.Maximum Then PROGR2.Value = 0 Else PROGR2.Value += 1
                            ' Field 0 (the position) is divided by FC("m") and rounded to two
                            ' decimals in column 0. Fields 1 to 3 are skipped, and fields 4 to
                            ' INT3 are divided by FCUNIS and shown in scientific notation, with
                            ' the same shift of three as the label row.
                            For INT2 = 0 To INT3

                                If INT2 = 0 Then
                                    TYT(INT2, LINHA).Value = CStr(Math.Round(CDbl(A2T(INT2)) / FC("m"), 2))
                                ElseIf INT2 = 1 Or INT2 = 2 Or INT2 = 3 Then

                                Else
                                    TYT(INT2 - 3, LINHA).Value = Format(CDbl(A2T(INT2)) / FCUNIS, "Scientific")
                                End If
                                If PROGR2.Value + 1 > PROGR2.Maximum Then PROGR2.Value = 0 Else PROGR2.Value += 1
                            Next INT2

                            TYT.Rows.Add()
                            LINHA += 1
                            If PROGR2.Value + 1 > PROGR2.Maximum Then PROGR2.Value = 0 Else PROGR2.Value += 1
                            ' The empty red row closes the block, as in XYAR.
                            TYT.Rows(LINHA).DefaultCellStyle.BackColor = Color.Red

                            'FIM - TABELA T-Y
                        End If

                    Next VELOC
                End If

            Next NCOMB
        End If
    End Sub
End Class
