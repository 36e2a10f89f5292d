' Event handlers on the main form that validate numeric entries in the COMBOIOS and CP grids, show
' one three-column block of COMBOIOS at a time, and react to changes of language and of LX.
' Several flags are shared across handlers: ESTA_ABRIR mutes handlers while data is loading,
' CELULAA keeps a cell's value from when it was entered so bad input can be put back, and
' CELULAALK marks a locked cell. Before any change that alters stored results, the DIREC checks
' look for saved entries under NOME_ACTUAL, and DELETAR clears them. Option Compare Text makes
' every string comparison here case-insensitive.
Option Compare Text
Imports System.Math, System.Array, System.Windows.Forms.DataVisualization.Charting, System.Runtime.InteropServices, My
Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub COMBOIOS_RowLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles COMBOIOS.RowLeave
        ' Handlers are skipped while loading, on a locked cell or when the grid is read-only, so
        ' values set in code are never cleaned up here.
        If ESTA_ABRIR Or CELULAALK Or COMBOIOS.ReadOnly = True Then Exit Sub
        With COMBOIOS
            AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            ' A trailing decimal separator is dropped, so "12." becomes "12".
            If RIGHTF(AUX1T, 1) = "." Or RIGHTF(AUX1T, 1) = "," Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = LEFTF(AUX1T, Len(AUX1T) - 1)
            ' Each pass removes one leading zero that is followed by a digit, so "007" becomes "7"
            ' after two passes; the ten-pass limit leaves longer runs of zeros partly in place.
            For INT1 = 1 To 10
                AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
                If Len(AUX1T) > 1 And LEFTF(AUX1T, 1) = "0" And ENumerico(Mid(AUX1T, 2, 1)) = True Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = RIGHTF(AUX1T, Len(AUX1T) - 1)
            Next
            ' From row 4 down, non-numeric text reverts to the remembered value, and that value is
            ' blanked first if it is not numeric itself; empty cells are accepted.
            If .CurrentRow.Index >= 4 Then
                AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
                If AUX1T = "" Then AUX1T = Nothing
                If ENumerico(CELULAA) = False Then CELULAA = Nothing
                If ENumerico(AUX1T) = False And IsNothing(AUX1T) = False Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = CELULAA
            End If
            AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            ' A value that starts with a separator gets a leading zero, so ",5" becomes "0,5".
            If ENumerico(AUX1T) = True And (LEFTF(AUX1T, 1) = "," Or LEFTF(AUX1T, 1) = ".") Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = "0" & AUX1T
            AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            ' On row 4, when row 3 of the column holds the TX(18) caption, the value may not
            ' exceed the row-4 value in the next column; with 10 against 5 it reverts to CELULAA.
            If (.CurrentRow.Index = 4 And CStr(.Item(.CurrentCell.ColumnIndex, 3).Value) = TEXTU(TX(18)) And ENumerico(.Item(.CurrentCell.ColumnIndex, 4).Value) = True And ENumerico(.Item(.CurrentCell.ColumnIndex + 1, 4).Value) = True) Then If CDbl(.Item(.CurrentCell.ColumnIndex, 4).Value) > CDbl(.Item(.CurrentCell.ColumnIndex + 1, 4).Value) Then .Item(.CurrentCell.ColumnIndex, 4).Value = CELULAA
            ' The TX(19) column is the mirror case: its row-4 value must be at least the value in
            ' the column to its left, or it reverts.
            If (.CurrentRow.Index = 4 And CStr(.Item(.CurrentCell.ColumnIndex, 3).Value) = TEXTU(TX(19)) And ENumerico(.Item(.CurrentCell.ColumnIndex - 1, 4).Value) = True And ENumerico(.Item(.CurrentCell.ColumnIndex, 4).Value) = True) Then If CDbl(.Item(.CurrentCell.ColumnIndex, 4).Value) >= CDbl(.Item(.CurrentCell.ColumnIndex - 1, 4).Value) = False Then .Item(.CurrentCell.ColumnIndex, 4).Value = CELULAA
        End With
    End Sub

    Private Sub COMBOIOS_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles COMBOIOS.RowEnter
        If ESTA_ABRIR Or COMBOIOS.ReadOnly = True Then Exit Sub
        With COMBOIOS
            ' The visible block's value column is (SBCOMB.Value-1)*3+3 and its companion is one
            ' column to the left; index 0 of A1 and AA1 stays unused, so entries start at 1.
            ReDim AA1(2, 0)
            ReDim A1(0)
            AUX1B = False
            For INT1 = 6 To .Rows.Count - 1
                If ENumerico(.Item((SBCOMB.Value - 1) * 3 + 3, INT1).Value) Then
                    AUX1B = True
                    ReDim Preserve A1(0 To UBound(A1) + 1)
                    ' Keys are scaled by 1e8, so the 1e-7 match tolerance below only accepts
                    ' practically identical values.
                    A1(UBound(A1)) = .Item((SBCOMB.Value - 1) * 3 + 3, INT1).Value * 100000000
                    ReDim Preserve AA1(0 To 2, 0 To UBound(AA1, 2) + 1)
                    AA1(0, UBound(AA1, 2)) = A1(UBound(A1))
                    AA1(1, UBound(AA1, 2)) = .Item((SBCOMB.Value - 1) * 3 + 3, INT1).Value
                    ' A companion that is missing or not numeric is stored as 0.
                    If ENumerico(.Item((SBCOMB.Value - 1) * 3 + 2, INT1).Value) = True Then AA1(2, UBound(AA1, 2)) = .Item((SBCOMB.Value - 1) * 3 + 2, INT1).Value Else AA1(2, UBound(AA1, 2)) = 0
                End If
            Next
            ' Both columns are cleared from row 6 down before the collected rows are written back.
            For INT1 = 6 To .Rows.Count - 1
                For INT2 = (SBCOMB.Value - 1) * 3 + 2 To (SBCOMB.Value - 1) * 3 + 3
                    .Item(INT2, INT1).Value = Nothing
                Next
            Next
            If AUX1B = True Then
                ' ORDENAR reorders A1 over indices 1 to UBound, and rows are written back in that
                ' order, packed from row 6 with no gaps.
                ORDENAR(A1, 1, UBound(A1))
                For INT1 = 1 To UBound(A1)
                    For INT2 = 1 To UBound(A1)
                        ' Keys are matched with a 1e-7 tolerance. A used entry's key becomes NaN,
                        ' which matches nothing, so duplicate rows each keep their own
                        ' second-column value.
                        If Abs(A1(INT1) - AA1(0, INT2)) < 0.0000001 Then Exit For
                    Next
                    ' When no key matches, the inner loop finishes with INT2 one past UBound, and
                    ' the row is left empty.
                    If INT2 <= UBound(A1) + 0.1 Then
                        ' INT1 + 5 puts the first entry on row 6.
                        .Item((SBCOMB.Value - 1) * 3 + 3, INT1 + 5).Value = CStr(AA1(1, INT2))
                        .Item((SBCOMB.Value - 1) * 3 + 2, INT1 + 5).Value = CStr(AA1(2, INT2))
                        AA1(0, INT2) = Double.NaN
                    End If
                Next
            End If
        End With
        ' Checks, checkbox captions and the chart are refreshed after the rows have been
        ' rewritten.
        VERIFICARCOMBOIO()
        CHECKBOXESTEXT()
        GRAFCOMBOIO()
    End Sub

    Private Sub CP_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CP.CellEnter
        If ESTA_ABRIR Then Exit Sub
        With CP
            ' A cell painted in the system Control colour counts as locked; the key-press and
            ' end-edit handlers read this flag.
            If .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Style.BackColor = Color.FromKnownColor(KnownColor.Control) Then CELULAALK = True Else CELULAALK = False
            ' Kept as the value to restore when an edit is refused or invalid.
            CELULAA = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            If CELULAA = "" Then CELULAA = Nothing
        End With
    End Sub

    Private Sub CP_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles CP.EditingControlShowing
        If ESTA_ABRIR Then Exit Sub
        ' The editing control is cast directly to TextBox. Removing the handler before adding it
        ' keeps repeated edits from adding a second KeyPress handler.
        Dim EB As TextBox = e.Control
        RemoveHandler EB.KeyPress, AddressOf Me.CPX_KeyPress
        AddHandler EB.KeyPress, AddressOf Me.CPX_KeyPress
    End Sub

    Private Sub CPX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CP.KeyPress
        If ESTA_ABRIR Then Exit Sub
        With CP
            AUX1B = True
            ' On a locked cell every key is swallowed.
            If CELULAALK = True Then e.Handled = True : Exit Sub
            ' Backspace, Chr(8), is always let through.
            If e.KeyChar = Chr(8) Then
            Else
                ' Either separator key is turned into the one VIRGULA selects, so the cell only
                ' ever receives that separator.
                If VIRGULA() = True Then
                    If e.KeyChar = "." Then e.KeyChar = ","
                Else
                    If e.KeyChar = "," Then e.KeyChar = "."
                End If
                ' Anything other than a digit or a separator is rejected.
                If e.KeyChar <> "0" And e.KeyChar <> "1" And e.KeyChar <> "2" And e.KeyChar <> "3" And e.KeyChar <> "4" And e.KeyChar <> "5" And e.KeyChar <> "6" And e.KeyChar <> "7" And e.KeyChar <> "8" And e.KeyChar <> "9" And e.KeyChar <> "," And e.KeyChar <> "." Then AUX1B = False
            End If
            If AUX1B = True Then e.Handled = False Else e.Handled = True
        End With
    End Sub

    Private Sub CP_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CP.CellEndEdit
        If ESTA_ABRIR Then Exit Sub
        With CP
            ' On a locked cell, any change is undone by putting back the value saved on entry.
            NADAR(CP, 1, 1)
            If CELULAALK = True Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = CELULAA : Exit Sub
            ' If any saved entry exists under NOME_ACTUAL, the edit is only kept after the user
            ' answers Yes, and then DELETAR clears those entries; No puts the old value back.
            If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or
               DIREC(NOME_ACTUAL & "m1", 0) <> "" Or
               DIREC(NOME_ACTUAL & "a1", 0) <> "" Or
               DIREC(NOME_ACTUAL & "d2", 0) <> "" Or
               DIREC(NOME_ACTUAL & "m2", 0) <> "" Or
               DIREC(NOME_ACTUAL & "a2", 0) <> "" Or
               DIREC(NOME_ACTUAL & "t", 0) <> "" Then
                If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
                    .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = CELULAA
                    Exit Sub
                Else
                    DELETAR()
                End If
            End If
            ' The cleanup matches the COMBOIOS row handler, but here the numeric check runs first
            ' and applies to every row.
            AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            If AUX1T = "" Then AUX1T = Nothing
            If ENumerico(CELULAA) = False Then CELULAA = Nothing
            If ENumerico(AUX1T) = False And IsNothing(AUX1T) = False Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = CELULAA
            AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            If RIGHTF(AUX1T, 1) = "." Or RIGHTF(AUX1T, 1) = "," Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = LEFTF(AUX1T, Len(AUX1T) - 1)
            For INT1 = 1 To 10
                AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
                If Len(AUX1T) > 1 And LEFTF(AUX1T, 1) = "0" And ENumerico(Mid(AUX1T, 2, 1)) = True Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = RIGHTF(AUX1T, Len(AUX1T) - 1)
            Next
            AUX1T = .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value
            If ENumerico(AUX1T) = True And (LEFTF(AUX1T, 1) = "," Or LEFTF(AUX1T, 1) = ".") Then .Item(.CurrentCell.ColumnIndex, .CurrentRow.Index).Value = "0" & AUX1T
        End With
        VERIFICARCP()
    End Sub

    Private Sub SBCOMB_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SBCOMB.Scroll
        If COMBOIOS.Columns.Count < 1 Then Exit Sub
        ' All columns are hidden, then only the three for the current position are shown; a value
        ' of 1 shows columns 1 to 3, so column 0 stays hidden.
        For R1 As Short = 0 To COMBOIOS.Columns.Count - 1
            COMBOIOS.Columns(R1).Visible = False
        Next
        COMBOIOS.Columns((SBCOMB.Value - 1) * 3 + 1).Visible = True
        COMBOIOS.Columns((SBCOMB.Value - 1) * 3 + 2).Visible = True
        COMBOIOS.Columns((SBCOMB.Value - 1) * 3 + 3).Visible = True
        GRAFCOMBOIO()
    End Sub

    Private Sub LINGUAPROG_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LINGUAPROG.DropDown
        ' LINGUAi records the language from before the user changes the selection.
        LINGUAi = LINGUAPROG.Text
    End Sub

    Private Sub LINGUAPROG_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LINGUAPROG.Enter
        LINGUAi = LINGUAPROG.Text
    End Sub

    Private Sub LINGUAPROG_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LINGUAPROG.SelectedIndexChanged
        ' INICIO is hidden while the form is relabelled and shown again at the end.
        INICIO.Visible = False
        If ESTA_ABRIR = False Then
            ' Unlike a cell edit, a language change cannot be refused: the message only offers OK,
            ' and DELETAR always runs when saved entries exist.
            If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or
               DIREC(NOME_ACTUAL & "m1", 0) <> "" Or
               DIREC(NOME_ACTUAL & "a1", 0) <> "" Or
               DIREC(NOME_ACTUAL & "d2", 0) <> "" Or
               DIREC(NOME_ACTUAL & "m2", 0) <> "" Or
               DIREC(NOME_ACTUAL & "a2", 0) <> "" Or
               DIREC(NOME_ACTUAL & "t", 0) <> "" Then
                MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Question)
                DELETAR()
            End If
        End If
        LINGUAf = LINGUAPROG.Text
        ' ACTUALLINGUA is only updated by the user's own choice, not while data is loading.
        If ESTA_ABRIR = False Then ACTUALLINGUA = LINGUAf
        LINGUA()
        LINGUACONTROLOS()
        DDTT()
        If ESTA_ABRIR = False Then
            Call VERIFICARCOMBOIO()
            Call VERIFICARCP()
            ' With no NOME_ACTUAL, the title falls back to the fixed name plus TIPOFUNCIONAMENTO.
            If NOME_ACTUAL <> "" Then Text = TITULAR(NOME_ACTUAL) Else Text = "Radyss" & TIPOFUNCIONAMENTO
        End If
        LINGUAi = LINGUAPROG.Text
        INICIO.Visible = True
    End Sub

    Private Sub LX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LX.Enter
        VERIFICACAOENTER("LX")
    End Sub

    Private Sub LX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LX.ValueChanged
        If ESTA_ABRIR Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or
                  DIREC(NOME_ACTUAL & "m1", 0) <> "" Or
                  DIREC(NOME_ACTUAL & "a1", 0) <> "" Or
                  DIREC(NOME_ACTUAL & "d2", 0) <> "" Or
                  DIREC(NOME_ACTUAL & "m2", 0) <> "" Or
                  DIREC(NOME_ACTUAL & "a2", 0) <> "" Or
                  DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
                ' ESTA_ABRIR is set around the reset so that the ValueChanged it raises returns at
                ' once instead of asking again.
                ESTA_ABRIR = True
                LX.Value = VALOR_INICIAL
                ESTA_ABRIR = False
            Else
                DELETAR()
            End If
        End If
        ' DDTT runs whether the change was kept, reverted or followed by DELETAR.
        DDTT()
    End Sub

    Private Sub NSX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles NSX.Enter
        Call VERIFICACAOENTER("NSX")
    End Sub

End Class
