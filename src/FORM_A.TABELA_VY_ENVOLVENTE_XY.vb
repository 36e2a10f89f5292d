Option Compare Text

Imports System.IO
Imports System.Text

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TVY with rows 0 to 3 as headers and rows from 4 as speeds, adding columns per train
    ''' after the shared column 0. COLUNA carries over between trains and calls, so a fresh table
    ''' starts only when COLUNA is 0 and TVY has no columns.
    ''' </summary>
    Private Sub VYAR()
        Dim FF As FileStream
        Dim LEITOR As StreamReader
        Dim IMAX As Integer
        Dim BARRA As ProgressBar
        Dim S1 As Boolean
        Dim COLUNA_ANTES As Integer
        ' Nothing is done unless DIREC returns a non-empty string for the same file name that is
        ' opened below.
        S1 = Not (DIREC(NOME_ACTUAL + CERRADOS + LEFTF(CAS, 1), 0) = "")
        If S1 Then
            ' A train is processed only if some checked LCX item's text before its first
            ' underscore equals its number, and its COMBOIOS cell in column (NCOMB-1)*3+3, row 2
            ' equals TX(33); for NCOMB=2 that is column 6.
            For NCOMB = 1 To SBCOMB.Maximum
                AUX1B = False
                For INT1 = 0 To (LCX.CheckedItems.Count) - 1
                    AUX1T = LCX.CheckedItems.Item(INT1).ToString
                    A1T = Split(AUX1T, "_", , CompareMethod.Text)
                    If A1T(0) = CStr(NCOMB) Then AUX1B = True
                Next
                S1 = CStr(COMBOIOS.Item(((NCOMB - 1) * 3) + 3, 2).Value) = TX(33) And AUX1B
                If S1 Then
                    ' The -123456.7089 sentinel marks the relative-mode divisors as unset for this
                    ' train; the first speed that has a record fixes them.
                    INICIAL1 = -123456.7089
                    INICIAL2 = -123456.7089
                    ' AUX2B records whether this train's columns have been added to TVY yet.
                    AUX2B = False
                    COLUNA_ANTES = COLUNA
                    ' The first train goes to column 1, and later trains move past the previous
                    ' one's columns. The step is two when CAS has three characters because each
                    ' train then fills a pair, giving columns 1, 3, 5.
                    S1 = COLUNA = 0
                    If S1 Then
                        COLUNA = 1
                    Else
                        S1 = Len(CAS) = 3
                        If S1 Then
                            COLUNA = COLUNA + 2
                        Else
                            COLUNA = COLUNA + 1
                        End If
                    End If
                    ' Rows 0 to 3 are headers, so the first speed lands in row 4.
                    LINHA = 3
                    ' The 1.01 factor keeps a speed equal to VMAX inside the range despite
                    ' floating-point accumulation of the step. The file is reopened and scanned
                    ' from its start for every speed.
                    For VELOC = VMIN To (VMAX * 1.01) Step IVA

                        LINHA = LINHA + 1
                        FF = New FileStream(NOME_ACTUAL + CERRADOS + LEFTF(CAS, 1), FileMode.Open, FileAccess.Read)
                        LEITOR = New StreamReader(FF, Encoding.Default)
                        LEITOR.BaseStream.Seek(0, SeekOrigin.Begin)
                        AUX1B = False
                        ' A record starts with a line holding only §, followed by a key line
                        ' NCOMB#speed. Speeds one below or above the rounded value are accepted
                        ' too; at 119.6 for train 2 the keys tried are 2#120, 2#119 and 2#121.
                        Do While LEITOR.Peek() > -1 And AUX1B = False
                            AUX2T = LEITOR.ReadLine
                            S1 = AUX2T = "§"
                            If S1 Then
                                AUX2T = LEITOR.ReadLine
                                S1 = AUX2T = NCOMB & "#" & Math.Round(VELOC, 0)
                                If S1 Then
                                    AUX1B = True
                                Else
                                    S1 = AUX2T = NCOMB & "#" & Math.Round(VELOC - 1, 0)
                                    If S1 Then
                                        AUX1B = True
                                    Else
                                        S1 = AUX2T = NCOMB & "#" & Math.Round(VELOC + 1, 0)
                                        If S1 Then
                                            AUX1B = True
                                        End If
                                    End If
                                End If
                            End If
                        Loop
                        ' A1T(0) stays empty, so the record's lines start at index 1. Reading
                        ' stops at the next § line, which is dropped, or at end of file.
                        ReDim A1T(0)
                        S1 = AUX1B
                        If S1 Then
                            AUX1B = False
                            Do While LEITOR.Peek() > -1 And AUX1B = False
                                ReDim Preserve A1T(UBound(A1T) + 1)
                                A1T(UBound(A1T)) = LEITOR.ReadLine
                                S1 = A1T(UBound(A1T)) = "§"
                                If S1 Then
                                    ReDim Preserve A1T(UBound(A1T) - 1)
                                    AUX1B = True
                                End If
                            Loop
                        End If
                        LEITOR.Close()
                        ' UBound 0 means no record was found for this speed. The speed row is then
                        ' left blank, and the train gets no column unless another speed matches.
                        S1 = UBound(A1T) > 0
                        If S1 Then
                            IMAX = UBound(A1T)
                            For INT1 = LBound(A1T) To IMAX
                                A1T(INT1) = PVIRGULA(A1T(INT1))
                            Next
                            ' The progress bar steps by one and wraps to zero rather than
                            ' exceeding its Maximum.
                            S1 = (PROGR4.Value + 1) > PROGR4.Maximum
                            If S1 Then PROGR4.Value = 0 Else BARRA = PROGR4 : BARRA.Value = BARRA.Value + 1
                            ' The header column and the speed rows are created only while TVY has
                            ' no columns. This loop uses the same range and step as the outer
                            ' speed loop so that row INT2 lines up with LINHA.
                            S1 = TVY.Columns.Count = 0
                            If S1 Then
                                TVY.AutoGenerateColumns = False
                                TVY.Columns.Add("0", "")
                                TVY.Columns.Item(0).SortMode = DataGridViewColumnSortMode.NotSortable
                                TVY.Columns.Item(0).Width = 65
                                TVY.Columns.Item(0).FillWeight = 0.01
                                TVY.Rows.Add()
                                ' Row 0 of column 0 shows the unit of whichever of VYDX, VYMX and
                                ' VYAX is checked.
                                S1 = VYDX.Checked
                                If S1 Then
                                    AUX1T = TEXTU("[m]")
                                Else
                                    S1 = VYMX.Checked
                                    If S1 Then
                                        AUX1T = TEXTU("[kNm]")
                                    Else
                                        S1 = VYAX.Checked
                                        If S1 Then
                                            AUX1T = TEXTU("[m/s^2]")
                                        End If
                                    End If
                                End If
                                TVY.Item(0, 0).Value = AUX1T
                                TVY.Rows.Add()
                                TVY.Item(0, 1).Value = TX(15)
                                TVY.Rows.Add()
                                TVY.Rows.Add()
                                TVY.Item(0, 3).Value = LEFTF(TX(36), 6) + ". " + TEXTU("[km/h]")
                                INT2 = 3
                                For INT1 = VMIN To VMAX * 1.01 Step IVA
                                    INT2 = INT2 + 1
                                    TVY.Rows.Add()
                                    ' Speeds are shown divided by FC("km/h") and rounded to whole
                                    ' numbers.
                                    TVY.Item(0, INT2).Value = CStr(Math.Round(INT1 / FC("km/h"), 0))
                                Next
                            End If
                            S1 = (PROGR4.Value + 1) > PROGR4.Maximum
                            If S1 Then PROGR4.Value = 0 Else BARRA = PROGR4 : BARRA.Value = BARRA.Value + 1
                            ' Column headers are written once per train, at the first speed that
                            ' has a record. Row 0 holds the column number and row 1 the train's
                            ' label from COMBOIOS column (NCOMB-1)*3+2. Row 2 holds one of two
                            ' group box captions, chosen by the first character of CAS, and row 3
                            ' holds TX(41) or TX(42) for the field shown.
                            S1 = Not AUX2B
                            If S1 Then
                                TVY.Columns.Add(COLUNA, "")
                                TVY.Columns.Item(COLUNA).SortMode = DataGridViewColumnSortMode.NotSortable
                                TVY.Columns.Item(COLUNA).Width = 65

                                TVY.Columns.Item(COLUNA).FillWeight = 0.01

                                S1 = Len(CAS) = 3
                                If S1 Then
                                    TVY.Columns.Add(COLUNA + 1, "")
                                    TVY.Columns.Item(COLUNA + 1).SortMode = DataGridViewColumnSortMode.NotSortable
                                    TVY.Columns.Item(COLUNA + 1).Width = 65
                                    TVY.Columns.Item(COLUNA + 1).FillWeight = 0.01
                                End If
                                S1 = Len(CAS) = 1
                                If S1 Then
                                    TVY.Item(COLUNA, 0).Value = CStr(COLUNA)
                                    TVY.Item(COLUNA, 1).Value = COMBOIOS.Item(((NCOMB - 1) * 3) + 2, 2).Value
                                    S1 = LEFTF(CAS, 1) = "1"
                                    If S1 Then TVY.Item(COLUNA, 2).Value = GroupBox1.Text Else TVY.Item(COLUNA, 2).Value = GroupBox2.Text
                                    TVY.Item(COLUNA, 3).Value = TX(41)
                                Else
                                    S1 = Len(CAS) = 2
                                    If S1 Then
                                        TVY.Item(COLUNA, 0).Value = CStr(COLUNA)
                                        TVY.Item(COLUNA, 1).Value = COMBOIOS.Item(((NCOMB - 1) * 3) + 2, 2).Value
                                        S1 = LEFTF(CAS, 1) = "1"
                                        If S1 Then TVY.Item(COLUNA, 2).Value = GroupBox1.Text Else TVY.Item(COLUNA, 2).Value = GroupBox2.Text
                                        TVY.Item(COLUNA, 3).Value = TX(42)
                                    Else
                                        S1 = Len(CAS) = 3
                                        If S1 Then
                                            TVY.Item(COLUNA, 0).Value = CStr(COLUNA)
                                            TVY.Item(COLUNA, 1).Value = COMBOIOS.Item(((NCOMB - 1) * 3) + 2, 2).Value
                                            S1 = LEFTF(CAS, 1) = "1"
                                            If S1 Then TVY.Item(COLUNA, 2).Value = GroupBox1.Text Else TVY.Item(COLUNA, 2).Value = GroupBox2.Text
                                            TVY.Item(COLUNA, 3).Value = TX(41)

                                            TVY.Item(COLUNA + 1, 0).Value = CStr(COLUNA + 1)
                                            TVY.Item(COLUNA + 1, 1).Value = COMBOIOS.Item(((NCOMB - 1) * 3) + 2, 2).Value
                                            S1 = LEFTF(CAS, 1) = "1"
                                            If S1 Then TVY.Item(COLUNA + 1, 2).Value = GroupBox1.Text Else TVY.Item(COLUNA + 1, 2).Value = GroupBox2.Text
                                            TVY.Item(COLUNA + 1, 3).Value = TX(42)
                                        End If
                                    End If
                                End If
                                AUX2B = True
                            End If

                            S1 = (PROGR4.Value + 1) > PROGR4.Maximum
                            If S1 Then PROGR4.Value = 0 Else BARRA = PROGR4 : BARRA.Value = BARRA.Value + 1

                            A2T = Split(A1T(3 + NSEC), "#", , CompareMethod.Text)

                            ' Only column 1 writes the position into row 2, divided by FC("m") and
                            ' rounded to two decimals.
                            S1 = COLUNA = 1
                            If S1 Then
                                TVY.Item(0, 2).Value = "X=" & Math.Round(A2T(0) / FC("m"), 2) & " " & TEXTU("[m]")
                            End If

                            ' CAS length picks the output: one character shows field 1, two show
                            ' field 2, and three show both, in COLUNA and COLUNA+1.
                            S1 = Len(CAS) = 1
                            If S1 Then
                                ' Absolute mode divides by FCUNIS. Relative mode divides by the
                                ' absolute value of this train's first recorded value, with zero
                                ' replaced by 0.000001 to avoid dividing by zero. A first value of
                                ' -4 and a later 6 give 1.5 in scientific notation, and the first
                                ' row itself shows -1 or 1.
                                If Not RELAT.Checked Then
                                    TVY.Item(COLUNA, LINHA).Value = Format((A2T(1) / FCUNIS), "Scientific")
                                Else
                                    S1 = (Math.Abs(INICIAL1 - -123456.7089) < 0.0001)
                                    If S1 Then
                                        INICIAL1 = Math.Abs(CDbl(A2T(1)))
                                        S1 = INICIAL1 = 0
                                        If S1 Then INICIAL1 = 0.000001
                                    End If
                                    TVY.Item(COLUNA, LINHA).Value = Format((A2T(1) / INICIAL1), "Scientific")
                                End If
                            Else
                                S1 = Len(CAS) = 2
                                If S1 Then
                                    If Not RELAT.Checked Then
                                        TVY.Item(COLUNA, LINHA).Value = Format((A2T(2) / FCUNIS), "Scientific")
                                    Else
                                        S1 = (Math.Abs(INICIAL1 - -123456.7089) < 0.0001)
                                        If S1 Then
                                            INICIAL1 = Math.Abs(CDbl(A2T(2)))
                                            S1 = INICIAL1 = 0
                                            If S1 Then INICIAL1 = 0.000001
                                        End If
                                        TVY.Item(COLUNA, LINHA).Value = Format((A2T(2) / INICIAL1), "Scientific")
                                    End If
                                Else
                                    S1 = Len(CAS) = 3
                                    If S1 Then
                                        If Not RELAT.Checked Then
                                            TVY.Item(COLUNA, LINHA).Value = Format((A2T(1) / FCUNIS), "Scientific")
                                            TVY.Item(COLUNA + 1, LINHA).Value = Format((A2T(2) / FCUNIS), "Scientific")
                                        Else
                                            ' In the paired case each field gets its own divisor,
                                            ' and both are fixed at the same first speed.
                                            S1 = (Math.Abs(INICIAL1 - -123456.7089) < 0.0001)
                                            If S1 Then
                                                INICIAL1 = Math.Abs(CDbl(A2T(1)))
                                                INICIAL2 = Math.Abs(CDbl(A2T(2)))
                                                S1 = INICIAL1 = 0
                                                If S1 Then INICIAL1 = 0.000001
                                                S1 = INICIAL2 = 0
                                                If S1 Then INICIAL2 = 0.000001
                                            End If
                                            TVY.Item(COLUNA, LINHA).Value = Format((A2T(1) / INICIAL1), "Scientific")
                                            TVY.Item(COLUNA + 1, LINHA).Value = Format((A2T(2) / INICIAL2), "Scientific")
                                        End If
                                    End If
                                End If
                            End If
                            S1 = (PROGR4.Value + 1) > PROGR4.Maximum
                            If S1 Then PROGR4.Value = 0 Else BARRA = PROGR4 : BARRA.Value = BARRA.Value + 1

                        End If
                    Next
                    ' A train with no record at any speed got no column, so COLUNA goes back.
                    If Not AUX2B Then COLUNA = COLUNA_ANTES
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends an envelope block to TXY after RESULTADO-1 result blocks of 3+NSEC rows each. The
    ''' block holds a title row with TX(47), a copy of header row 1, one row per section and a
    ''' trailing row. For each of columns 1 to 3 with a header, each section cell takes the minimum
    ''' over earlier blocks when the header is TX(42), else the maximum.
    ''' </summary>
    Private Sub XYARENVE()
        Dim BARRA As ProgressBar
        Dim S1, S2 As Boolean
        ' Rows are created only on the column 1 pass (INT1 < 1.5), and columns 2 and 3 reuse them
        ' by stepping LINHA over the same rows.
        For INT1 = 1 To 3
            S1 = INT1 < 1.5
            If S1 Then
                TXY.Rows.Add()
                LINHA = LINHA + 1

                S1 = (PROGR3.Value + 1) > PROGR3.Maximum
                If S1 Then PROGR3.Value = 0 Else BARRA = PROGR3 : BARRA.Value = BARRA.Value + 1

                ' RESULTADO is raised before numbering the block, so the scans below over 1 to
                ' RESULTADO-1 leave the new block out.
                RESULTADO = RESULTADO + 1
                TXY.Item(0, LINHA).Value = CStr(Math.Round(RESULTADO, 0))
                TXY.Item(1, LINHA).Value = TX(47)

                TXY.Item(4, LINHA).Value = TXY.Item(4, 0).Value
            End If

            ' A column whose row-1 header is empty gets no envelope values.
            S1 = Not IsNothing(TXY.Item(INT1, 1).Value)
            If S1 Then
                S1 = INT1 < 1.5
                If S1 Then
                    TXY.Rows.Add()
                    LINHA = LINHA + 1

                    S1 = (PROGR3.Value + 1) > PROGR3.Maximum
                    If S1 Then PROGR3.Value = 0 Else BARRA = PROGR3 : BARRA.Value = BARRA.Value + 1

                    TXY.Item(0, LINHA).Value = TXY.Item(0, 1).Value

                    ' NSEC becomes the number of consecutive numeric labels in column 0 from row 2
                    ' down, ending at the first non-numeric row. Numeric rows 2 to 5 followed by
                    ' text at row 6 give NSEC=4, and columns 2 and 3 reuse this count.
                    For NSEC = 1 To NSX.Maximum + 10
                        S1 = Not ENumerico(TXY.Item(0, 1 + NSEC).Value)
                        If S1 Then
                            NSEC = NSEC - 1
                            Exit For
                        End If
                    Next
                End If
                TXY.Item(INT1, LINHA).Value = TXY.Item(INT1, 1).Value
                ' Starting at 9e9 or -9e9 lets the first stored value replace the start in the
                ' search.
                For INT3 = 1 To NSEC
                    S1 = CStr(TXY.Item(INT1, 1).Value) = TX(42)
                    If S1 Then
                        AUX4 = 9000000000.0
                    Else
                        AUX4 = -9000000000.0
                    End If
                    ' Section INT3 of result block INT2 sits at row 1+INT3+(INT2-1)*(3+NSEC); with
                    ' NSEC=4, section 1 of block 2 is row 9.
                    For INT2 = 1 To RESULTADO - 1
                        S1 = CStr(TXY.Item(INT1, 1).Value) = TX(42)
                        If S1 Then
                            S2 = AUX4 > CDbl(TXY.Item(INT1, 1 + INT3 + ((INT2 - 1) * (3 + NSEC))).Value)
                            If S2 Then
                                AUX4 = CDbl(TXY.Item(INT1, 1 + INT3 + ((INT2 - 1) * (3 + NSEC))).Value)
                            End If
                        Else
                            S2 = AUX4 < CDbl(TXY.Item(INT1, 1 + INT3 + ((INT2 - 1) * (3 + NSEC))).Value)
                            If S2 Then
                                AUX4 = CDbl(TXY.Item(INT1, 1 + INT3 + ((INT2 - 1) * (3 + NSEC))).Value)
                            End If
                        End If
                    Next

                    S1 = (PROGR3.Value + 1) > PROGR3.Maximum
                    If S1 Then PROGR3.Value = 0 Else BARRA = PROGR3 : BARRA.Value = BARRA.Value + 1

                    ' Column 1 adds the section row and copies its label from column 0 row 1+INT3;
                    ' later columns only advance into the row already made.
                    S2 = INT1 < 1.5
                    If S2 Then
                        TXY.Rows.Add()
                        LINHA = LINHA + 1
                        TXY.Item(0, LINHA).Value = TXY.Item(0, 2 + INT3 - 1).Value
                    Else
                        LINHA = LINHA + 1
                    End If
                    TXY.Item(INT1, LINHA).Value = AUX4
                Next
                ' Rewinding by NSEC returns LINHA to the header row, so the next column writes
                ' into the same rows.
                LINHA = LINHA - NSEC
            End If
        Next

        ' The trailing row makes the envelope block 3+NSEC rows long, the same stride the scans
        ' above assume for result blocks.
        TXY.Rows.Add()
        LINHA = LINHA + 1

        S1 = (PROGR3.Value + 1) > PROGR3.Maximum
        If S1 Then PROGR3.Value = 0 Else BARRA = PROGR3 : BARRA.Value = BARRA.Value + 1

    End Sub
End Class
