' Fills two Windows Forms charts with result curves read from data grids: FGXY plots a chosen
' quantity along position X from TXY, and FGVY plots it against speed V from TVY. Both build axis
' titles and a chart title from the checked options, then add one series per grid block or column
' while tracking the largest (AUX9) and smallest (AUX10) plotted values. Those extremes set the Y
' range, and a black series "Z" draws the zero line. Both methods use the same shared AUX, INT and
' RESULTADO variables and the progress bar PROGR2. Before each call the chart must hold no series
' with the same names, because Series.Add does not accept a duplicate name.
Option Compare Text
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub FGXY()

        ' The axis titles, chart title and series are all applied to chart GXY inside this With
        ' block.
        With GXY
            .Legends(0).Enabled = True

            ' EIXO Y
            If XYDX.Checked = True Then
                AUX1T = XYDX.Text
                AUX2T = TX(44) & " " & TEXTU("[m]")
            ElseIf XYMX.Checked = True Then
                AUX1T = XYMX.Text
                AUX2T = TX(45) & " " & TEXTU("[kNm]")
            ElseIf XYAX.Checked = True Then
                AUX1T = FAX.Text
                AUX2T = TX(46) & " " & TEXTU("[m/s^2]")
            End If
            .ChartAreas("ChartArea1").AxisY.Title = AUX2T

            ' EIXO X
            .ChartAreas("ChartArea1").AxisX.Title = "X " & TEXTU("[m]")

            ' TÍTULO 
            If XYC1X.Checked = True And XYC2X.Checked = False Then
                AUX1T &= " - " & GroupBox1.Text
            ElseIf XYC1X.Checked = False And XYC2X.Checked = True Then
                AUX1T &= " - " & GroupBox2.Text
            ElseIf XYC1X.Checked = True And XYC2X.Checked = True Then
                AUX1T &= " - " & GroupBox1.Text & "+" & GroupBox2.Text
            End If

            ' The separator is added even when no extreme option is checked, so the title can end
            ' with " - ".
            AUX1T &= " - "

            AUX2T = ""
            If XYVMAXX.Checked = True Then AUX2T &= XYVMAXX.Text
            If XYVMINX.Checked = True Then
                If AUX2T <> "" Then AUX2T &= "+"
                AUX2T &= XYVMINX.Text
            End If
            If XYVABSX.Checked = True Then
                If AUX2T <> "" Then AUX2T &= "+"
                AUX2T &= XYVABSX.Text
            End If
            AUX1T &= AUX2T

            If XYAEX.Checked = True Then AUX1T &= " - " & XYAEX.Text

            .Titles(0).Text = AUX1T

            ' PROGRAMAÇÃO
            AUX9 = 0
            AUX10 = 0
            AUX1B = False
            RESULTADO = 0

            If XYAEX.Checked = False Then
                ' TXY is read in blocks of 5 + NSX rows. With NSX = 10 the step is 15: row INT1 is
                ' the block header, row INT1+1 holds the column names, rows INT1+2 to INT1+13 hold
                ' the 12 data points, and the next row is unused.
                For INT1 = 0 To TXY.Rows.Count - 1 Step (5 + NSX.Value)
                    ' The progress bar steps once per block and wraps to 0 rather than passing
                    ' Maximum. With Maximum = 100, a value of 100 goes back to 0.
                    If PROGR2.Value + 1 > PROGR2.Maximum Then
                        PROGR2.Value = 0
                    Else
                        PROGR2.Value += 1
                    End If

                    ' Columns 1 to 3 are read in order, and the loop stops at the first empty name
                    ' cell, so any columns after a gap are skipped.
                    For INT6 = 1 To 3
                        If IsNothing(TXY.Item(INT6, INT1 + 1).Value) = False Then

                            RESULTADO += 1
                            ' The count is checked before Series.Add, so no more than 20 series
                            ' are added. The 21st request leaves this loop, and the check below
                            ' jumps to the axis setup.
                            If RESULTADO > 20 Then AUX1B = True : Exit For
                            AUX1T = RIGHTF(TXY.Item(2, INT1).Value, Len(TXY.Item(2, INT1).Value) - 2)
                            AUX2T = RIGHTF(TXY.Item(3, INT1).Value, 1)
                            ' The series name joins the block's header cells and the column name
                            ' with "|", so each block and column gets its own name.
                            AUX1T = TXY.Item(1, INT1).Value + "|" + AUX1T + "|" + AUX2T + "|" + LEFTF(TXY.Item(INT6, INT1 + 1).Value, 3)
                            .Series.Add(AUX1T)
                            .Series(AUX1T).ChartType = DataVisualization.Charting.SeriesChartType.Spline

                            ' This gives NSX + 2 points per series, with X from column 0 and Y
                            ' from the current column.
                            For INT2 = (INT1 + 2) To (INT1 + 3 + NSX.Value)
                                AUX3 = TXY.Item(0, INT2).Value
                                AUX4 = TXY.Item(INT6, INT2).Value

                                If AUX9 < AUX4 Then AUX9 = AUX4
                                If AUX10 > AUX4 Then AUX10 = AUX4

                                .Series(AUX1T).Points.AddXY(AUX3, AUX4)
                            Next
                        Else
                            Exit For
                        End If
                    Next

                    ' Jumping to FINAL1 still sets the axes and the zero line for the series
                    ' already added.
                    If RESULTADO > 20 Then AUX1B = True : GoTo FINAL1

                Next

            Else

                ' DETERMINAR O ÚLTIMO ELEMENTO
                For INT1 = TXY.Rows.Count - 1 - 1 To 0 Step -1
                    ' The scan goes upward from the second-to-last row and stops at the last empty
                    ' cell in column 0. INT1 is then moved to the row below it, so INT1 + 1 is the
                    ' name row of the final block. If no cell is empty, the loop ends with INT1 =
                    ' -1 and row 0 is used as the name row.
                    If IsNothing(TXY.Item(0, INT1).Value) Then
                        INT1 += 1
                        Exit For
                    End If
                Next

                If PROGR2.Value + 1 > PROGR2.Maximum Then
                    PROGR2.Value = 0
                Else
                    PROGR2.Value += 1
                End If

                ' Only the final block is plotted, one series per named column, with no 20-series
                ' limit.
                For INT6 = 1 To 3
                    If IsNothing(TXY.Item(INT6, INT1 + 1).Value) = False Then

                        AUX1T = TX(47) + " - " + TXY.Item(INT6, INT1 + 1).Value
                        .Series.Add(AUX1T)
                        .Series(AUX1T).ChartType = DataVisualization.Charting.SeriesChartType.Spline

                        For INT2 = (INT1 + 2) To (INT1 + 3 + NSX.Value)
                            AUX3 = TXY.Item(0, INT2).Value
                            AUX4 = TXY.Item(INT6, INT2).Value

                            If AUX9 < AUX4 Then AUX9 = AUX4
                            If AUX10 > AUX4 Then AUX10 = AUX4

                            .Series(AUX1T).Points.AddXY(AUX3, AUX4)
                        Next
                    Else
                        Exit For
                    End If
                Next


            End If

