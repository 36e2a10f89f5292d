' Handles the calculate button and the editing of the COMBOIOS grid on this form. The calculation
' path validates the model and asks for confirmation, makes sure a file name exists, and writes
' the sidecar "t" file and the main file. It then runs CALCULAR once per checked case and reports
' the elapsed time. The grid handlers share state in a fixed order: CellEnter stores the cell's
' original value in CELULAA and its locked flag in CELULAALK, then KeyPress filters typing, and
' CellEndEdit cleans the value, restoring CELULAA when it is rejected. Option Compare Text makes
' every string comparison here case-insensitive, including the marker-row tests in CellEndEdit.
Option Compare Text

Imports System.IO

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub BCALCULATE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCALCULATE.Click
        VERIFICAR_SEPARADORES(True)
        Dim OUTPUTX As StreamWriter
        Dim OUTPUTZ As StreamWriter
        Dim file0 As FileStream
        Dim filez As FileStream
        Dim FORM_D1 As FORM_D
        ' When CHECK_PARKOU returns False, the title is rebuilt from the current file name, or
        ' from the product name when no file is open yet.
        If CHECK_PARKOU() = False Then
            If NOME_ACTUAL <> "" Then
                Me.Text = TITULAR(NOME_ACTUAL)
            Else
                Me.Text = "Radyss" + TIPOFUNCIONAMENTO
            End If
        End If
        If True Then
            ' This check runs before any prompt, so a failed TESTAR_VEXEMPLO(True) test stops with
            ' message TX(64) without touching files.
            If PARKOU = False And TESTAR_VEXEMPLO(True) = False Then
                MessageBox.Show(TX(64), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        If PARKOU Or (AVISAR = False And PARKOU = False) Or TESTAR_VEXEMPLO(True) Then
            ' A No answer cancels before the cursor changes or any file is written.
            If MessageBox.Show(BCALCULATE.Text + "." + Constants.vbLf + Constants.vbLf + TX(1), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        GC.Collect()
        Cursor.Current = Cursors.WaitCursor
        VIRGULARTABELAS()
        VERIFICARCOMBOIO()
        If VERIFICARE(True) Then
            If TESTAR_VEXEMPLO(True) = False Then
                ' A model with no existing file is saved first through Gravar_Ficheiro, and
                ' FILEAUX then becomes the working name; example models skip this step.
                If DIREC(NOME_ACTUAL, 0) = "" Then
                    Gravar_Ficheiro()
                    NOME_ACTUAL = FILEAUX
                End If
            End If
            ' If NOME_ACTUAL is still empty, only the error is shown and the method falls through
            ' to restore the cursor.
            If NOME_ACTUAL = "" Then
                MessageBox.Show(TX(14), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                If DIREC(NOME_ACTUAL + "t", 0) <> "" Then
                    My.Computer.FileSystem.DeleteFile(NOME_ACTUAL + "t", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                End If
                ' The "t" file holds the zero-based indices of the checked LCX items, one per
                ' line. For example, checking items 0 and 2 writes "0" and "2".
                filez = New FileStream(NOME_ACTUAL + "t", FileMode.Create, FileAccess.Write)
                OUTPUTZ = New StreamWriter(filez, System.Text.Encoding.Default)
                OUTPUTZ.BaseStream.Seek(0, SeekOrigin.Begin)
                For INT1 = 0 To LCX.Items.Count - 1
                    If LCX.GetItemChecked(INT1) Then
                        OUTPUTZ.WriteLine(INT1)
                    End If
                Next
                OUTPUTZ.Close()
                ' Graph and result tables are cleared and restarted before the model is saved, so
                ' the saved file and the new run start from empty results.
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
                LOCA.Checked = True
                ' FileMode.Create truncates any previous content; closing the writer also closes
                ' the underlying FileStream.
                file0 = New FileStream(NOME_ACTUAL, FileMode.Create, FileAccess.Write)
                OUTPUTX = New StreamWriter(file0, System.Text.Encoding.Default)
                OUTPUTX.BaseStream.Seek(0, SeekOrigin.Begin)
                SAVERAD(OUTPUTX)
                OUTPUTX.Close()
                ' For an example model the warning is informational only, and execution continues
                ' to the FREEZAR gate.
                If TESTAR_VEXEMPLO(True) Then
                    MessageBox.Show(TX(11) + Constants.vbLf + Constants.vbLf + TX(28), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    If AVISAR And PARKOU = False Then
                        ' MBOX is preset before FORM_D opens, and a value of 7 after the dialog
                        ' closes cancels the run, skipping the final GC.Collect.
                        MBOX = 6
                        FORM_D1 = New FORM_D
                        FORM_D1.ShowDialog()
                        If MBOX = 7 Then
                            Cursor.Current = Cursors.Arrow
                            Exit Sub
                        End If
                    End If
                End If
                If FREEZAR(1, CONTARE) Then
                    Me.Text = TITULAR(NOME_ACTUAL)
                    ' CONTOU is zeroed before the cases run because PAGAR later reads it. CERRADOS
                    ' collects text to report, and DATA1 marks the start time.
                    CONTOU = 0
                    DESLIGA()
                    CERRADOS = ""
                    DATA1 = Now
                    ' Both cases can run in one click, one after the other; CAS must be set before
                    ' each CALCULAR call.
                    If CAS1.Checked Then
                        CAS = "1"
                        CALCULAR()
                    End If
                    If CAS2.Checked Then
                        CAS = "2"
                        CALCULAR()
                    End If
                    ' When PAGAR fails, the d, m and a output pairs of the checked result types
                    ' are deleted, and the End statement then terminates the whole application.
                    If PAGAR(1, CONTOU) = False Then
                        If ADX.Checked = True Then
                            If DIREC(NOME_ACTUAL + "d1", 0) <> "" Then
                                My.Computer.FileSystem.DeleteFile(NOME_ACTUAL + "d1", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                            End If
                            If DIREC(NOME_ACTUAL + "d2", 0) <> "" Then
                                My.Computer.FileSystem.DeleteFile(NOME_ACTUAL + "d2", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                            End If
                        End If
                        If AMX.Checked = True Then
                            If DIREC(NOME_ACTUAL + "m1", 0) <> "" Then
                                My.Computer.FileSystem.DeleteFile(NOME_ACTUAL + "m1", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                            End If
                            If DIREC(NOME_ACTUAL + "m2", 0) <> "" Then
                                My.Computer.FileSystem.DeleteFile(NOME_ACTUAL + "m2", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                            End If
                        End If
                        If AAX.Checked = True Then
                            If DIREC(NOME_ACTUAL + "a1", 0) <> "" Then
                                My.Computer.FileSystem.DeleteFile(NOME_ACTUAL + "a1", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                            End If
                            If DIREC(NOME_ACTUAL + "a2", 0) <> "" Then
                                My.Computer.FileSystem.DeleteFile(NOME_ACTUAL + "a2", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                            End If
                        End If
                        End
                    Else
                        Me.Text = TITULAR(NOME_ACTUAL)
                    End If
                    LIGA()
                    If CERRADOS <> "" Then
                        ' The Days, Hours and Minutes components of the TimeSpan are shown, not
                        ' totals. A run of 1 day, 2 hours and 5 minutes shows 1, 2 and 5.
                        MessageBox.Show(TX(12) & " " & CERRADOS & Constants.vbLf & Constants.vbLf & TX(48) & Math.Round((Now - DATA1).Days, 0) & TX(49) & Math.Round((Now - DATA1).Hours, 0) & TX(50) & Math.Round((Now - DATA1).Minutes, 0) & TX(51), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(TX(48) & Math.Round((Now - DATA1).Days, 0) & TX(49) & Math.Round((Now - DATA1).Hours, 0) & TX(50) & Math.Round((Now - DATA1).Minutes, 0) & TX(51), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    Me.Text = TITULAR(NOME_ACTUAL)
                End If
            End If
        End If
        Cursor.Current = Cursors.Arrow
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Records the state of the entered cell for the later KeyPress and CellEndEdit handlers; it
    ''' does nothing while a file is opening or the grid is read-only.
    ''' </summary>
    Private Sub COMBOIOS_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles COMBOIOS.CellEnter
        If ESTA_ABRIR Or COMBOIOS.ReadOnly Then
            Exit Sub
        End If
        FALSEAR_VEXEMPLO()
        CORBLACK()
        With COMBOIOS
            ' A cell painted with the Control system colour counts as locked, and CELULAALK then
            ' blocks typing and forces the old value back on end edit.
            If .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Style.BackColor = Color.FromKnownColor(KnownColor.Control) Then
                CELULAALK = True
            Else
                CELULAALK = False
            End If
            CELULAA = (.Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value)
            ' Empty text is stored as Nothing so later numeric tests and restores treat a blank
            ' cell the same way every time.
            If CELULAA = "" Then
                CELULAA = Nothing
            End If
        End With
    End Sub

    Private Sub COMBOIOS_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles COMBOIOS.EditingControlShowing
        If ESTA_ABRIR Or COMBOIOS.ReadOnly Then
            Exit Sub
        End If
        Dim aControl As TextBox = e.Control
        ' The grid can reuse its editing TextBox, so removing the handler first keeps KeyPress
        ' attached only once.
        RemoveHandler aControl.KeyPress, AddressOf COMBOIOSX_KeyPress
        AddHandler aControl.KeyPress, AddressOf COMBOIOSX_KeyPress
    End Sub

    ''' <summary>
    ''' Filters keystrokes. Locked cells and "_" are always refused, row 4 refuses decimal
    ''' separators, and backspace always passes. In rows 4 and below only digits and separators are
    ''' allowed. For example, "a" is refused in row 5 but accepted in row 2.
    ''' </summary>
    Private Sub COMBOIOSX_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles COMBOIOS.KeyPress
        If ESTA_ABRIR Or COMBOIOS.ReadOnly Then
            Exit Sub
        End If
        FALSEAR_VEXEMPLO()
        CORBLACK()
        With COMBOIOS
            AUX1B = True
            If CELULAALK = True Or e.KeyChar = "_" Then
                e.Handled = True
            Else
                If .CurrentCell.RowIndex = 4 And (e.KeyChar = "," Or e.KeyChar = ".") Then
                    e.Handled = True
                    Exit Sub
                End If
                If e.KeyChar = Chr(8) Then
                Else
                    ' The typed separator is swapped for the one VIRGULA() selects, so "." becomes
                    ' "," when it returns True, and the converted character is then accepted.
                    If VIRGULA() Then
                        If e.KeyChar = "." Then
                            e.KeyChar = ","
                        End If
                    Else
                        If e.KeyChar = "," Then
                            e.KeyChar = "."
                        End If
                    End If
                    If .CurrentRow.Index >= 4 Then
                        If e.KeyChar <> "0" And e.KeyChar <> "1" And e.KeyChar <> "2" And e.KeyChar <> "3" And e.KeyChar <> "4" And e.KeyChar <> "5" And e.KeyChar <> "6" And e.KeyChar <> "7" And e.KeyChar <> "8" And e.KeyChar <> "9" And e.KeyChar <> "," And e.KeyChar <> "." Then
                            AUX1B = False
                        End If
                    End If
                End If
                If AUX1B Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Cleans and validates the edited value; any rejection restores CELULAA, the value saved by
    ''' CellEnter.
    ''' </summary>
    Private Sub COMBOIOS_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles COMBOIOS.CellEndEdit
        If ESTA_ABRIR Or COMBOIOS.ReadOnly Then
            Exit Sub
        End If
        With COMBOIOS
            NADAR(COMBOIOS, SBCOMB.Value, SBCOMB.Value)
            ' In a column whose row 5 holds the TX(22) marker, an empty left neighbour is filled
            ' from the cell above it, but only when that source and the new value are both
            ' numeric.
            If CStr(.Item(.CurrentCell.ColumnIndex, 5).Value) = TEXTU(TX(22)) Then
                If .CurrentRow.Index > 0 AndAlso IsNothing(.Item(.CurrentCell.ColumnIndex - 1, .CurrentRow.Index).Value) AndAlso ENumerico(.Item(.CurrentCell.ColumnIndex - 1, .CurrentRow.Index - 1).Value) And ENumerico(.Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value) Then
                    .Item(.CurrentCell.ColumnIndex - 1, .CurrentRow.Index).Value = .Item(.CurrentCell.ColumnIndex - 1, .CurrentRow.Index - 1).Value
                End If
            End If
            ' A locked cell gets its original value back and leaves early, so GRAFCOMBOIO is not
            ' called for it.
            If CELULAALK Then
                .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = CELULAA
                VERIFICARCOMBOIO()
                CHECKBOXESTEXT()
                Exit Sub
            End If
            AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            ' A trailing separator is dropped, so "12." becomes "12".
            If RIGHTF(AUX1T, 1) = "." Or RIGHTF(AUX1T, 1) = "," Then
                .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = LEFTF(AUX1T, Len(AUX1T) - 1)
            End If
            ' Each pass removes one leading zero only when a digit follows it, so "007" becomes
            ' "7" and "0,5" stays unchanged; ten passes bound the stripping.
            For INT1 = 1 To 10
                AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
                If Len(AUX1T) > 1 And LEFTF(AUX1T, 1) = "0" And ENumerico(Mid(AUX1T, 2, 1)) Then
                    .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = RIGHTF(AUX1T, Len(AUX1T) - 1)
                End If
            Next
            If .CurrentRow.Index >= 4 Then
                AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
                If AUX1T = "" Then
                    AUX1T = Nothing
                End If
                ' A non-numeric original is replaced by Nothing, so rejecting bad input in a data
                ' row blanks the cell instead of restoring text.
                If ENumerico(CELULAA) = False Then
                    CELULAA = Nothing
                End If
                If ENumerico(AUX1T) = False And IsNothing(AUX1T) = False Then
                    .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = CELULAA
                End If
                ' For rows 6 and below, a TX(21) column keeps the value only if the cell to its
                ' right is filled. A TX(22) column needs the cell above filled; otherwise it
                ' reverts and clears the left neighbour.
                If .CurrentRow.Index >= 6 Then
                    If CStr(.Item(.CurrentCell.ColumnIndex, 5).Value) = TEXTU(TX(21)) Then
                        If IsNothing(.Item(.CurrentCell.ColumnIndex + 1, .CurrentRow.Index).Value) Then
                            .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = CELULAA
                        End If
                    End If
                    If CStr(.Item(.CurrentCell.ColumnIndex, 5).Value) = TEXTU(TX(22)) Then
                        If IsNothing(.Item(.CurrentCell.ColumnIndex, .CurrentRow.Index - 1).Value) Then
                            .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = CELULAA
                            .Item(.CurrentCell.ColumnIndex - 1, .CurrentRow.Index).Value = Nothing
                        End If
                    End If
                End If
            End If
            AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            ' A leading separator gets a zero in front, so ",5" becomes "0,5".
            If ENumerico(AUX1T) And (LEFTF(AUX1T, 1) = "," Or LEFTF(AUX1T, 1) = ".") Then
                .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = "0" + AUX1T
            End If
            If .CurrentRow.Index = 4 Then
                ' Row 4 values must stay ordered across a column pair. Under TX(18) in row 3 the
                ' value may not exceed the next column's, and under TX(19) it may not be below the
                ' previous column's. For example, 10 against a next value of 8 reverts.
                If (CStr(.Item(.CurrentCell.ColumnIndex, 3).Value) = TEXTU(TX(18))) And ENumerico(.Item(.CurrentCell.ColumnIndex, 4).Value) And ENumerico(.Item(.CurrentCell.ColumnIndex + 1, 4).Value) Then
                    If CDbl(.Item(.CurrentCell.ColumnIndex, 4).Value) > CDbl(.Item(.CurrentCell.ColumnIndex + 1, 4).Value) Then
                        .Item(.CurrentCell.ColumnIndex, 4).Value = CELULAA
                    End If
                Else
                    If (CStr(.Item(.CurrentCell.ColumnIndex, 3).Value) = TEXTU(TX(19))) And ENumerico(.Item(.CurrentCell.ColumnIndex - 1, 4).Value) And ENumerico(.Item(.CurrentCell.ColumnIndex, 4).Value) Then
                        If CDbl(.Item(.CurrentCell.ColumnIndex, 4).Value) < CDbl(.Item(.CurrentCell.ColumnIndex - 1, 4).Value) Then
                            .Item(.CurrentCell.ColumnIndex, 4).Value = CELULAA
                        End If
                    End If
                End If
            End If
        End With
        ' After any accepted edit the grid is rechecked, the checkbox captions are refreshed, and
        ' the graph is redrawn.
        VERIFICARCOMBOIO()
        CHECKBOXESTEXT()
        GRAFCOMBOIO()
    End Sub

End Class
