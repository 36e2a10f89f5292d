' Writes the form's inputs to a text stream, rebuilds the checked list of trains, toggles the main
' buttons, and clears result files, grids and charts. SAVERAD writes one line per value, each
' passed through Crypt, in a fixed order, so the reading code must follow the same order. SAVERAD
' and CHECKBOXESTEXT both key LCX items by the number before the first "_", so a checked entry is
' found by index rather than by position. DELETAR clears each chart before it re-adds that chart's
' start series. Option Compare Text makes the = and <> string tests here ignore case.
Option Compare Text

Imports System.IO
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each WriteLine holds one value, and Replace turns commas into dots, so numbers typed with a
    ''' comma decimal separator are stored with a dot. Booleans such as UNIT1.Checked become "True"
    ''' or "False" before Replace runs.
    ''' </summary>
    Public Sub SAVERAD(ByVal DD As System.IO.StreamWriter)

        C_EXEMPLO = False

        GRAVA = True

        ' Len("Radyss") is 6, so CONTADOR becomes Round(4/6, 3) = 0.667.
        CONTADOR = Math.Round(4 / Len("Radyss"), 3)

        'POSICAO 0(BASE#1)
        DD.WriteLine(Crypt(Replace(UNIT1.Checked, ",", ".")))

        'POSICAO 1(BASE#1)
        DD.WriteLine(Crypt(Replace(UNIT2.Checked, ",", ".")))

        'POSICAO 2(BASE#1 - 6*MBL+2*(MLC-6))
        For INT1 = 1 To COMBOIOS.Columns.Count - 1
            ' Writes column by column and skips column 0 and row 0. With 4 columns and 3 rows this
            ' gives 3 × 2 = 6 lines: columns 1 to 3 for rows 1 and 2.
            For INT2 = 1 To COMBOIOS.Rows.Count - 1
                DD.WriteLine(Crypt(Replace(COMBOIOS.Item(INT1, INT2).Value, ",", ".")))
            Next
        Next

        'POSICAO X(MLC+7) SECCOES#2 (MAXIMO 20 SECOES(13+11*(MAXIMO)))
        '  13+11*1=24
        'POSICAO X-1 BLOCO ULTIMA E ATUAL SECCAO FLEXURAL (Y+5) 13 A ULTIMO Y=0 <- COMECA
        'POSICAO X-2 BLOCO ULTIMA E ATUAL SECCAO FLEXURAL (Y+4) 12 A ULTIMO Y=1 <- COMECA
        'POSICAO X-3 BLOCO ULTIMA E ATUAL SECCAO FLEXURAL (Y+3) 11 A ULTIMO Y=0 <- TERMINA
        'POSICAO X-4 BLOCO ULTIMA E ATUAL SECCAO FLEXURAL (Y+2) 10 A ULTIMO Y=0 <- TERMINA
        'POSICAO X-5 BLOCO ULTIMA E ATUAL SECCAO FLEXURAL (Y+1) 9  A ULTIMO Y=1 <- COMECA
        'POSICAO X-6 ULTIMA SECCAO (Y) 8
        'POSICAO X-7 BASE#2 7

        DD.WriteLine(Crypt(Replace(LX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(NSX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(PIDMX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(PIAX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(PALX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(VMAXX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(VMINX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(IVAX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(EX1.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(IX1.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(MUCX1.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(AX1.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(ADX.Checked, ",", ".")))


        ' The same ADX value is written a second time while C_EXEMPLO is True. The flag goes back
        ' to False so that the later writes run with it off, as the method set it at the start.
        C_EXEMPLO = True
        DD.WriteLine(Crypt(Replace(ADX.Checked, ",", ".")))
        C_EXEMPLO = False

        DD.WriteLine(Crypt(Replace(AMX.Checked, ",", ".")))
        DD.WriteLine(Crypt(Replace(AAX.Checked, ",", ".")))


        '     SECCAO 1 ULTIMA E ATUAL E COMECA A EXIGIR(Y+6)
        'L+1+1
        ReDim A1T(0)
        ' Indices 1 to SBCOMB.Maximum are used and slot 0 stays empty. Slots that no checked item
        ' fills stay Nothing.
        ReDim A1T(SBCOMB.Maximum)
        ReDim A3T(0)
        ReDim A3T(SBCOMB.Maximum)
        NCOMB = 0
        ' Copies the text of each checked item, which has the form "n_name" as CHECKBOXESTEXT
        ' builds it.
        For Each A In LCX.CheckedItems
            NCOMB += 1
            A1T(NCOMB) = A.ToString
        Next

        ' Builds one "True"/"False" flag per index from 1 to SBCOMB.Maximum, whether or not an
        ' item is checked. For example, a checked item "3_X" makes A3T(3) "True". An empty slot
        ' splits to an empty first field, which never equals a number.
        For INT1 = 1 To SBCOMB.Maximum
            AUX1B = False

            For INT2 = 1 To UBound(A1T)
                A2T = Split(A1T(INT2), "_", , Microsoft.VisualBasic.CompareMethod.Text)
                If A2T(0) = CStr(INT1) Then
                    AUX1B = True
                    Exit For
                End If
            Next
            If AUX1B = True Then
                A3T(INT1) = "True"
            Else
                A3T(INT1) = "False"
            End If
        Next

        ' Always writes exactly SBCOMB.Maximum lines, so the file length depends on that maximum
        ' and not on how many items are checked.
        For INT1 = 1 To SBCOMB.Maximum
            DD.WriteLine(Crypt(A3T(INT1)))
        Next

        DD.WriteLine(Crypt(Replace(EX2.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(IX2.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(MUCX2.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(AX2.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(CAS1.Checked, ",", ".")))
        DD.WriteLine(Crypt(Replace(CAS2.Checked, ",", ".")))
        DD.WriteLine(Crypt(Replace(LINGUAPROG.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(NTRX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(ATRX.Text, ",", ".")))
        DD.WriteLine(Crypt(Replace(LNMV.Checked, ",", ".")))

        ' Writes only column 1 of CP, from row 1 onward.
        For INT1 = 1 To CP.Rows.Count - 1
            DD.WriteLine(Crypt(Replace(CP.Item(1, INT1).Value, ",", ".")))
        Next

        DD.WriteLine(Crypt(Replace(NMVX.Text, ",", ".")))

    End Sub

    ''' <summary>
    ''' Mirrors DESLIGA. Refresh repaints at once instead of waiting for the message loop.
    ''' </summary>
    Public Sub LIGA()

        Label14.Visible = False

        INICIO.Visible = True

        BOPEN.Enabled = True
        BSAVE.Enabled = True
        BSOBRE.Enabled = True
        LINGUAPROG.Enabled = True
        BSAIR.Enabled = True

        Refresh()

    End Sub

    Public Sub DESLIGA()

        Label14.Visible = True

        INICIO.Visible = False

        BOPEN.Enabled = False
        BSAVE.Enabled = False
        BSOBRE.Enabled = False
        LINGUAPROG.Enabled = False
        BSAIR.Enabled = False

        Refresh()

    End Sub

    ''' <summary>
    ''' Rebuilds LCX from COMBOIOS and keeps the check marks by index number. The old checked texts
    ''' are saved before Clear, because Clear also drops the check states.
    ''' </summary>
    Sub CHECKBOXESTEXT()

        ReDim A1T(0)
        ReDim A1T(SBCOMB.Maximum)
        NCOMB = 0

        For Each A In LCX.CheckedItems
            NCOMB += 1
            A1T(NCOMB) = A.ToString
        Next

        LCX.Items.Clear()

        For INT1 = 1 To SBCOMB.Maximum

            AUX1B = False

            For INT2 = 1 To UBound(A1T)
                A2T = Split(A1T(INT2), "_", , Microsoft.VisualBasic.CompareMethod.Text)
                If A2T(0) = CStr(INT1) Then
                    AUX1B = True
                    Exit For
                End If
            Next

            ' Index n reads row 2 at columns 3n−1 and 3n, so n=1 uses columns 2 and 3 and n=2 uses
            ' columns 5 and 6. A blank name, or a second cell that differs from TX(33), gives the
            ' placeholder "n_...".
            If IsNothing(COMBOIOS.Item((INT1 - 1) * 3 + 2, 2).Value) = True Or CStr(COMBOIOS.Item((INT1 - 1) * 3 + 3, 2).Value) <> TX(33) Then
                AUX1T = INT1 & "_..."
                LCX.Items.Add(AUX1T)
            Else
                AUX1T = INT1 & "_" + COMBOIOS.Item((INT1 - 1) * 3 + 2, 2).Value
                LCX.Items.Add(AUX1T)

                If AUX1B = True Then
                    ' Items are added in order after Clear, so index INT1−1 is the item just
                    ' added.
                    LCX.SetItemCheckState(INT1 - 1, CheckState.Checked)
                End If
            End If
        Next

        ' Any item whose text contains "_..." ends unchecked. The test works because Replace
        ' changes the string only when it finds that text.
        For INT1 = 1 To SBCOMB.Maximum
            AUX1T = LCX.Items.Item(INT1 - 1).ToString
            If Replace(AUX1T, "_...", "S") <> AUX1T Then
                LCX.SetItemCheckState(INT1 - 1, CheckState.Unchecked)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each of the seven suffixed files beside NOME_ACTUAL is deleted only when DIREC returns a
    ''' non-empty string for it. DeletePermanently skips the recycle bin, and OnlyErrorDialogs shows
    ''' a dialog only if an error occurs.
    ''' </summary>
    Public Sub DELETAR()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Then
            My.Computer.FileSystem.DeleteFile(NOME_ACTUAL & "d1", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If

        If DIREC(NOME_ACTUAL & "m1", 0) <> "" Then
            My.Computer.FileSystem.DeleteFile(NOME_ACTUAL & "m1", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If

        If DIREC(NOME_ACTUAL & "a1", 0) <> "" Then
            My.Computer.FileSystem.DeleteFile(NOME_ACTUAL & "a1", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If

        If DIREC(NOME_ACTUAL & "d2", 0) <> "" Then
            My.Computer.FileSystem.DeleteFile(NOME_ACTUAL & "d2", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If

        If DIREC(NOME_ACTUAL & "m2", 0) <> "" Then
            My.Computer.FileSystem.DeleteFile(NOME_ACTUAL & "m2", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If

        If DIREC(NOME_ACTUAL & "a2", 0) <> "" Then
            My.Computer.FileSystem.DeleteFile(NOME_ACTUAL & "a2", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If

        If DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            My.Computer.FileSystem.DeleteFile(NOME_ACTUAL & "t", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If

        ' The clearing calls must come before the START calls. The LIMPAR routines remove series
        ' "1", and Series.Add throws if a series with that name already exists.
        LIMPARGFILME()
        LIMPARGVY()
        LIMPARGXY()
        LIMPARGYT()

        STARTGFILME()

        STARTGYT()
        STARTGVY()
        STARTGXY()

        RESULTCLEAN()

        TFILMECLEAN()

        TYTCLEAN()
        TXYCLEAN()
        TVYCLEAN()

    End Sub

    ''' <summary>
    ''' Adds a column only when RVAC is past the last index. For example, with 5 columns (0 to 4),
    ''' RVAC 5 adds a column named "5", while RVAC 3 returns without change.
    ''' </summary>
    Public Sub RESULT_VER_ACRESCENTA_COLUNA(ByVal RVAC As Double)

        If RVAC <= RESULT.Columns.Count - 1 Then Exit Sub

        RESULT.Columns.Add(CInt(RVAC), "")
        ' NotSortable stops a header click from reordering the result rows. A FillWeight of 0.01
        ' keeps the column narrow when the grid uses fill sizing.
        RESULT.Columns(CInt(RVAC)).SortMode = DataGridViewColumnSortMode.NotSortable
        RESULT.Columns(CInt(RVAC)).Width = 65
        RESULT.Columns(CInt(RVAC)).FillWeight = 0.01

    End Sub

    ''' <summary>
    ''' Same rule as RESULT_VER_ACRESCENTA_COLUNA, applied to TFILME.
    ''' </summary>
    Public Sub TFILME_VER_ACRESCENTA_COLUNA(ByVal RVAC As Double)

        If RVAC <= TFILME.Columns.Count - 1 Then Exit Sub

        TFILME.Columns.Add(CInt(RVAC), "")
        TFILME.Columns(CInt(RVAC)).SortMode = DataGridViewColumnSortMode.NotSortable
        TFILME.Columns(CInt(RVAC)).Width = 65
        TFILME.Columns(CInt(RVAC)).FillWeight = 0.01

    End Sub

    ''' <summary>
    ''' Same rule as RESULT_VER_ACRESCENTA_COLUNA, applied to TYT.
    ''' </summary>
    Public Sub TYT_VER_ACRESCENTA_COLUNA(ByVal RVAC As Double)

        If RVAC <= TYT.Columns.Count - 1 Then Exit Sub

        TYT.Columns.Add(CInt(RVAC), "")
        TYT.Columns(CInt(RVAC)).SortMode = DataGridViewColumnSortMode.NotSortable
        TYT.Columns(CInt(RVAC)).Width = 65
        TYT.Columns(CInt(RVAC)).FillWeight = 0.01

    End Sub


    Public Sub LIMPARGYT()

        With GYT

            ' Removes series from the last index down, so each RemoveAt leaves the indices still
            ' to be removed unchanged.
            For INT1 = .Series.Count - 1 To 0 Step -1
                .Series.RemoveAt(INT1)
            Next

            ' Resets the axes to 0 to 10 on X and −1 to 1 on Y, the range that STARTGYT's flat
            ' line fills.
            .ChartAreas("ChartArea1").AxisX.Minimum = 0
            .ChartAreas("ChartArea1").AxisX.Maximum = 10
            .ChartAreas("ChartArea1").AxisY.Minimum = -1
            .ChartAreas("ChartArea1").AxisY.Maximum = 1
            .ChartAreas("ChartArea1").AxisY.Title = ""
            .ChartAreas("ChartArea1").AxisX.Title = "t"
            .Titles(0).Text = ""
            .Legends(0).Enabled = False
        End With

    End Sub

    ''' <summary>
    ''' Unlike the other LIMPAR routines, this one keeps GFILME's series, because STARTGFILME reuses
    ''' series "A" instead of adding a new one.
    ''' </summary>
    Public Sub LIMPARGFILME()

        With GFILME

            .ChartAreas("ChartArea1").AxisX.Minimum = 0
            .ChartAreas("ChartArea1").AxisX.Maximum = LX.Value / FCL()
            ' The Y range is ± (X range / 500) rounded to 2 places. If LX.Value / FCL() is 20, Y
            ' runs from −0.04 to 0.04.
            .ChartAreas("ChartArea1").AxisY.Minimum = -(Math.Round((LX.Value / FCL()) / 500, 2))
            .ChartAreas("ChartArea1").AxisY.Maximum = (Math.Round((LX.Value / FCL()) / 500, 2))
            .ChartAreas("ChartArea1").AxisY.Title = ""
            .ChartAreas("ChartArea1").AxisX.Title = "X"
            .Titles(0).Text = ""

        End With

    End Sub


    Public Sub LIMPARGVY()

        With GVY

            For INT1 = .Series.Count - 1 To 0 Step -1
                .Series.RemoveAt(INT1)
            Next

            .ChartAreas("ChartArea1").AxisX.Minimum = 0
            .ChartAreas("ChartArea1").AxisX.Maximum = 10
            .ChartAreas("ChartArea1").AxisY.Minimum = -1
            .ChartAreas("ChartArea1").AxisY.Maximum = 1
            .ChartAreas("ChartArea1").AxisY.Title = ""
            .ChartAreas("ChartArea1").AxisX.Title = "V"
            .Titles(0).Text = ""
            .Legends(0).Enabled = False

        End With

    End Sub

    Public Sub LIMPARGXY()

        With GXY

            For INT1 = .Series.Count - 1 To 0 Step -1
                .Series.RemoveAt(INT1)
            Next

            .ChartAreas("ChartArea1").AxisX.Minimum = 0
            .ChartAreas("ChartArea1").AxisX.Maximum = 10
            .ChartAreas("ChartArea1").AxisY.Minimum = -1
            .ChartAreas("ChartArea1").AxisY.Maximum = 1
            .ChartAreas("ChartArea1").AxisY.Title = ""
            .ChartAreas("ChartArea1").AxisX.Title = "X"
            .Titles(0).Text = ""
            .Legends(0).Enabled = False

        End With

    End Sub

    ''' <summary>
    ''' Draws a flat line from (0,0) to (10,0) across the range that LIMPARGXY set. It must run
    ''' after LIMPARGXY has removed series "1".
    ''' </summary>
    Public Sub STARTGXY()

        With GXY

            .Series.Add("1")
            .Series.Item("1").Points.Clear()
            .Series.Item("1").Points.AddXY(0, 0)
            .Series.Item("1").Points.AddXY(10, 0)

        End With

    End Sub

    Public Sub STARTGVY()

        With GVY

            .Series.Add("1")
            .Series.Item("1").Points.Clear()
            .Series.Item("1").Points.AddXY(0, 0)
            .Series.Item("1").Points.AddXY(10, 0)

        End With

    End Sub

    ''' <summary>
    ''' Needs series "A" to exist already, because nothing here adds it. The line spans the same X
    ''' range that LIMPARGFILME sets.
    ''' </summary>
    Public Sub STARTGFILME()

        With GFILME

            .Series.Item("A").Points.Clear()
            .Series("A").Points.AddXY(0, 0)
            .Series("A").Points.AddXY(LX.Value / FCL(), 0)

        End With

    End Sub

    Public Sub STARTGYT()

        With GYT

            .Series.Add("1")
            .Series.Item("1").Points.Clear()
            .Series.Item("1").Points.AddXY(0, 0)
            .Series.Item("1").Points.AddXY(10, 0)

        End With

    End Sub

End Class
