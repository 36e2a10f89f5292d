' Loads language captions onto the form's controls, draws a bar-style chart of the grid entry
' selected by SBCOMB, recolours a fixed group of inputs, keeps the VMAXX/VMINX range aligned to
' whole steps of IVAX, sorts Long arrays and picks a save path. The routines share class-level
' scratch fields such as AUX1T, AUX1B and INT1, so a value left in one of them by one routine can
' be overwritten by the next. Option Compare Text makes every string test here case-insensitive,
' including the LINGUAf checks and the TX(33) grid check.
Option Compare Text
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Partial Public Class FORM_A

    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Picks the caption file for LINGUAf, reads its lines into a local array and assigns them, by
    ''' fixed index, to tooltips, tab titles, labels, buttons and one menu item.
    ''' </summary>
    Sub CAPTIONAR()
        Dim myStream1 As FileStream
        Dim myReader1 As StreamReader
        ' TXT runs from index 0 to 500, but only indexes 1 and up are filled, so captions number
        ' from 1.
        Dim TXT(500) As String
        ' An empty language and any name matched by none of the branches both fall back to the
        ' English file.
        If LINGUAf = "English" Or LINGUAf = "" Then
            AUX1T = My.Application.Info.DirectoryPath + DS + "Languages" + DS + "CaptionEnglish.lng"
        Else
            If LINGUAf = "Français" Then
                AUX1T = My.Application.Info.DirectoryPath + DS + "Languages" + DS + "CaptionFrancais.lng"
            Else
                If LINGUAf = "Espanol" Then
                    AUX1T = My.Application.Info.DirectoryPath + DS + "Languages" + DS + "CaptionEspanol.lng"
                Else
                    If LINGUAf = "Português" Then
                        AUX1T = My.Application.Info.DirectoryPath + DS + "Languages" + DS + "CaptionPortugues.lng"
                    Else
                        If LINGUAf = "Português (Brasil)" Then
                            AUX1T = My.Application.Info.DirectoryPath + DS + "Languages" + DS + "CaptionPortuguesBrasil.lng"
                        Else
                            If LINGUAf = "Italiano" Then
                                AUX1T = My.Application.Info.DirectoryPath + DS + "Languages" + DS + "CaptionItaliano.lng"
                            Else
                                If LINGUAf = "Deutsche" Then
                                    AUX1T = My.Application.Info.DirectoryPath + DS + "Languages" + DS + "CaptionDeutsche.lng"
                                Else
                                    AUX1T = My.Application.Info.DirectoryPath + DS + "Languages" + DS + "CaptionEnglish.lng"
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' The file is read only when DIREC returns a non-empty result for the path; otherwise the
        ' assignments below still run, using the unfilled array.
        If DIREC(AUX1T, 0) <> "" Then
            myStream1 = New FileStream(AUX1T, FileMode.Open, FileAccess.Read)
            myReader1 = New StreamReader(myStream1, System.Text.Encoding.Default)
            myReader1.BaseStream.Seek(0, SeekOrigin.Begin)
            ' The first line of the file is read into AUX1T and discarded, so caption n comes from
            ' file line n+1. For example, a 100-line file yields TXT(1) to TXT(99).
            AUX1T = myReader1.ReadLine
            INT1 = 0
            ' The loop stops at end of file (Peek returns -1) or after 500 captions, whichever
            ' comes first, so surplus lines are ignored.
            Do While myReader1.Peek() > -1 And INT1 + 1 <= UBound(TXT)
                INT1 = INT1 + 1
                TXT(INT1) = myReader1.ReadLine
            Loop
            myReader1.Close()
        End If


        ToolTip1.SetToolTip(BOPEN, TEXTU(TXT(1)))

        ToolTip1.SetToolTip(BSAVE, TEXTU(TXT(2)))

        ToolTip1.SetToolTip(BSOBRE, TEXTU(TXT(3)))
        ToolTip1.SetToolTip(BSAIR, TEXTU(TXT(4)))

        INICIO.TabPages(0).Text = TEXTU(TXT(5))

        INICIO.TabPages(1).Text = TEXTU(TXT(6))

        Label29.Text = TEXTU(TXT(7))
        BCALCULATE.Text = TEXTU(TXT(8))
        Label1.Text = TEXTU(TXT(9))
        Label2.Text = TEXTU(TXT(10))
        Label3.Text = TEXTU(TXT(11))

        Label4.Text = TEXTU(TXT(12))
        Label5.Text = TEXTU(TXT(13))
        Label6.Text = TEXTU(TXT(14))
        ' TL6 and TL7 keep copies of captions 14 and 15 beyond this routine.
        TL6 = TEXTU(TXT(14))
        Label7.Text = TEXTU(TXT(15))
        TL7 = TEXTU(TXT(15))
        Label8.Text = TEXTU(TXT(16))
        Label9.Text = TEXTU(TXT(17))
        Label10.Text = TEXTU(TXT(18))

        Label11.Text = TEXTU(TXT(19))
        Label13.Text = TEXTU(TXT(20))
        ADX.Text = TEXTU(TXT(21))
        AMX.Text = TEXTU(TXT(22))
        AAX.Text = TEXTU(TXT(23))

        Label12.Text = TEXTU(TXT(24))
        RDX.Text = TEXTU(TXT(25))
        RMX.Text = TEXTU(TXT(26))
        RAX.Text = TEXTU(TXT(27))

        GroupBox1.Text = TEXTU(TXT(28))
        GroupBox2.Text = TEXTU(TXT(29))

        Label15.Text = TEXTU(TXT(30))
        Label16.Text = TEXTU(TXT(31))
        Label17.Text = TEXTU(TXT(32))
        Label18.Text = TEXTU(TXT(33))

        RC1X.Text = TEXTU(TXT(34))

        RC2X.Text = TEXTU(TXT(35))
        Label21.Text = TEXTU(TXT(36))
        Label20.Text = TEXTU(TXT(37))
        Label19.Text = TEXTU(TXT(38))
        CAS1.Text = TEXTU(TXT(39))
        CAS2.Text = TEXTU(TXT(40))

        INICIO.TabPages(2).Text = TEXTU(TXT(41))

        BTABELAS.Text = TEXTU(TXT(42))

        INICIO.TabPages(3).Text = TEXTU(TXT(43))

        Label22.Text = TEXTU(TXT(44))

        FDX.Text = TEXTU(TXT(45))
        FMX.Text = TEXTU(TXT(46))
        FAX.Text = TEXTU(TXT(47))


        FC1X.Text = TEXTU(TXT(48))

        FC2X.Text = TEXTU(TXT(49))
        BFILME.Text = TEXTU(TXT(50))

        Label23.Text = TEXTU(TXT(51))


        INICIO.TabPages(4).Text = TEXTU(TXT(52))

        YTDX.Text = TEXTU(TXT(53))
        YTMX.Text = TEXTU(TXT(54))
        YTAX.Text = TEXTU(TXT(55))

        YTC1X.Text = TEXTU(TXT(56))

        YTC2X.Text = TEXTU(TXT(57))

        BYT.Text = TEXTU(TXT(58))

        Label26.Text = TEXTU(TXT(59))
        Label25.Text = TEXTU(TXT(60))
        Label24.Text = TEXTU(TXT(61))

        INICIO.TabPages(5).Text = TEXTU(TXT(62))

        XYDX.Text = TEXTU(TXT(63))
        XYMX.Text = TEXTU(TXT(64))
        XYAX.Text = TEXTU(TXT(65))


        XYC1X.Text = TEXTU(TXT(66))

        XYC2X.Text = TEXTU(TXT(67))

        BXY.Text = TEXTU(TXT(68))

        Label31.Text = TEXTU(TXT(69))
        Label30.Text = TEXTU(TXT(70))
        Label28.Text = TEXTU(TXT(71))
        XYAEX.Text = TEXTU(TXT(72))
        XYVMAXX.Text = TEXTU(TXT(73))
        XYVMINX.Text = TEXTU(TXT(74))
        XYVABSX.Text = TEXTU(TXT(75))


        INICIO.TabPages(6).Text = TEXTU(TXT(76))

        VYDX.Text = TEXTU(TXT(77))
        VYMX.Text = TEXTU(TXT(78))
        VYAX.Text = TEXTU(TXT(79))


        VYC1X.Text = TEXTU(TXT(80))

        VYC2X.Text = TEXTU(TXT(81))

        VYVMAXX.Text = TEXTU(TXT(82))
        VYVMINX.Text = TEXTU(TXT(83))
        VYVGERX.Text = TEXTU(TXT(84))

        Label32.Text = TEXTU(TXT(85))

        Label35.Text = TEXTU(TXT(86))
        Label34.Text = TEXTU(TXT(87))
        Label33.Text = TEXTU(TXT(88))
        Label27.Text = TEXTU(TXT(89))

        BVY.Text = TEXTU(TXT(90))

        LOCA.Text = TEXTU(TXT(91))

        N.Text = TEXTU(TXT(92))
        Label37.Text = TEXTU(TXT(93))
        LNMV.Text = TEXTU(TXT(94))

        GroupBox15.Text = TEXTU(TXT(95))

        UNIT1.Text = TEXTU(TXT(96))
        UNIT2.Text = TEXTU(TXT(97))
        RELAT.Text = TEXTU(TXT(98))

        ContextMenuStrip1.Items(0).Text = TEXTU(TXT(99))

        ReDim TXT(0)


    End Sub

    ''' <summary>
    ''' Draws the entry chosen by SBCOMB. Each entry occupies three grid columns: column 3n-1 holds
    ''' values, and column 3n holds x positions. For each, row 5 is the title and rows 6 onward are
    ''' data. For example, SBCOMB = 2 reads columns 5 and 6.
    ''' </summary>
    Sub GRAFCOMBOIO()

        ' Row 2 of the entry's position column decides whether the chart and its two labels are
        ' shown at all.
        If COMBOIOS.Item((SBCOMB.Value - 1) * 3 + 3, 2).Value = TX(33) Then
            AUX1B = True
        Else
            AUX1B = False
        End If
        If AUX1B = False Then
            GRAF1.Visible = False
            Label38.Visible = False
            Label39.Visible = False
        Else
            GRAF1.Visible = True
            Label38.Visible = True
            Label39.Visible = True
        End If
        If AUX1B = True Then
            ReDim COMBOIOAUX(0, 0)
            ' Grid rows 6 to Rows.Count-1 map to indexes 1 to Rows.Count-6; row 0 of the array is
            ' left unused.
            ReDim COMBOIOAUX(COMBOIOS.Rows.Count - 6, 2)
            ' CSByte throws if SBCOMB is outside -128..127.
            NCOMB = CSByte(SBCOMB.Value)
            For INT1 = 1 To COMBOIOS.Rows.Count - 6
                If Not IsNothing(COMBOIOS.Item((NCOMB - 1) * 3 + 2, 5 + INT1).Value) Then
                    COMBOIOAUX(INT1, 1) = Math.Round(CDbl(COMBOIOS.Item((NCOMB - 1) * 3 + 2, 5 + INT1).Value), 2)
                Else
                    ' An empty cell becomes -1000000001. Being negative, this marker ends the
                    ' plotting loops below.
                    COMBOIOAUX(INT1, 1) = -1000000001
                End If
                If Not IsNothing(COMBOIOS.Item((NCOMB - 1) * 3 + 3, 5 + INT1).Value) Then
                    COMBOIOAUX(INT1, 2) = Math.Round(CDbl(COMBOIOS.Item((NCOMB - 1) * 3 + 3, 5 + INT1).Value), 2)
                Else
                    COMBOIOAUX(INT1, 2) = -1000000001
                End If
            Next
            With GRAF1
                ' Series are removed from the end backwards, so each index stays valid while the
                ' list shrinks.
                For INT1 = .Series.Count - 1 To 0 Step -1
                    .Series.RemoveAt(INT1)
                Next INT1
                .ChartAreas("ChartArea1").AxisX.Title = COMBOIOS.Item((NCOMB - 1) * 3 + 3, 5).Value
                Label38.Text = COMBOIOS.Item((NCOMB - 1) * 3 + 2, 5).Value
                .ChartAreas("ChartArea1").AxisX.Minimum = -10
                Label39.Text = TX(15) + " " + TX(16) + " " + CStr(NCOMB) + " - " + CStr(COMBOIOS.Item((NCOMB - 1) * 3 + 2, 2).Value)
                ' AUX1 starts at -1 and becomes the largest value in the leading run of complete
                ' rows. The Y axis then tops out at twice that, at least 1. For example, a largest
                ' value of 7.5 gives a maximum of 15, and no valid rows gives 1.
                AUX1 = -1
                For INT1 = 1 To COMBOIOS.Rows.Count - 6
                    ' Scanning stops at the first row where either value is negative, whether it
                    ' is the blank marker or a real negative number. Later rows are ignored even
                    ' if valid.
                    If COMBOIOAUX(INT1, 1) < 0 Or COMBOIOAUX(INT1, 2) < 0 Then Exit For
                    If AUX1 < Math.Abs(COMBOIOAUX(INT1, 1)) Then AUX1 = Math.Abs(COMBOIOAUX(INT1, 1))
                Next INT1
                .ChartAreas("ChartArea1").AxisY.Minimum = 0
                .ChartAreas("ChartArea1").AxisY.Maximum = Math.Max(1, AUX1 * 2)
                For INT1 = 1 To COMBOIOS.Rows.Count - 6
                    If COMBOIOAUX(INT1, 1) < 0 Or COMBOIOAUX(INT1, 2) < 0 Then Exit For
                    ' Because the list was emptied and one series is added per row, series index
                    ' INT1-1 always refers to the series just added.
                    .Series.Add(CStr(INT1))
                    .Series.Item(INT1 - 1).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    .Series.Item(INT1 - 1).BorderWidth = 3
                    .Series.Item(INT1 - 1).Color = System.Drawing.Color.Red

                    ' The two points form a vertical line at the row's position, running from 0 up
                    ' to its value.
                    .Series.Item(INT1 - 1).Points.AddXY(COMBOIOAUX(INT1, 2), 0)
                    .Series.Item(INT1 - 1).Points.AddXY(COMBOIOAUX(INT1, 2), COMBOIOAUX(INT1, 1))
                Next INT1
                ' After the loop, INT1 is one past the last plotted row, so INT1-1 is that row.
                ' The axis ends 10 units beyond its position. If no row was plotted, index 0 is
                ' read, which holds 0, and the maximum is 10.
                .ChartAreas("ChartArea1").AxisX.Maximum = COMBOIOAUX(INT1 - 1, 2) + 10
            End With


        End If
    End Sub
    ''' <summary>
    ''' Colours the same sixteen input controls that CORBLACK resets, so a control added to one list
    ''' needs adding to the other.
    ''' </summary>
    Public Sub CORBLUE()

        LX.ForeColor = Color.Blue

        NSX.ForeColor = Color.Blue

        EX1.ForeColor = Color.Blue
        IX1.ForeColor = Color.Blue
        MUCX1.ForeColor = Color.Blue
        AX1.ForeColor = Color.Blue

        EX2.ForeColor = Color.Blue
        IX2.ForeColor = Color.Blue
        MUCX2.ForeColor = Color.Blue
        AX2.ForeColor = Color.Blue


        IVAX.ForeColor = Color.Blue

        CAS1.ForeColor = Color.Blue
        CAS2.ForeColor = Color.Blue
        LOCA.ForeColor = Color.Blue


        UNIT1.ForeColor = Color.Blue

        UNIT2.ForeColor = Color.Blue

    End Sub

    Public Sub CORBLACK()

        LX.ForeColor = Color.Black

        NSX.ForeColor = Color.Black

        EX1.ForeColor = Color.Black
        IX1.ForeColor = Color.Black
        MUCX1.ForeColor = Color.Black
        AX1.ForeColor = Color.Black

        EX2.ForeColor = Color.Black
        IX2.ForeColor = Color.Black
        MUCX2.ForeColor = Color.Black
        AX2.ForeColor = Color.Black

        IVAX.ForeColor = Color.Black

        CAS1.ForeColor = Color.Black
        CAS2.ForeColor = Color.Black
        LOCA.ForeColor = Color.Black

        UNIT1.ForeColor = Color.Black

        UNIT2.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Realigns the range after a change. When L1 is 1, VMAXX is kept and VMINX is moved; when L1
    ''' is 2 or 3, VMINX is kept and VMAXX is moved. The range is copied to the numbered copies, and
    ''' then DDTT is called.
    ''' </summary>
    Private Sub LIMITAR(ByVal L1 As Short)
        ' The previous ESTA_ABRIR is saved in AUX1B and the flag is held True while the numbered
        ' controls are updated.
        AUX1B = ESTA_ABRIR
        ESTA_ABRIR = True
        If L1 = 1 Then
            ' VMAXX is kept above one step.
            If VMAXX.Value <= IVAX.Value Then VMAXX.Value = IVAX.Value + 1

            ' VMINX becomes VMAXX minus a whole number of steps, at least one. For example, max
            ' 100, min 33 and step 10 give 6.7, rounded to 7, so the minimum becomes 30.
            INT1 = VMAXX.Value - Math.Max(Math.Round((VMAXX.Value - VMINX.Value) / IVAX.Value, 0), 1) * IVAX.Value

            ' A minimum at or below zero is replaced by one step.
            If INT1 <= 0 Then INT1 = IVAX.Value

            VMINX.Value = INT1

        ElseIf L1 = 2 Then
            ' Math.Round uses round-half-to-even. For example, min 30, max 95 and step 10 give
            ' 6.5, which rounds to 6, so the maximum becomes 90, not 100.
            VMAXX.Value = Math.Max(Math.Round((VMAXX.Value - VMINX.Value) / IVAX.Value, 0), 1) * IVAX.Value + VMINX.Value
        ElseIf L1 = 3 Then
            VMAXX.Value = Math.Max(Math.Round((VMAXX.Value - VMINX.Value) / IVAX.Value, 0), 1) * IVAX.Value + VMINX.Value
        End If

        ' Each copy's Maximum is raised before its Value is set, because a NumericUpDown throws
        ' when Value is assigned outside its Minimum..Maximum.
        VMAXX2.Maximum = VMAXX.Value
        VMAXX3.Maximum = VMAXX.Value
        VMAXX4.Maximum = VMAXX.Value
        VMAXX5.Maximum = VMAXX.Value
        VMAXX6.Maximum = VMAXX.Value

        VMINX2.Maximum = VMAXX.Value
        VMINX4.Maximum = VMAXX.Value
        VMINX5.Maximum = VMAXX.Value
        VMINX6.Maximum = VMAXX.Value

        VMAXX2.Value = VMAXX.Value
        VMAXX3.Value = VMAXX.Value
        VMAXX4.Value = VMAXX.Value
        VMAXX5.Value = VMAXX.Value
        VMAXX6.Value = VMAXX.Value

        VMAXX2.Minimum = VMINX.Value
        VMAXX3.Minimum = VMINX.Value
        VMAXX4.Minimum = VMINX.Value
        VMAXX5.Minimum = VMINX.Value
        VMAXX6.Minimum = VMINX.Value

        VMINX2.Minimum = VMINX.Value
        VMINX4.Minimum = VMINX.Value
        VMINX5.Minimum = VMINX.Value
        VMINX6.Minimum = VMINX.Value

        VMINX2.Value = VMINX.Value
        VMINX4.Value = VMINX.Value
        VMINX5.Value = VMINX.Value
        VMINX6.Value = VMINX.Value


        VMAXX.Increment = IVAX.Value
        VMAXX2.Increment = IVAX.Value
        VMAXX3.Increment = IVAX.Value
        VMAXX4.Increment = IVAX.Value
        VMAXX5.Increment = IVAX.Value
        VMAXX6.Increment = IVAX.Value
        VMINX2.Increment = IVAX.Value
        VMINX4.Increment = IVAX.Value
        VMINX5.Increment = IVAX.Value
        VMINX6.Increment = IVAX.Value


        ' The IVAX copies may range from one step to five steps.
        IVAX2.Minimum = IVAX.Value
        IVAX4.Minimum = IVAX.Value
        IVAX5.Minimum = IVAX.Value
        IVAX6.Minimum = IVAX.Value

        IVAX2.Maximum = 5 * IVAX.Value
        IVAX4.Maximum = 5 * IVAX.Value
        IVAX5.Maximum = 5 * IVAX.Value
        IVAX6.Maximum = 5 * IVAX.Value


        IVAX2.Value = IVAX.Value
        IVAX4.Value = IVAX.Value
        IVAX5.Value = IVAX.Value
        IVAX6.Value = IVAX.Value


        IVAX2.Increment = IVAX.Value
        IVAX4.Increment = IVAX.Value
        IVAX5.Increment = IVAX.Value
        IVAX6.Increment = IVAX.Value

        ' The flag is restored before DDTT runs, so DDTT sees the caller's state.
        ESTA_ABRIR = AUX1B


        DDTT()

    End Sub

    ''' <summary>
    ''' Quicksort in place, ascending, over vetor from inicio to final inclusive. The array is
    ''' passed ByRef and rearranged directly.
    ''' </summary>
    Private Sub ORDENAR(ByRef vetor() As Long, ByVal inicio As Long, ByVal final As Long)
        Dim esquerda As Long
        Dim direita As Long
        Dim pivo As Long
        Dim aux1 As Long
        'usa o algorithmo de ordenacao Quick Sort
        If final > inicio Then
            esquerda = inicio
            direita = final
            ' The pivot is the value at the midpoint index. For example, a range of 3..8 gives
            ' Fix(5.5) = 5.
            pivo = vetor(Fix((inicio + final) / 2))
            Do While esquerda <= direita
                Do While vetor(esquerda) < pivo
                    esquerda = esquerda + 1
                Loop
                ' A right bound past the array's end is clamped to UBound.
                If direita > UBound(vetor) Then direita = UBound(vetor)

                Do While pivo < vetor(direita)
                    direita = direita - 1
                Loop
                ' When the scans have not crossed, the pair is swapped and both scans step past
                ' it. The outer loop ends once esquerda passes direita, leaving two partitions for
                ' the recursive calls.
                If esquerda <= direita Then
                    aux1 = vetor(esquerda)
                    vetor(esquerda) = vetor(direita)
                    vetor(direita) = aux1
                    esquerda = esquerda + 1
                    direita = direita - 1
                End If

            Loop

            ORDENAR(vetor, inicio, direita)
            ORDENAR(vetor, esquerda, final)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a .radyss path, then deletes any existing file there and makes it the current
    ''' document name, title and directory. No document data is written by this routine.
    ''' </summary>
    Public Sub Gravar_Ficheiro()
        ' The directory prefix is removed from the current name. LEFTF is then passed the length
        ' minus the seven characters of ".radyss". For example, "C:\d\proj.radyss" with DIRACTUAL
        ' "C:\d\" leaves "proj".
        AUX2T = Replace(NOME_ACTUAL, DIRACTUAL, "")
        AUX2T = LEFTF(AUX2T, Len(AUX2T) - Len(".radyss"))

        dlgsaveas.DefaultExt = "radyss"
        dlgsaveas.InitialDirectory = DIRACTUAL
        dlgsaveas.FileName = AUX2T
        dlgsaveas.Filter = TX(9) + " (*.radyss)|*.radyss"
        dlgsaveas.FilterIndex = 0
        dlgsaveas.OverwritePrompt = True
        ' FILEAUX is cleared first, so it stays empty when the dialog is cancelled.
        FILEAUX = ""


        If dlgsaveas.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        ElseIf dlgsaveas.FileName = "" Then
            Exit Sub
        Else
            FILEAUX = dlgsaveas.FileName
            ' Once the overwrite prompt has been accepted, an existing file is deleted permanently
            ' (not sent to the recycle bin) before anything else happens.
            If DIREC(FILEAUX, 0) <> "" Then My.Computer.FileSystem.DeleteFile(FILEAUX, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently)
            NOME_ACTUAL = FILEAUX
            Me.Text = TITULAR(NOME_ACTUAL)
            Dim FILE_NAME1 As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(NOME_ACTUAL)
            ' The chosen file's folder, with DS appended, becomes DIRACTUAL. It is stored as empty
            ' when DIREC returns nothing for it.
            AUX1T = FILE_NAME1.Directory.FullName + DS
            If DIREC(AUX1T, 1) = "" Then
                DIRACTUAL = ""
            Else
                DIRACTUAL = AUX1T
            End If

        End If
    End Sub


End Class
