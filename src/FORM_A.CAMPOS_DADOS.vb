' Reacts to edits in the form's numeric controls; Option Compare Text makes this file's string
' comparisons case-insensitive. Each ValueChanged handler returns early while ESTA_ABRIR is True,
' so code can set a value without running the checks. Otherwise it reads seven DIREC entries keyed
' by NOME_ACTUAL plus a suffix, and if any is non-empty asks the TX(25) Yes/No question. Yes calls
' DELETAR; No sets the control back to VALOR_INICIAL, with ESTA_ABRIR raised around the
' assignment. Enter handlers pass the control's own name to VERIFICACAOENTER, and some handlers
' also update dependent controls or call FALSEAR_VEXEMPLO, CORBLACK, DDTT or LIMITAR.
Option Compare Text

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NSX4 and NSX6 are synced before the ESTA_ABRIR check, so they follow NSX even during a
    ''' guarded assignment. That includes the revert in the No branch, which re-enters this handler
    ''' and re-syncs both controls to the restored value.
    ''' </summary>
    Private Sub NSX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NSX.ValueChanged
        ' Maximum is set before Value so the new Value, which is at most NSX, stays within range.
        NSX4.Maximum = NSX.Value
        ' Math.Round rounds a midpoint to the even number, so the added 0.01 moves halves above
        ' the midpoint and they round up. For example, NSX = 5 gives 2.51, which rounds to 3
        ' rather than 2, and NSX = 4 gives 2.01, which rounds to 2.
        NSX4.Value = Math.Round(NSX.Value / 2 + 0.01, 0)
        NSX6.Maximum = NSX.Value
        NSX6.Value = Math.Round(NSX.Value / 2 + 0.01, 0)
        ' Only the dependent-control sync above runs for guarded changes; the data check and the
        ' prompt are skipped.
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        ' VB's Or does not short-circuit, so all seven DIREC lookups run each time. Any one
        ' non-empty entry for NOME_ACTUAL (suffixes d1, m1, a1, d2, m2, a2, t) is enough to
        ' prompt.
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            ' The No branch raises ESTA_ABRIR around the assignment so that restoring
            ' VALOR_INICIAL does not prompt again, then clears it.
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : NSX.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    ''' <summary>
    ''' This same Enter pattern repeats for each control below; the string passed is exactly the
    ''' control's name.
    ''' </summary>
    Private Sub PIDMX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PIDMX.Enter
        VERIFICACAOENTER("PIDMX")
    End Sub

    ''' <summary>
    ''' Same guard and prompt as NSX, but without FALSEAR_VEXEMPLO or CORBLACK.
    ''' </summary>
    Private Sub PIDMX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIDMX.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : PIDMX.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
        ' DDTT runs after the prompt whatever the answer, so after a No it sees the restored
        ' value.
        DDTT()
    End Sub

    Private Sub PIAX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PIAX.Enter
        VERIFICACAOENTER("PIAX")
    End Sub

    ''' <summary>
    ''' Same flow as PIDMX, ending with DDTT.
    ''' </summary>
    Private Sub PIAX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIAX.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : PIAX.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
        ' This call is reached both after DELETAR and after a revert.
        DDTT()
    End Sub

    Private Sub NMVX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles NMVX.Enter
        VERIFICACAOENTER("NMVX")
    End Sub

    ''' <summary>
    ''' Only the guard and the prompt run here; no other routine is called, even when the value is
    ''' accepted.
    ''' </summary>
    Private Sub NMVX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NMVX.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : NMVX.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    Private Sub EX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EX1.Enter
        VERIFICACAOENTER("EX1")
    End Sub

    ''' <summary>
    ''' EX1, IX1, MUCX1, AX1 and their "2" counterparts all share this flow: FALSEAR_VEXEMPLO and
    ''' CORBLACK run before the check, so they run even if the user then reverts.
    ''' </summary>
    Private Sub EX1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EX1.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : EX1.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    ''' <summary>
    ''' The "1" handlers and the "2" handlers differ only in the control they read and reset.
    ''' </summary>
    Private Sub IX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles IX1.Enter
        VERIFICACAOENTER("IX1")
    End Sub

    Private Sub IX1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IX1.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : IX1.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same Enter pattern as the other controls.
    ''' </summary>
    Private Sub MUCX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MUCX1.Enter
        VERIFICACAOENTER("MUCX1")
    End Sub

    ''' <summary>
    ''' Same flow as EX1, applied to MUCX1.
    ''' </summary>
    Private Sub MUCX1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MUCX1.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : MUCX1.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    Private Sub AX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AX1.Enter
        VERIFICACAOENTER("AX1")
    End Sub

    ''' <summary>
    ''' Same flow as EX1, applied to AX1.
    ''' </summary>
    Private Sub AX1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AX1.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : AX1.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    Private Sub EX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EX2.Enter
        VERIFICACAOENTER("EX2")
    End Sub

    ''' <summary>
    ''' Same flow as EX1, applied to EX2.
    ''' </summary>
    Private Sub EX2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EX2.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : EX2.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    Private Sub IX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles IX2.Enter
        VERIFICACAOENTER("IX2")
    End Sub

    ''' <summary>
    ''' Same flow as EX1, applied to IX2.
    ''' </summary>
    Private Sub IX2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IX2.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : IX2.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    Private Sub MUCX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MUCX2.Enter
        VERIFICACAOENTER("MUCX2")
    End Sub

    ''' <summary>
    ''' Same flow as EX1, applied to MUCX2.
    ''' </summary>
    Private Sub MUCX2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MUCX2.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : MUCX2.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    Private Sub AX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AX2.Enter
        VERIFICACAOENTER("AX2")
    End Sub

    ''' <summary>
    ''' Same flow as EX1, applied to AX2.
    ''' </summary>
    Private Sub AX2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AX2.ValueChanged
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : AX2.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
    End Sub

    Private Sub VMAXX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMAXX.Enter
        VERIFICACAOENTER("VMAXX")
    End Sub

    ''' <summary>
    ''' After the prompt, this handler can reset VMAXX again and then calls LIMITAR(1).
    ''' </summary>
    Private Sub VMAXX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMAXX.ValueChanged
        ' This runs before the guard, so VMINX is pulled down to VMAXX even during guarded
        ' assignments, keeping VMINX no greater than VMAXX.
        If VMAXX.Value < VMINX.Value Then VMINX.Value = VMAXX.Value
        If ESTA_ABRIR = True Then Exit Sub
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or DIREC(NOME_ACTUAL & "m1", 0) <> "" Or DIREC(NOME_ACTUAL & "a1", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "d2", 0) <> "" Or DIREC(NOME_ACTUAL & "m2", 0) <> "" Or DIREC(NOME_ACTUAL & "a2", 0) <> "" _
        Or DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then DELETAR() Else ESTA_ABRIR = True : VMAXX.Value = VALOR_INICIAL : ESTA_ABRIR = False
        End If
        ' The Value assignments in this block are made without ESTA_ABRIR, so a change re-enters
        ' this handler, and its prompt, for the restored value.
        If VMAXX.Value < VALOR_INICIAL Then
            ' A decrease is undone only when VALOR_INICIAL minus one Increment falls below 1. With
            ' VALOR_INICIAL = 1 and Increment = 1, 0 < 1, so VMAXX returns to 1. With
            ' VALOR_INICIAL = 5, 4 is not below 1, so the lower value stays.
            If VALOR_INICIAL - VMAXX.Increment < 1 Then VMAXX.Value = VALOR_INICIAL
        ElseIf VMINX.Value > VMAXX.Value Then
            ' VMAXX is restored when VMINX is above it after the prompt.
            VMAXX.Value = VALOR_INICIAL
        End If
        ' LIMITAR(1) runs last, after any revert, so it sees the final VMAXX and VMINX.
        LIMITAR(1)
    End Sub

    ''' <summary>
    ''' Only Enter is handled for VMINX here, using the same VERIFICACAOENTER call as the other
    ''' controls.
    ''' </summary>
    Private Sub VMINX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VMINX.Enter
        VERIFICACAOENTER("VMINX")
    End Sub

End Class
