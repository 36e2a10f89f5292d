' Event handlers for numeric spinners, a checked list and two checkboxes on FORM_A keep related
' values consistent and react to edits. A common guard runs only while the shared flag ESTA_ABRIR
' is False. If DIREC gives a non-empty result for any of seven names built from NOME_ACTUAL plus a
' suffix, the user chooses between calling DELETAR and rolling the control back to VALOR_INICIAL.
' Rollbacks set ESTA_ABRIR to True around the assignment, so the ValueChanged event it raises
' skips the guarded work. The spinners in groups 2 to 6 share VALOR_INICIAL1 across their Enter,
' KeyUp and Leave events, and a change in groups 3 to 6 reruns a clear, start and clean sequence
' for its group.
Option Compare Text
Option Strict Off
Imports System.IO
Imports System.Text
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Win32

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps VMAXX at or above VMINX, then, outside ESTA_ABRIR, runs the guard, applies two clamps
    ''' back to VALOR_INICIAL and calls LIMITAR(2). The VMAXX adjustment comes before the ESTA_ABRIR
    ''' test, so it also happens during rollbacks.
    ''' </summary>
    Private Sub VMINX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMINX.ValueChanged
        If VMAXX.Value < VMINX.Value Then VMAXX.Value = VMINX.Value
        If ESTA_ABRIR = False Then
            ' The seven suffixes are d1, m1, a1, d2, m2, a2 and t. A non-empty DIREC result for
            ' any of them means the change needs confirmation. Or evaluates all seven calls even
            ' when the first already matches.
            If (DIREC(NOME_ACTUAL + "d1", 0) <> "") Or (DIREC(NOME_ACTUAL + "m1", 0) <> "") Or (DIREC(NOME_ACTUAL + "a1", 0) <> "") Or (DIREC(NOME_ACTUAL + "d2", 0) <> "") Or (DIREC(NOME_ACTUAL + "m2", 0) <> "") Or (DIREC(NOME_ACTUAL + "a2", 0) <> "") Or (DIREC(NOME_ACTUAL + "t", 0) <> "") Then
                Dim result As DialogResult = MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    ' Yes keeps the new value and hands over to DELETAR.
                    DELETAR()
                Else
                    ' The assignment below raises ValueChanged again. With ESTA_ABRIR True, that
                    ' nested call only performs the VMAXX adjustment and skips the prompt, the
                    ' clamps and LIMITAR.
                    ESTA_ABRIR = True
                    VMINX.Value = VALOR_INICIAL
                    ESTA_ABRIR = False
                End If
            End If
            ' The clamps run after the guard and are not wrapped in ESTA_ABRIR, so a reset here
            ' re-enters the full handler. A value below VALOR_INICIAL is reset only when
            ' VALOR_INICIAL minus one Increment is under 1. With VALOR_INICIAL 1 and Increment 1,
            ' 1 - 1 = 0 < 1, so the spinner snaps back to 1. With VALOR_INICIAL 5 and Increment 1,
            ' 4 is not under 1, so the lower value is kept.
            If VMINX.Value < VALOR_INICIAL Then
                If VALOR_INICIAL - VMINX.Increment < 1 Then
                    VMINX.Value = VALOR_INICIAL
                End If
            ElseIf VMINX.Value > VMAXX.Value Then
                VMINX.Value = VALOR_INICIAL
            End If
            ' LIMITAR is reached whichever answer the prompt got, and after any clamp.
            LIMITAR(2)
        End If
    End Sub
    ''' <summary>
    ''' Passes the control's own name to VERIFICACAOENTER on focus, before any edit. VALOR_INICIAL,
    ''' which the rollbacks restore, is not assigned in these handlers.
    ''' </summary>
    Private Sub IVAX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX.Enter
        VERIFICACAOENTER("IVAX")
    End Sub
    ''' <summary>
    ''' Unlike VMINX, this handler calls FALSEAR_VEXEMPLO and CORBLACK before the guard, so they run
    ''' even if the user then rolls the value back. It has no clamps and ends with LIMITAR(3).
    ''' </summary>
    Private Sub IVAX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IVAX.ValueChanged
        If ESTA_ABRIR = False Then
            FALSEAR_VEXEMPLO()
            CORBLACK()
            If (DIREC(NOME_ACTUAL + "d1", 0) <> "") Or (DIREC(NOME_ACTUAL + "m1", 0) <> "") Or (DIREC(NOME_ACTUAL + "a1", 0) <> "") Or (DIREC(NOME_ACTUAL + "d2", 0) <> "") Or (DIREC(NOME_ACTUAL + "m2", 0) <> "") Or (DIREC(NOME_ACTUAL + "a2", 0) <> "") Or (DIREC(NOME_ACTUAL + "t", 0) <> "") Then
                Dim result As DialogResult = MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    DELETAR()
                Else
                    ' With ESTA_ABRIR True, the ValueChanged raised by the reset does nothing.
                    ESTA_ABRIR = True
                    IVAX.Value = VALOR_INICIAL
                    ESTA_ABRIR = False
                End If
            End If
            LIMITAR(3)
        End If
    End Sub
    ''' <summary>
    ''' Entry stores the current value negated, so VALOR_INICIAL1 becomes positive only after a
    ''' KeyUp in this control. The variable is shared by every spinner in groups 2 to 6, and each
    ''' Enter overwrites it.
    ''' </summary>
    Private Sub VMAXX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX2.Enter
        VALOR_INICIAL1 = -VMAXX2.Value
    End Sub
    Private Sub VMINX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX2.Enter
        VALOR_INICIAL1 = -VMINX2.Value
    End Sub
    Private Sub IVAX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX2.Enter
        VALOR_INICIAL1 = -IVAX2.Value
    End Sub
    ''' <summary>
    ''' Any key release flips the stored value positive. Further releases leave it positive, since
    ''' Abs of a positive number is unchanged.
    ''' </summary>
    Private Sub VMAXX2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMAXX2.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub VMINX2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMINX2.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub IVAX2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IVAX2.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    ''' <summary>
    ''' When a key went up during the visit, Value is set to the number captured on entry. For
    ''' example, entering at 40 stores -40, a KeyUp makes it 40, and leaving writes 40. Without a
    ''' key press the stored value stays negative and Value is untouched. An entry value of 0 stays
    ''' 0 after Abs and is never written back.
    ''' </summary>
    Private Sub VMAXX2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX2.Leave
        If VALOR_INICIAL1 > 0 Then
            VMAXX2.Value = VALOR_INICIAL1
        End If
        ' Afterwards the minimum is pulled down to the maximum, keeping VMINX2 no greater than
        ' VMAXX2.
        If (VMAXX2.Value < VMINX2.Value) Then VMINX2.Value = VMAXX2.Value
    End Sub
    Private Sub VMINX2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX2.Leave
        If VALOR_INICIAL1 > 0 Then
            VMINX2.Value = VALOR_INICIAL1
        End If
        ' Here the maximum is raised instead, since the field being left is the minimum. Leaving
        ' VMINX2 at 50 with VMAXX2 at 30 sets VMAXX2 to 50.
        If (VMAXX2.Value < VMINX2.Value) Then VMAXX2.Value = VMINX2.Value
    End Sub
    ''' <summary>
    ''' IVAX2 has no bound to compare against, so only the write-back applies.
    ''' </summary>
    Private Sub IVAX2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX2.Leave
        If VALOR_INICIAL1 > 0 Then
            IVAX2.Value = VALOR_INICIAL1
        End If
    End Sub
    ''' <summary>
    ''' Any group-2 change outside ESTA_ABRIR calls RESULTCLEAN. The Leave write-back and the bound
    ''' adjustments also raise this event when they actually change a value.
    ''' </summary>
    Private Sub VMAXX2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMAXX2.ValueChanged
        If ESTA_ABRIR = False Then
            RESULTCLEAN()
        End If
    End Sub
    Private Sub VMINX2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMINX2.ValueChanged
        If ESTA_ABRIR = False Then
            RESULTCLEAN()
        End If
    End Sub
    Private Sub IVAX2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IVAX2.ValueChanged
        If ESTA_ABRIR = False Then
            RESULTCLEAN()
        End If
    End Sub

    ''' <summary>
    ''' Same capture scheme as group 2, but for a single spinner with no minimum partner, so its
    ''' Leave does only the write-back.
    ''' </summary>
    Private Sub VMAXX3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX3.Enter
        VALOR_INICIAL1 = -VMAXX3.Value
    End Sub

    Private Sub VMAXX3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMAXX3.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub

    Private Sub VMAXX3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX3.Leave
        If VALOR_INICIAL1 > 0 Then
            VMAXX3.Value = VALOR_INICIAL1
        End If
    End Sub
    ''' <summary>
    ''' Changes to VMAXX3 rerun LIMPARGFILME, STARTGFILME and TFILMECLEAN, in that order.
    ''' </summary>
    Private Sub VMAXX3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMAXX3.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGFILME()
            STARTGFILME()
            TFILMECLEAN()
        End If
    End Sub

    ''' <summary>
    ''' Group 4 repeats the capture and write-back scheme for VMAXX4, VMINX4 and IVAX4.
    ''' </summary>
    Private Sub VMAXX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX4.Enter
        VALOR_INICIAL1 = -VMAXX4.Value
    End Sub
    Private Sub VMINX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX4.Enter
        VALOR_INICIAL1 = -VMINX4.Value
    End Sub
    Private Sub IVAX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX4.Enter
        VALOR_INICIAL1 = -IVAX4.Value
    End Sub
    Private Sub VMAXX4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMAXX4.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub VMINX4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMINX4.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub IVAX4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IVAX4.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub VMAXX4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX4.Leave
        If VALOR_INICIAL1 > 0 Then
            VMAXX4.Value = VALOR_INICIAL1
        End If
        ' Keeps VMINX4 no greater than VMAXX4. Both assignments in this Leave raise ValueChanged,
        ' so the group-4 sequence can run twice for one Leave.
        If (VMAXX4.Value < VMINX4.Value) Then VMINX4.Value = VMAXX4.Value
    End Sub
    Private Sub VMINX4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX4.Leave
        If VALOR_INICIAL1 > 0 Then
            VMINX4.Value = VALOR_INICIAL1
        End If
        If (VMAXX4.Value < VMINX4.Value) Then VMAXX4.Value = VMINX4.Value
    End Sub
    Private Sub IVAX4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX4.Leave
        If VALOR_INICIAL1 > 0 Then
            IVAX4.Value = VALOR_INICIAL1
        End If
    End Sub
    ''' <summary>
    ''' All three group-4 spinners share the sequence LIMPARGYT, STARTGYT, TYTCLEAN, run only while
    ''' ESTA_ABRIR is False.
    ''' </summary>
    Private Sub VMAXX4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMAXX4.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub
    Private Sub VMINX4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMINX4.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub
    Private Sub IVAX4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IVAX4.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub

    ''' <summary>
    ''' Group 5 repeats the same scheme for VMAXX5, VMINX5 and IVAX5.
    ''' </summary>
    Private Sub VMAXX5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX5.Enter
        VALOR_INICIAL1 = -VMAXX5.Value
    End Sub
    Private Sub VMINX5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX5.Enter
        VALOR_INICIAL1 = -VMINX5.Value
    End Sub
    Private Sub IVAX5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX5.Enter
        VALOR_INICIAL1 = -IVAX5.Value
    End Sub
    Private Sub VMAXX5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMAXX5.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub VMINX5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMINX5.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub IVAX5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IVAX5.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub VMAXX5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX5.Leave
        If VALOR_INICIAL1 > 0 Then
            VMAXX5.Value = VALOR_INICIAL1
        End If
        If (VMAXX5.Value < VMINX5.Value) Then VMINX5.Value = VMAXX5.Value
    End Sub
    Private Sub VMINX5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX5.Leave
        If VALOR_INICIAL1 > 0 Then
            VMINX5.Value = VALOR_INICIAL1
        End If
        If (VMAXX5.Value < VMINX5.Value) Then VMAXX5.Value = VMINX5.Value
    End Sub
    Private Sub IVAX5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX5.Leave
        If VALOR_INICIAL1 > 0 Then
            IVAX5.Value = VALOR_INICIAL1
        End If
    End Sub
    ''' <summary>
    ''' All three group-5 spinners rerun LIMPARGXY, STARTGXY and TXYCLEAN on a change.
    ''' </summary>
    Private Sub VMAXX5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMAXX5.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub VMINX5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMINX5.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub IVAX5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IVAX5.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub

    ''' <summary>
    ''' Group 6 repeats the same scheme for VMAXX6, VMINX6 and IVAX6.
    ''' </summary>
    Private Sub VMAXX6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX6.Enter
        VALOR_INICIAL1 = -VMAXX6.Value
    End Sub
    Private Sub VMINX6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX6.Enter
        VALOR_INICIAL1 = -VMINX6.Value
    End Sub
    Private Sub IVAX6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX6.Enter
        VALOR_INICIAL1 = -IVAX6.Value
    End Sub
    Private Sub VMAXX6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMAXX6.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub VMINX6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VMINX6.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub IVAX6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IVAX6.KeyUp
        VALOR_INICIAL1 = Abs(VALOR_INICIAL1)
    End Sub
    Private Sub VMAXX6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX6.Leave
        If VALOR_INICIAL1 > 0 Then
            VMAXX6.Value = VALOR_INICIAL1
        End If
        If (VMAXX6.Value < VMINX6.Value) Then VMINX6.Value = VMAXX6.Value
    End Sub
    Private Sub VMINX6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX6.Leave
        If VALOR_INICIAL1 > 0 Then
            VMINX6.Value = VALOR_INICIAL1
        End If
        If (VMAXX6.Value < VMINX6.Value) Then VMAXX6.Value = VMINX6.Value
    End Sub
    Private Sub IVAX6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IVAX6.Leave
        If VALOR_INICIAL1 > 0 Then
            IVAX6.Value = VALOR_INICIAL1
        End If
    End Sub
    ''' <summary>
    ''' All three group-6 spinners rerun LIMPARGVY, STARTGVY and TVYCLEAN on a change.
    ''' </summary>
    Private Sub VMAXX6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMAXX6.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub VMINX6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMINX6.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub IVAX6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IVAX6.ValueChanged
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub

    ''' <summary>
    ''' Same focus step as IVAX, under this control's own name.
    ''' </summary>
    Private Sub NTRX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTRX.Enter
        VERIFICACAOENTER("NTRX")
    End Sub
    ''' <summary>
    ''' The value of NTRX drives the layout of CP and ATRX before the guard. The layout part runs
    ''' even when ESTA_ABRIR is True, so a rollback also resizes CP.
    ''' </summary>
    Private Sub NTRX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NTRX.ValueChanged
        ' An arrow click leaves the focus in COMBOIOS: its edit ends before CP takes CELULAA.
        COMBOIOS.EndEdit()
        ' A value of 1 hides ATRX, Label37 and CP, and any other value shows them.
        If NTRX.Value = 1 Then
            ATRX.Visible = False
            Label37.Visible = False
            CP.Visible = False
        Else
            ATRX.Visible = True
            Label37.Visible = True
            CP.Visible = True
        End If

        ' Layout runs only when CP has more than one column and more than one row. Row 0 is left
        ' alone. Rows 1 to NTRX.Value are shown, and the rows above that up to NTRX.Maximum are
        ' hidden, so CP needs at least NTRX.Maximum + 1 rows. With NTRX at 3 and Maximum 10, rows
        ' 1 to 3 show and rows 4 to 10 hide.
        If CP.Columns.Count - 1 > 0 And CP.Rows.Count - 1 > 0 Then
            For INT1 = 1 To NTRX.Value
                CP.Rows(INT1).Visible = True
            Next
            For INT1 = NTRX.Value + 1 To NTRX.Maximum
                CP.Rows(INT1).Visible = False
            Next
            ' For whole-number values, 7.5 splits the range: 8 and above get width 170, 7 and
            ' below get 153.
            If (NTRX.Value > 7.5) Then
                CP.Width = 170
            Else
                CP.Width = 153
            End If
            ' VERIFICARCP runs after the visibility change, so it sees the new row set.
            VERIFICARCP()
        End If


        If (ESTA_ABRIR = False) Then
            If (DIREC(NOME_ACTUAL + "d1", 0) <> "") Or (DIREC(NOME_ACTUAL + "m1", 0) <> "") Or (DIREC(NOME_ACTUAL + "a1", 0) <> "") Or (DIREC(NOME_ACTUAL + "d2", 0) <> "") Or (DIREC(NOME_ACTUAL + "m2", 0) <> "") Or (DIREC(NOME_ACTUAL + "a2", 0) <> "") Or (DIREC(NOME_ACTUAL + "t", 0) <> "") Then
                Dim result As DialogResult = MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    DELETAR()
                Else
                    ESTA_ABRIR = True
                    ' The reset re-enters this handler with ESTA_ABRIR True, which lays CP out
                    ' again for the restored count but skips the prompt.
                    NTRX.Value = VALOR_INICIAL
                    ESTA_ABRIR = False
                End If
            End If
        End If
    End Sub
    Private Sub ATRX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ATRX.Enter
        VERIFICACAOENTER("ATRX")
    End Sub
    ''' <summary>
    ''' ATRX has only the guard. No layout or recalculation follows.
    ''' </summary>
    Private Sub ATRX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ATRX.ValueChanged
        If ESTA_ABRIR = False Then
            If (DIREC(NOME_ACTUAL + "d1", 0) <> "") Or (DIREC(NOME_ACTUAL + "m1", 0) <> "") Or (DIREC(NOME_ACTUAL + "a1", 0) <> "") Or (DIREC(NOME_ACTUAL + "d2", 0) <> "") Or (DIREC(NOME_ACTUAL + "m2", 0) <> "") Or (DIREC(NOME_ACTUAL + "a2", 0) <> "") Or (DIREC(NOME_ACTUAL + "t", 0) <> "") Then
                Dim result As DialogResult = MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    DELETAR()
                Else
                    ESTA_ABRIR = True
                    ATRX.Value = VALOR_INICIAL
                    ESTA_ABRIR = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only when DIREC gives a non-empty result for NOME_ACTUAL + "t". All items are unchecked
    ''' first, so answering Yes to TX(57) leaves nothing checked, while No re-checks each item whose
    ''' index is listed in that file.
    ''' </summary>
    Private Sub LCX_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LCX.DoubleClick
        If (DIREC(NOME_ACTUAL + "t", 0) <> "") Then
            For INT1 = 0 To LCX.Items.Count - 1
                LCX.SetItemChecked(INT1, False)
            Next
            Dim result As DialogResult = MessageBox.Show(TX(57), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                Dim FS As FileStream
                Dim MYFILE As StreamReader
                ' Encoding.Default reads the file in the system ANSI code page. The stream opens
                ' read-only, and the Finally closes the reader together with its stream.
                FS = New FileStream(NOME_ACTUAL + "t", FileMode.Open, FileAccess.Read)
                MYFILE = New StreamReader(FS, Encoding.Default)
                MYFILE.BaseStream.Seek(0, SeekOrigin.Begin)
                Try
                ' Peek returns -1 at end of file, which ends the loop.
                Do While MYFILE.Peek > -1

                    AUX2T = MYFILE.ReadLine
                    ' Each numeric line is an item index, and any other line, or an index outside
                    ' the list, is skipped. A repeated index just checks the same item again.
                    If ENumerico(AUX2T) AndAlso (CInt(AUX2T) >= 0 And CInt(AUX2T) <= LCX.Items.Count - 1) Then
                        AUX1T = LCX.Items(CInt(AUX2T)).ToString
                        ' Items whose text contains "..." are never checked from the file.
                        If AUX1T = Replace((AUX1T), "...", "") Then
                            LCX.SetItemChecked(CInt(AUX2T), True)
                        End If
                    End If
                Loop
                Finally
                MYFILE.Close()
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' After a click, a selected item whose text contains "_..." is unchecked again, so such items
    ''' cannot stay checked.
    ''' </summary>
    Private Sub LCX_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LCX.MouseUp
        If LCX.SelectedItems.Count > 0 Then
            AUX1T = LCX.SelectedItem.ToString
            If Replace((AUX1T), "_...", "S") <> AUX1T Then
                ' The search covers the first SBCOMB.Maximum items and stops at the first whose
                ' text matches. Option Compare Text makes this match ignore case, so with
                ' duplicate texts the first match is unchecked, not necessarily the clicked item.
                ' SBCOMB.Maximum must not exceed LCX.Items.Count.
                For INT1 = 1 To SBCOMB.Maximum
                    If LCX.Items.Item(INT1 - 1).ToString = AUX1T Then
                        LCX.SetItemCheckState(INT1 - 1, CheckState.Unchecked)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' FALSEAR_VEXEMPLO and CORBLACK run on every toggle, including while ESTA_ABRIR is True, since
    ''' this handler does not test it.
    ''' </summary>
    Private Sub CAS1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAS1.CheckedChanged
        FALSEAR_VEXEMPLO()
        CORBLACK()
        ' Checking CAS1 enables EX1, IX1, MUCX1, AX1, their four labels and the five option boxes
        ' RC1X to VYC1X.
        If CAS1.Checked = True Then
            EX1.Enabled = True
            IX1.Enabled = True
            MUCX1.Enabled = True
            AX1.Enabled = True
            Label9.Enabled = True
            Label10.Enabled = True
            Label11.Enabled = True
            Label13.Enabled = True
            RC1X.Enabled = True
            FC1X.Enabled = True
            YTC1X.Enabled = True
            XYC1X.Enabled = True
            VYC1X.Enabled = True
        Else
            EX1.Enabled = False
            IX1.Enabled = False
            MUCX1.Enabled = False
            AX1.Enabled = False
            Label9.Enabled = False
            Label10.Enabled = False
            Label11.Enabled = False
            Label13.Enabled = False
            RC1X.Enabled = False
            FC1X.Enabled = False
            YTC1X.Enabled = False
            XYC1X.Enabled = False
            VYC1X.Enabled = False
            ' Disabling also unchecks the five boxes, so none stays checked while greyed out.
            ' Checking CAS1 again enables them but leaves them unchecked.
            RC1X.Checked = False
            FC1X.Checked = False
            YTC1X.Checked = False
            XYC1X.Checked = False
            VYC1X.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CAS1 for the second set, EX2 to VYC2X with Label15 to Label18, including unchecking
    ''' the five boxes on disable.
    ''' </summary>
    Private Sub CAS2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAS2.CheckedChanged
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If CAS2.Checked = True Then
            EX2.Enabled = True
            IX2.Enabled = True
            MUCX2.Enabled = True
            AX2.Enabled = True
            Label15.Enabled = True
            Label16.Enabled = True
            Label17.Enabled = True
            Label18.Enabled = True
            RC2X.Enabled = True
            FC2X.Enabled = True
            YTC2X.Enabled = True
            XYC2X.Enabled = True
            VYC2X.Enabled = True
        Else
            EX2.Enabled = False
            IX2.Enabled = False
            MUCX2.Enabled = False
            AX2.Enabled = False
            Label15.Enabled = False
            Label16.Enabled = False
            Label17.Enabled = False
            Label18.Enabled = False
            RC2X.Enabled = False
            FC2X.Enabled = False
            YTC2X.Enabled = False
            XYC2X.Enabled = False
            VYC2X.Enabled = False
            RC2X.Checked = False
            FC2X.Checked = False
            YTC2X.Checked = False
            XYC2X.Checked = False
            VYC2X.Checked = False
        End If
    End Sub


End Class
