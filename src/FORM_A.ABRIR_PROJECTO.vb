' Lets the user pick a .radyss project file, and loads a project from an open reader into the
' form's grids and input controls. Abrir_Ficheiro only chooses the path: it stores it in FILEAUX
' and NOME_ACTUAL and updates the title and start folder, but reads nothing. OPENRAD reads one
' line per value in a fixed order, passing each through Crypt and then OPENVIRGULA, so that order
' must match the order in which the file was written. After loading, it derives ranges for the
' linked controls and resets the charts and tables. VIRGULARTABELAS rewrites numeric cells in
' COMBOIOS and CP to use the decimal separator that VIRGULA selects.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports System.Threading.Thread
Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

#Region "VARIAVEIS"

    Public Sub Abrir_Ficheiro()

        ' FILEAUX is cleared first so that a cancelled or rejected choice leaves it empty for the
        ' caller to test.
        FILEAUX = ""

        dlgopen.DefaultExt = "radyss"

        dlgopen.InitialDirectory = DIRACTUAL
        dlgopen.FileName = ""

        dlgopen.Filter = TX(09) + " (*.radyss)|*.radyss"
        dlgopen.FilterIndex = 0

        dlgopen.CheckFileExists = True

        Dim A As System.IO.FileInfo


        If dlgopen.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If dlgopen.FileName = "" Then Exit Sub

        ' Option Compare Text makes this comparison case-insensitive, so a name ending in
        ' ".RADYSS" is also accepted.
        If RIGHTF(dlgopen.FileName, Len(".radyss")) <> ".radyss" Then Exit Sub

        FILEAUX = dlgopen.FileName

        NOME_ACTUAL = FILEAUX
        Me.Text = TITULAR(NOME_ACTUAL)
        A = My.Computer.FileSystem.GetFileInfo(NOME_ACTUAL)
        AUX1t = A.Directory.FullName + DS
        ' When DIREC returns empty for the folder, DIRACTUAL is cleared, and the next dialog opens
        ' with an empty InitialDirectory.
        If DIREC(AUX1t, 1) = "" Then
            DIRACTUAL = ""
        Else
            DIRACTUAL = AUX1t
        End If

    End Sub


    ''' <summary>
    ''' Goes over every cell except row 0 and column 0, and also skips rows 3 and 5 of COMBOIOS. A
    ''' separator is swapped only if ENumerico accepts the result. For example, when VIRGULA is
    ''' True, "1.5" becomes "1,5" and "abc" is left alone.
    ''' </summary>
    Public Sub VIRGULARTABELAS()

        Dim TT As Boolean = VIRGULA()
        Dim Aux As String
        Dim X As Integer
        Dim Y As Integer

        With COMBOIOS
            For Y = 1 To .Rows.Count - 1
                If Y <> 3 And Y <> 5 Then
                    For X = 1 To .Columns.Count - 1
                        Aux = .Item(X, Y).Value
                        If TT = True Then
                            If ENumerico(Replace(Aux, ".", ",")) = True Then .Item(X, Y).Value = Replace(Aux, ".", ",")
                        Else
                            If ENumerico(Replace(Aux, ",", ".")) = True Then .Item(X, Y).Value = Replace(Aux, ",", ".")
                        End If
                        ' Empty strings are turned into Nothing so that blank cells are stored the
                        ' same way as untouched ones.
                        If .Item(X, Y).Value = "" Then .Item(X, Y).Value = Nothing
                    Next
                End If
            Next
        End With

        With CP
            For Y = 1 To .Rows.Count - 1
                For X = 1 To .Columns.Count - 1
                    Aux = .Item(X, Y).Value
                    If TT = True Then
                        If ENumerico(Replace(Aux, ".", ",")) = True Then .Item(X, Y).Value = Replace(Aux, ".", ",")
                    Else
                        If ENumerico(Replace(Aux, ",", ".")) = True Then .Item(X, Y).Value = Replace(Aux, ",", ".")
                    End If
                    If .Item(X, Y).Value = "" Then .Item(X, Y).Value = Nothing
                Next
            Next
        End With


    End Sub

#End Region

    Public Sub OPENRAD(ByVal DD As StreamReader)
        ' Any statement that raises an error is skipped, so a short or malformed file leaves the
        ' remaining controls with their previous values instead of aborting the load.
        On Error Resume Next

        C_EXEMPLO = False
        GRAVA = False
        LOCA.Checked = True
        COMBOIOS.ReadOnly = True

        ' 4 / 6 = 0.6667, rounded to three decimals, gives 0.667.
        CONTADOR = Math.Round(4 / Len("Radyss"), 3)

        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        ' The text is converted to Boolean on assignment. Text that cannot be converted raises an
        ' error, which is skipped, leaving the check box unchanged.
        If AUX1t <> "" Then UNIT1.Checked = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then UNIT2.Checked = AUX1t

        ' The outer loop runs over columns, so the grid is read column by column, starting at row
        ' and column 1.
        For INT1 = 1 To COMBOIOS.Columns.Count - 1
            For INT2 = 1 To COMBOIOS.Rows.Count - 1
                AUX1t = DD.ReadLine
                COMBOIOS.Item(INT1, INT2).Value = OPENVIRGULA(Crypt(AUX1t))
            Next
        Next

        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then LX.Text = AUX1t

        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then NSX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then PIDMX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then PIAX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then PALX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then VMAXX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then VMINX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then IVAX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then EX1.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then IX1.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then MUCX1.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then AX1.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then ADX.Checked = AUX1t

        C_EXEMPLO = True
        ' This line is read to keep the following fields aligned. Crypt runs here with C_EXEMPLO
        ' set to True, and its result is overwritten by the next read.
        AUX1t = DD.ReadLine : AUX1t = Crypt(AUX1t)
        C_EXEMPLO = False

        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then AMX.Checked = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then AAX.Checked = AUX1t

        ' One line per LCX item, up to SBCOMB.Maximum. Only the exact text "True" checks an item;
        ' any other text unchecks it.
        For INT1 = 1 To SBCOMB.Maximum
            AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
            If AUX1t = "True" Then LCX.SetItemCheckState(INT1 - 1, CheckState.Checked) Else LCX.SetItemCheckState(INT1 - 1, CheckState.Unchecked)
        Next

        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then EX2.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then IX2.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then MUCX2.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then AX2.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then CAS1.Checked = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then CAS2.Checked = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        ' Any name not in this list, including an empty one, falls back to English before the
        ' language is applied to the controls.
        If AUX1t <> "English" And AUX1t <> "Espanol" And AUX1t <> "Français" And _
            AUX1t <> "Italiano" And AUX1t <> "Português" And AUX1t <> "Português (Brasil)" And _
            AUX1t <> "Deutsche" Then AUX1t = "English"
        LINGUAf = AUX1t
        If LINGUAf = "" Then LINGUAf = "English"
        LINGUAi = LINGUAf
        LINGUAPROG.Text = CHECKLINGUA(LINGUAf)
        LINGUA()
        LINGUACONTROLOS()
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then NTRX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then ATRX.Text = AUX1t
        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then LNMV.Checked = AUX1t


        ' Only column 1 of CP is stored in the file, one line per row from row 1.
        For INT1 = 1 To CP.Rows.Count - 1
            AUX1t = DD.ReadLine : CP.Item(1, INT1).Value = OPENVIRGULA(Crypt(AUX1t))
        Next

        AUX1t = DD.ReadLine : AUX1t = OPENVIRGULA(Crypt(AUX1t))
        If AUX1t <> "" Then NMVX.Text = AUX1t

        ' Normal error handling is restored here, so failures in the derivations below are raised
        ' rather than skipped.
        On Error GoTo 0

        NADAR(COMBOIOS, 1, SBCOMB.Maximum)
        NADAR(CP, 1, 1)

        ' Each Maximum is raised before Value is assigned, so the copied value from VMAXX stays
        ' within the control's range.
        VMAXX2.Maximum = VMAXX.Value : VMAXX3.Maximum = VMAXX.Value : VMAXX4.Maximum = VMAXX.Value : VMAXX5.Maximum = VMAXX.Value : VMAXX6.Maximum = VMAXX.Value
        VMINX2.Maximum = VMAXX.Value : VMINX4.Maximum = VMAXX.Value : VMINX5.Maximum = VMAXX.Value : VMINX6.Maximum = VMAXX.Value

        VMAXX2.Value = VMAXX.Value : VMAXX3.Value = VMAXX.Value : VMAXX4.Value = VMAXX.Value : VMAXX5.Value = VMAXX.Value : VMAXX6.Value = VMAXX.Value

        VMAXX2.Minimum = VMINX.Value : VMAXX3.Minimum = VMINX.Value : VMAXX4.Minimum = VMINX.Value : VMAXX5.Minimum = VMINX.Value : VMAXX6.Minimum = VMINX.Value
        VMINX2.Minimum = VMINX.Value : VMINX4.Minimum = VMINX.Value : VMINX5.Minimum = VMINX.Value : VMINX6.Minimum = VMINX.Value

        VMINX2.Value = VMINX.Value : VMINX4.Value = VMINX.Value : VMINX5.Value = VMINX.Value : VMINX6.Value = VMINX.Value

        VMAXX.Increment = IVAX.Value : VMAXX2.Increment = IVAX.Value : VMAXX3.Increment = IVAX.Value : VMAXX4.Increment = IVAX.Value : VMAXX5.Increment = IVAX.Value : VMAXX6.Increment = IVAX.Value
        VMINX2.Increment = IVAX.Value : VMINX4.Increment = IVAX.Value : VMINX5.Increment = IVAX.Value : VMINX6.Increment = IVAX.Value

        IVAX2.Minimum = IVAX.Value : IVAX4.Minimum = IVAX.Value : IVAX5.Minimum = IVAX.Value : IVAX6.Minimum = IVAX.Value
        ' The linked step controls span from IVAX up to five times IVAX. For example, an IVAX of
        ' 0.5 gives a range of 0.5 to 2.5.
        IVAX2.Maximum = 5 * IVAX.Value : IVAX4.Maximum = 5 * IVAX.Value : IVAX5.Maximum = 5 * IVAX.Value : IVAX6.Maximum = 5 * IVAX.Value
        IVAX2.Value = IVAX.Value : IVAX4.Value = IVAX.Value : IVAX5.Value = IVAX.Value : IVAX6.Value = IVAX.Value
        IVAX2.Increment = IVAX.Value : IVAX4.Increment = IVAX.Value : IVAX5.Increment = IVAX.Value : IVAX6.Increment = IVAX.Value

        ' The extra 0.01 makes halves round upward despite Math.Round's round-half-to-even
        ' default. For example, NSX = 5 gives 2.51, which rounds to 3 instead of 2, and NSX = 6
        ' gives 3.01, which rounds to 3.
        NSX4.Maximum = NSX.Value : NSX4.Value = Math.Round(NSX.Value / 2 + 0.01, 0)
        NSX6.Maximum = NSX.Value : NSX6.Value = Math.Round(NSX.Value / 2 + 0.01, 0)

        INICIO.SelectedIndex = 0

        ' The charts are cleared before being started again, and then the result tables are
        ' emptied, so nothing from the previous project remains on display.
        Call LIMPARGYT()
        Call LIMPARGFILME()
        Call LIMPARGVY()
        Call LIMPARGXY()

        Call STARTGFILME()
        Call STARTGYT()
        Call STARTGVY()
        Call STARTGXY()

        Call RESULTCLEAN()
        Call TFILMECLEAN()
        Call TYTCLEAN()
        Call TXYCLEAN()
        Call TVYCLEAN()

    End Sub

End Class
