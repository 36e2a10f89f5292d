Option Compare Text
Imports System.IO.File
Imports System.IO.Path
Imports System.Drawing.Color

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ' CRIAÇÃO DE GRÁFICOS TEMPO-ESFORÇO, FLECHA OU ACELERAÇÃO
    Private Sub FGYT()
        ' Turns on the legend, then builds the axis titles and the chart title before any series
        ' is added.
        With GYT.Legends.Item(0)
            .Enabled = True
        End With

        ' The Y quantity comes from the first checked of YTDX, YTMX and YTAX; if none is checked,
        ' AUX1T and AUX2T keep whatever earlier code left in them.
        If YTDX.Checked = True Then
            AUX1T = YTDX.Text
            AUX2T = TX(44) & " " & TEXTU("[m]")
        ElseIf YTMX.Checked = True Then
            AUX1T = YTMX.Text
            AUX2T = TX(45) & " " & TEXTU("[kNm]")
        ElseIf YTAX.Checked = True Then
            AUX1T = FAX.Text
            AUX2T = TX(46) & " " & TEXTU("[m/s^2]")
        End If

        ' These three checks exclude each other, so at most one group suffix is added; with
        ' neither box checked the title has no group part.
        If YTC1X.Checked = True And YTC2X.Checked = False Then AUX1T = AUX1T & " - " & GroupBox1.Text
        If YTC1X.Checked = False And YTC2X.Checked = True Then AUX1T = AUX1T & " - " & GroupBox2.Text
        If YTC1X.Checked = True And YTC2X.Checked = True Then AUX1T = AUX1T & " - " & GroupBox1.Text & "+" & GroupBox2.Text
        AUX1T = AUX1T & " - " & Label27.Text & ":" & NSX4.Value

        With GYT.Titles.Item(0)
            .Text = AUX1T
        End With

        ' AUX8 collects the largest time, and AUX9 and AUX10 the largest and smallest values;
        ' starting them at 0 keeps zero inside both ranges.
        AUX8 = 0 : AUX9 = 0 : AUX10 = 0

        With GYT.ChartAreas("ChartArea1")
            .AxisY.Title = AUX2T
            .AxisX.Title = "t " & TEXTU("[s]")
        End With

        AUX1B = False
        RESULTADO = 0

        For INT1 = 0 To TYT.Rows.Count - 1
            RESULTADO += 1
            ' The count is checked before a series is added, so the 21st block sets AUX1B and ends
            ' the loop with 20 curves drawn.
            If RESULTADO > 20 Then AUX1B = True : Exit For

            ' BARRA DE PROGRESSO
            If PROGR2.Value + 1 > PROGR2.Maximum Then PROGR2.Value = 0 Else PROGR2.Value += 1

            ' The series name is built from column 1, column 2 without its first two characters,
            ' and the last character of column 3. The name is also the lookup key below, so it
            ' must be unique in the chart.
            AUX1T = RIGHTF(CStr(TYT.Item(2, INT1).Value), (Len(TYT.Item(2, INT1).Value) - 2))
            AUX2T = RIGHTF(CStr(TYT.Item(3, INT1).Value), 1)

            AUX1T = TYT.Item(1, INT1).Value + "|" + AUX1T + "|" + AUX2T

            With GYT
                .Series.Add(AUX1T)
                .Series.Item(AUX1T).ChartType = DataVisualization.Charting.SeriesChartType.Spline

                For INT2 = 1 To TYT.Columns.Count - 1

                    ' Row INT1 + 1 holds the times and row INT1 + 2 the values, one point per
                    ' column; the first empty time cell ends the curve.
                    If Not IsNothing(TYT.Item(INT2, INT1 + 1).Value) Then

                        ' FORMATAR OS VALORES PARA PASSAR PARA OS EIXOS DO GRÁFICO 
                        AUX3 = TYT.Item(INT2, INT1 + 1).Value
                        AUX4 = TYT.Item(INT2, INT1 + 2).Value

                        ' CONSTRUIR OS EXTREMOS DO GRAFICO
                        If AUX8 < AUX3 Then AUX8 = AUX3
                        If AUX9 < AUX4 Then AUX9 = AUX4
                        If AUX10 > AUX4 Then AUX10 = AUX4

                        .Series.Item(AUX1T).Points.AddXY(AUX3, AUX4)
                    Else
                        Exit For
                    End If

                Next
            End With
            ' Together with the For step of 1, this advances INT1 by four rows, so blocks start at
            ' rows 0, 4, 8 and so on.
            INT1 += 3
        Next

        GYT.ChartAreas("ChartArea1").AxisX.Minimum = 0
        ' The axis runs from 0 to the largest time plus 1, rounded to a whole number; a last time
        ' of 2.3 gives an end of 3. The floor keeps the maximum above the minimum when no time was
        ' read.
        GYT.ChartAreas("ChartArea1").AxisX.Maximum = Math.Max(0.00001, Math.Round(AUX8 + 1, 0))

        ' Each extreme gets a 25% margin before RONDA; a lowest value of -4 gives -5. Zero stays
        ' in range.
        GYT.ChartAreas("ChartArea1").AxisY.Minimum = Math.Min(0, RONDA(AUX10 * 1.25, FA(AUX10 * 1.25)))
        GYT.ChartAreas("ChartArea1").AxisY.Maximum = Math.Max(0, RONDA(AUX9 * 1.25, FA(AUX9 * 1.25)))

        ' With no points both limits are 0, and the axis becomes -0.5 to 0.
        If GYT.ChartAreas("ChartArea1").AxisY.Maximum = GYT.ChartAreas("ChartArea1").AxisY.Minimum Then
            GYT.ChartAreas("ChartArea1").AxisY.Minimum -= 0.5
            GYT.ChartAreas("ChartArea1").AxisY.Maximum = GYT.ChartAreas("ChartArea1").AxisY.Minimum + 0.5
        End If

        GYT.Series.Add("Z")
        GYT.Series("Z").IsVisibleInLegend = False
        GYT.Series("Z").ChartType = DataVisualization.Charting.SeriesChartType.Line
        GYT.Series("Z").Points.AddXY(0, 0)
        ' The black zero line uses the unfloored end, so with no points it runs from 0 to 1.
        GYT.Series("Z").Points.AddXY(Math.Round(AUX8 + 1, 0), 0)
        GYT.Series("Z").Color = Black
        GYT.Series("Z").BorderWidth = 2

        ' Shown after the axes are set, so the first 20 curves stay complete.
        If AUX1B = True Then MessageBox.Show(TX(52), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' INTRODUÇÃO DE VALORES EM TABELAS

    Private Sub TABELAR()
        Dim CON As IO.StreamReader
        Dim FST As IO.FileStream

        ' Work starts only when DIREC gives a non-empty result for NOME_ACTUAL & CERRADOS & CAS,
        ' the same file that is read below.
        If DIREC(NOME_ACTUAL & CERRADOS & CAS, 0) <> "" Then
            For NCOMB = 1 To SBCOMB.Maximum

                AUX1B = False
                ' A combination is selected when the text of any checked LCX item, before its
                ' first underscore, equals NCOMB; for example "3_x" selects combination 3.
                For INT1 = 0 To LCX.CheckedItems.Count - 1
                    AUX1T = LCX.CheckedItems(INT1).ToString
                    A1T = Split(AUX1T, "_")
                    If A1T(0) = CStr(NCOMB) Then AUX1B = True
                Next

                ' Each combination uses three COMBOIOS columns. Row 2 of column NCOMB * 3 must
                ' equal TX(33), and column NCOMB * 3 - 1 supplies the name shown on the status
                ' label. For NCOMB = 2 these are columns 6 and 5.
                If CStr(COMBOIOS.Item(NCOMB * 3 - 3 + 3, 2).Value) = TX(33) And AUX1B = True Then
                    ' The 1% raise keeps VMAX reachable when repeated additions of IVA drift
                    ' slightly above it; with VMIN 100, VMAX 200 and IVA 10 the limit is 202.
                    For VELOC = VMIN To VMAX * 1.01 Step IVA

                        If CERRADOS = "d" Then
                            AUX2T = RDX.Text
                        ElseIf CERRADOS = "m" Then
                            AUX2T = RMX.Text
                        ElseIf CERRADOS = "a" Then
                            AUX2T = RAX.Text
                        End If

                        If CAS = 1 Then
                            AUX2T = AUX2T & vbCr & RC1X.Text
                        Else
                            AUX2T = AUX2T & vbCr & RC2X.Text
                        End If

                        AUX2T = AUX2T & vbCr & Label12.Text & ": " & CStr(COMBOIOS.Item(NCOMB * 3 - 3 + 2, 2).Value)
                        AUX2T = AUX2T & vbCr & Label22.Text & ": " & Math.Round(VELOC, 3)
                        RESACTUAL.Text = AUX2T
                        RESACTUAL.Visible = True
                        ' Repaints the form so the status label appears while this loop keeps the
                        ' UI thread busy.
                        Me.Refresh()

                        ' The file is reopened for each speed and searched from its start.
                        FST = New IO.FileStream(NOME_ACTUAL & CERRADOS & CAS, IO.FileMode.Open, IO.FileAccess.Read)
                        CON = New IO.StreamReader(FST, System.Text.Encoding.Default)
                        CON.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)

                        AUX1B = False
                        Do While CON.Peek() > -1 And AUX1B = False
                            AUX2T = CON.ReadLine

                            ' A "§" line starts a record, and the next line is its key: the
                            ' combination and the rounded speed joined by '#'. Keys one km/h
                            ' either side also match. VELOC 99.6 accepts 1#100, 1#99 and 1#101 for
                            ' combination 1, and the first matching record in the file wins.
                            If AUX2T = "§" Then
                                AUX2T = CON.ReadLine
                                If AUX2T = NCOMB & "#" & Math.Round(VELOC, 0) Then
                                    AUX1B = True
                                ElseIf AUX2T = NCOMB & "#" & Math.Round(VELOC - 1, 0) Then
                                    AUX1B = True
                                ElseIf AUX2T = NCOMB & "#" & Math.Round(VELOC + 1, 0) Then
                                    AUX1B = True
                                End If
                            End If
                        Loop

                        ' With A1T reset to one element, UBound stays 0 when nothing matches, and
                        ' the table block below is skipped.
                        ReDim A1T(0)

                        If AUX1B = True Then
                            AUX1B = False
                            ' Lines after the key are stored from index 1 until the next "§",
                            ' which is removed again. A1T(1) is therefore the first line of the
                            ' record, and A1T(0) is unused.
                            Do While CON.Peek() > -1 And AUX1B = False
                                ReDim Preserve A1T(UBound(A1T, 1) + 1)
                                A1T(UBound(A1T, 1)) = CON.ReadLine
                                If A1T(UBound(A1T, 1)) = "§" Then
                                    ReDim Preserve A1T(UBound(A1T, 1) - 1)
                                    AUX1B = True
                                End If
                            Loop
                        End If

                        CON.Close()

                        If UBound(A1T, 1) > 0 Then

                            For INT1 = LBound(A1T, 1) To UBound(A1T, 1)
                                A1T(INT1) = PVIRGULA(A1T(INT1))
                            Next

                            ' INT3, the last column index, is the number of '#' in A1T(4) minus
                            ' one; six '#' give INT3 = 5, so columns 0 to 5 are used.
                            INT3 = Len(A1T(4)) - Len(Strings.Replace(A1T(4), "#", "")) - 1

                            ' CONSTRUÇÃO DA TABELA DE RESULTADOS INICIAL

                            If RESULT.Columns.Count = 0 Then
                                ' Columns are created only while the grid has none, so the first
                                ' record found fixes the initial column count. Later records pass
                                ' through RESULT_VER_ACRESCENTA_COLUNA for columns 4 to INT3.
                                RESULT.AutoGenerateColumns = False
                                MOSTRA_RESUL = True

                                For INT1 = 0 To INT3
                                    RESULT.Columns.Add(INT1, "")
                                    RESULT.Columns.Item(INT1).SortMode = DataGridViewColumnSortMode.NotSortable
                                    RESULT.Columns.Item(INT1).Width = 65
                                    RESULT.Columns.Item(INT1).FillWeight = 0.01

                                    If PROGR33.Value + 1 > PROGR33.Maximum Then PROGR33.Value = 0 Else PROGR33.Value += 1
                                Next
                            End If

                            'PREENCHER A PRIMEIRA LINHA
                            A2T = Split(A1T(1), "#")
                            RESULT.Rows.Add()
                            ' LINHA is the index of the row just added, so every Rows.Add in this
                            ' method is paired with an increment.
                            LINHA += 1

                            If PROGR1.Value + 1 > PROGR1.Maximum Then PROGR1.Value = 0 Else PROGR1.Value += 1

                            RESULT.Item(0, LINHA).Value = A2T(0)

                            ' The speed field loses its first two characters, is divided by
                            ' FC("km/h") and is rounded to a whole number for the label.
                            AUX1T = RIGHTF(A2T(1), Len(A2T(1)) - 2)
                            AUX1T = Math.Round((AUX1T / FC("km/h")), 0)
                            RESULT.Item(1, LINHA).Value = "V" & "=" & AUX1T & " " & TEXTU("[km/h]")
                            If CAS = "1" Then RESULT.Item(2, LINHA).Value = GroupBox1.Text Else RESULT.Item(2, LINHA).Value = GroupBox2.Text

                            If RDX.Checked = True Then
                                AUX1T = TEXTU("[m]")
                            ElseIf RMX.Checked = True Then
                                AUX1T = TEXTU("[kNm]")
                            ElseIf RAX.Checked = True Then
                                AUX1T = TEXTU("[m/s^2]")
                            End If

                            RESULT.Item(3, LINHA).Value = AUX1T

                            For INT1 = 4 To INT3
                                RESULT_VER_ACRESCENTA_COLUNA(INT1)
                                ' Time headers are numbered from T0 at column 4.
                                RESULT.Item(INT1, LINHA).Value = "T" & Math.Round(INT1 - 4, 0)
                            Next

                            RESULT.Rows.Add()
                            LINHA += 1

                            If PROGR1.Value + 1 > PROGR1.Maximum Then PROGR1.Value = 0 Else PROGR1.Value += 1

                            RESULT.Item(0, LINHA).Value = TX(40) & " " & TEXTU("[m]")
                            RESULT.Item(1, LINHA).Value = TX(41)
                            RESULT.Item(2, LINHA).Value = TX(42)
                            RESULT.Item(3, LINHA).Value = TX(43)

                            ' The fields of A1T(2) fill columns 4 to INT3, matching the T headers
                            ' above.
                            A2T = Split(A1T(2), "#")
                            For INT1 = 4 To INT3
                                RESULT.Item(INT1, LINHA).Value = A2T(INT1)
                            Next

                            RESULT.Rows.Add()
                            LINHA += 1

                            If PROGR1.Value + 1 > PROGR1.Maximum Then PROGR1.Value = 0 Else PROGR1.Value += 1

                            For INT1 = 0 To INT3
                                RESULT.Item(INT1, LINHA).Value = "0"
                            Next

                            ' Data starts at A1T(4), so A1T(3) is not shown. Column 0 is divided
                            ' by FC("m") and rounded to two decimals; the other columns are
                            ' divided by FCUNIS and written in scientific notation.
                            For INT1 = 4 To UBound(A1T, 1)
                                A2T = Split(A1T(INT1), "#")

                                RESULT.Rows.Add()
                                LINHA += 1

                                If PROGR1.Value + 1 > PROGR1.Maximum Then PROGR1.Value = 0 Else PROGR1.Value += 1

                                For INT2 = 0 To INT3
                                    If INT2 = 0 Then
                                        RESULT.Item(INT2, LINHA).Value = CStr(Math.Round((A2T(INT2) / FC("m")), 2))
                                    Else
                                        RESULT.Item(INT2, LINHA).Value = Format((A2T(INT2) / FCUNIS), "Scientific")
                                    End If
                                Next
                            Next

                            ' COLOCAR VERMELHO NAS ZONAS QUE NÃO TEM SENTIDO EXISTIR

                            RESULT.Rows.Add()
                            LINHA += 1

                            If PROGR1.Value + 1 > PROGR1.Maximum Then PROGR1.Value = 0 Else PROGR1.Value += 1

                            ' An empty red row closes each record and separates it from the next
                            ' one.
                            RESULT.Rows(LINHA).DefaultCellStyle.BackColor = Red
                        End If
                    Next
                End If
            Next
        End If
        ' Hides the status label after all combinations are processed, or right away when the file
        ' check fails.
        RESACTUAL.Visible = False
    End Sub

End Class