FINAL1:     ' DIMENSÕES DO GRÁFICO
            .ChartAreas("ChartArea1").AxisX.Minimum = 0
            ' X runs from 0 to LX.Value / FCL(). The floor of 0.00001 keeps the maximum above the
            ' minimum.
            .ChartAreas("ChartArea1").AxisX.Maximum = Math.Max(0.00001, CDbl(LX.Value / FCL()))

            ' Both Y limits are scaled by 1.25 for margin before RONDA is applied. Clamping
            ' against 0 keeps zero inside the range. For example, AUX9 = 8 is scaled to 10 before
            ' rounding.
            .ChartAreas("ChartArea1").AxisY.Minimum = Math.Min(0, RONDA(AUX10 * 1.25, FA(AUX10 * 1.25)))
            .ChartAreas("ChartArea1").AxisY.Maximum = Math.Max(0, RONDA(AUX9 * 1.25, FA(AUX9 * 1.25)))

            ' With no data, both limits are 0, so the range becomes -0.5 to 0. This avoids a range
            ' of zero width.
            If .ChartAreas("ChartArea1").AxisY.Maximum = .ChartAreas("ChartArea1").AxisY.Minimum Then
                .ChartAreas("ChartArea1").AxisY.Minimum -= 0.5
                .ChartAreas("ChartArea1").AxisY.Maximum = .ChartAreas("ChartArea1").AxisY.Minimum + 0.5
            End If

            ' PONTO SEM SER 0
            .Series.Add("Z")
            .Series("Z").IsVisibleInLegend = False
            .Series("Z").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("Z").Points.AddXY(0, 0)
            .Series("Z").Points.AddXY(LX.Value / FCL(), 0)
            .Series("Z").Color = Color.Black
            .Series("Z").BorderWidth = 2

            ' The message is shown after the chart is complete and only when the 20-series limit
            ' was reached.
            If AUX1B = True Then MessageBox.Show(TX(52), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End With

    End Sub

    Private Sub FGVY()

        ' All settings and series in this method go to chart GVY.
        With GVY
            .Legends(0).Enabled = True

            ' EIXO Y
            If VYDX.Checked = True Then
                AUX1T = VYDX.Text
                AUX2T = TX(44)
                ' When RELAT is checked, the unit is left out and the reference speed VMINX6 is
                ' added to both the title and the axis text instead.
                If RELAT.Checked = False Then AUX2T &= " " & TEXTU("[m]")
            ElseIf VYMX.Checked = True Then
                AUX1T = VYMX.Text
                AUX2T = TX(45)
                If RELAT.Checked = False Then AUX2T &= " " & TEXTU("[kNm]")
            ElseIf VYAX.Checked = True Then
                AUX1T = VYAX.Text
                AUX2T = TX(46)
                If RELAT.Checked = False Then AUX2T &= " " & TEXTU("[m/s^2]")
            End If

            If RELAT.Checked = True Then
                AUX1T &= " " & TX(27) & VMINX6.Value & " " & TEXTU("[km/h]") & ")"
                AUX2T &= " " & TX(27) & VMINX6.Value & " " & TEXTU("[km/h]") & ")"
            End If
            .ChartAreas("ChartArea1").AxisY.Title = AUX2T

            ' EIXO X
            .ChartAreas("ChartArea1").AxisX.Title = "V " & TEXTU("[km/h]")

            ' TÍTULO 
            If VYC1X.Checked = True And VYC2X.Checked = False Then
                AUX1T &= " - " & GroupBox1.Text
            ElseIf VYC1X.Checked = False And VYC2X.Checked = True Then
                AUX1T &= " - " & GroupBox2.Text
            ElseIf VYC1X.Checked = True And VYC2X.Checked = True Then
                AUX1T &= " - " & GroupBox1.Text & "+" & GroupBox2.Text
            End If

            .Titles(0).Text = AUX1T

            ' PROGRAMAÇÃO
            AUX9 = 0
            AUX10 = 0
            AUX1B = False
            RESULTADO = 0

            ' In TVY, row 0 marks the columns that carry the TX(47) label. Rows 1 to 3 hold header
            ' text, and from row 4 on, column 0 holds the speed V. Under Option Compare Text the
            ' comparison with TX(47) ignores letter case.
            If VYVGERX.Checked = False Then
                ' EIXO HORIZONTAL V

                For INT1 = 1 To TVY.Columns.Count - 1
                    If CStr(TVY.Item(INT1, 0).Value) <> TX(47) Then

                        If PROGR2.Value + 1 > PROGR2.Maximum Then
                            PROGR2.Value = 0
                        Else
                            PROGR2.Value += 1
                        End If

                        RESULTADO += 1
                        ' The check comes before Series.Add, so at most 20 series are added in
                        ' either branch.
                        If RESULTADO > 20 Then AUX1B = True : GoTo FINAL1
                        AUX1T = TVY.Item(INT1, 1).Value + "|" + RIGHTF(TVY.Item(INT1, 2).Value, 1) + "|" + TVY.Item(INT1, 3).Value
                        .Series.Add(AUX1T)
                        .Series(AUX1T).ChartType = DataVisualization.Charting.SeriesChartType.Line

                        ' Each series takes one point per data row from row 4 to the last row, so
                        ' all series share the same speed values.
                        For INT6 = 4 To (TVY.Rows.Count - 1)
                            AUX3 = TVY.Item(0, INT6).Value
                            AUX4 = TVY.Item(INT1, INT6).Value

                            If AUX9 < AUX4 Then AUX9 = AUX4
                            If AUX10 > AUX4 Then AUX10 = AUX4

                            .Series(AUX1T).Points.AddXY(AUX3, AUX4)
                        Next
                    End If
                Next


            Else
                ' EIXO VERTICAL V

                For INT1 = TVY.Columns.Count - 2 To TVY.Columns.Count - 1

                    If CStr(TVY.Item(INT1, 0).Value) = TX(47) Then

                        If PROGR2.Value + 1 > PROGR2.Maximum Then
                            PROGR2.Value = 0
                        Else
                            PROGR2.Value += 1
                        End If

                        RESULTADO += 1
                        If RESULTADO > 20 Then AUX1B = True : GoTo FINAL1
                        AUX1T = TVY.Item(INT1, 0).Value + "-" + TVY.Item(INT1, 3).Value
                        .Series.Add(AUX1T)
                        .Series(AUX1T).ChartType = DataVisualization.Charting.SeriesChartType.Line

                        For INT6 = 4 To (TVY.Rows.Count - 1)
                            AUX3 = TVY.Item(0, INT6).Value
                            AUX4 = TVY.Item(INT1, INT6).Value

                            If AUX9 < AUX4 Then AUX9 = AUX4
                            If AUX10 > AUX4 Then AUX10 = AUX4

                            .Series(AUX1T).Points.AddXY(AUX3, AUX4)
                        Next
                    End If

                Next

            End If


FINAL1:     ' DIMENSÕES DO GRÁFICO
            ' X runs from VMINX6 to VMAXX6, with the maximum held at 0 or above. Equal limits are
            ' widened, so 0 and 0 become -0.5 and 0.
            .ChartAreas("ChartArea1").AxisX.Minimum = VMINX6.Value
            .ChartAreas("ChartArea1").AxisX.Maximum = Math.Max(0, VMAXX6.Value)

            If .ChartAreas("ChartArea1").AxisX.Maximum = .ChartAreas("ChartArea1").AxisX.Minimum Then
                .ChartAreas("ChartArea1").AxisX.Minimum -= 0.5
                .ChartAreas("ChartArea1").AxisX.Maximum = .ChartAreas("ChartArea1").AxisX.Minimum + 0.5
            End If

            .ChartAreas("ChartArea1").AxisY.Minimum = Math.Min(0, RONDA(AUX10 * 1.25, FA(AUX10 * 1.25)))
            .ChartAreas("ChartArea1").AxisY.Maximum = Math.Max(0, RONDA(AUX9 * 1.25, FA(AUX9 * 1.25)))

            If .ChartAreas("ChartArea1").AxisY.Maximum = .ChartAreas("ChartArea1").AxisY.Minimum Then
                .ChartAreas("ChartArea1").AxisY.Minimum -= 0.5
                .ChartAreas("ChartArea1").AxisY.Maximum = .ChartAreas("ChartArea1").AxisY.Minimum + 0.5
            End If

            ' PONTO SEM SER 0
            .Series.Add("Z")
            .Series("Z").IsVisibleInLegend = False
            .Series("Z").ChartType = DataVisualization.Charting.SeriesChartType.Line
            ' The zero line uses VMINX6 and VMAXX6 directly rather than the adjusted axis limits.
            .Series("Z").Points.AddXY(VMINX6.Value, 0)
            .Series("Z").Points.AddXY(VMAXX6.Value, 0)
            .Series("Z").Color = Color.Black
            .Series("Z").BorderWidth = 2

            If AUX1B = True Then MessageBox.Show(TX(52), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End With

    End Sub

End Class
