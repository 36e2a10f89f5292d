' Reacts to the option controls on this form: some hide or show related inputs or set read-only
' state, and others redraw one of four charts or clear the results. Double-clicking a chart copies
' its area of the screen to the clipboard as a bitmap, and VERIFICARE checks the numeric inputs as
' a group. The shared flag ESTA_ABRIR stops most side effects while it is True, and the LOCA
' handler sets it itself to undo a change without side effects. NOME_ACTUAL is the key prefix for
' the DIREC lookups that decide whether stored entries are deleted. Each chart is redrawn by
' calling its LIMPAR, START and CLEAN methods in that order.
Option Compare Text

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The visibility of NMVX and Label36 is set before the ESTA_ABRIR test, so the layout follows
    ''' the checkbox even while the flag is True.
    ''' </summary>
    Private Sub LNMV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LNMV.CheckedChanged
        If LNMV.Checked Then
            NMVX.Visible = False
            Label36.Visible = False
        Else
            NMVX.Visible = True
            Label36.Visible = True
        End If
        If ESTA_ABRIR = True Then Exit Sub
        ' Or rather than OrElse means all seven DIREC lookups run. These are NOME_ACTUAL plus d1,
        ' m1, a1, d2, m2, a2 and t. If any one of them is non-empty, TX(25) is shown with only an
        ' OK button and DELETAR runs, so the user cannot keep the entries.
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "m1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "a1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "d2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "m2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "a2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Information)
            DELETAR()
        End If
    End Sub
    ''' <summary>
    ''' COMBOIOS becomes read-only while LOCA is checked. This runs before the ESTA_ABRIR test, so
    ''' it also happens when the handler is re-entered from the undo branch below.
    ''' </summary>
    Private Sub LOCA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOCA.CheckedChanged
        If LOCA.Checked Then
            COMBOIOS.ReadOnly = True
        Else
            COMBOIOS.ReadOnly = False
        End If
        If ESTA_ABRIR = True Then Exit Sub
        ' FALSEAR_VEXEMPLO and CORBLACK run on every user change, even when none of the DIREC
        ' entries hold anything.
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "m1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "a1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "d2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "m2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "a2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            ' Unlike the other handlers, the user may refuse here. Answering No puts LOCA back as
            ' it was, with ESTA_ABRIR set so that this handler only switches ReadOnly back.
            If MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                DELETAR()
            Else
                ' Setting LOCA.Checked raises this same handler again. With ESTA_ABRIR True, the
                ' nested call only flips ReadOnly back and then returns. The flag can go back to
                ' False afterwards because reaching this branch already required it to be False.
                ESTA_ABRIR = True
                LOCA.Checked = Not LOCA.Checked
                ESTA_ABRIR = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The chart is captured from screen pixels rather than drawn from data, so anything covering
    ''' it on screen is copied too. For example, a form at (100,50), INICIO at (10,20) and GFILME at
    ''' (5,30) give a source point of (116,145).
    ''' </summary>
    Private Sub GFILME_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GFILME.DoubleClick
        Dim printgraph As Graphics
        Dim graphbmp As Bitmap
        Dim copy_Area_Size As Size
        ' Only this chart copies 10 extra pixels of height. The bitmap and the copied area must
        ' share this size, or the copy is clipped or leaves blank space.
        copy_Area_Size = New Size(GFILME.Bounds.Width, GFILME.Bounds.Height + 10)
        graphbmp = New Bitmap(GFILME.Bounds.Width, GFILME.Bounds.Height + 10)
        printgraph = Graphics.FromImage(graphbmp)
        printgraph.CopyFromScreen(New Point(Me.Location.X + INICIO.Location.X + GFILME.Location.X + 1, Me.Location.Y + INICIO.Location.Y + GFILME.Location.Y + 45), New Point(0, 0), copy_Area_Size)
        ' The Graphics is disposed once the copy is done. The bitmap is kept, because it is passed
        ' to the clipboard next.
        printgraph.Dispose()
        ' Clearing first makes sure the clipboard holds only the new image.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(graphbmp)
    End Sub

    ''' <summary>
    ''' Uses the same screen capture as GFILME, but with the chart's exact height and no extra rows.
    ''' </summary>
    Private Sub GYT_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GYT.DoubleClick
        Dim printgraph As Graphics
        Dim graphbmp As Bitmap
        Dim copy_Area_Size As Size
        copy_Area_Size = New Size(GYT.Bounds.Width, GYT.Bounds.Height)
        graphbmp = New Bitmap(GYT.Bounds.Width, GYT.Bounds.Height)
        printgraph = Graphics.FromImage(graphbmp)
        printgraph.CopyFromScreen(New Point(Me.Location.X + INICIO.Location.X + GYT.Location.X + 1, Me.Location.Y + INICIO.Location.Y + GYT.Location.Y + 45), New Point(0, 0), copy_Area_Size)
        printgraph.Dispose()
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(graphbmp)
    End Sub

    ''' <summary>
    ''' Screen copy of GVY, sized exactly to its bounds, placed on the clipboard.
    ''' </summary>
    Private Sub GVY_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GVY.DoubleClick
        Dim printgraph As Graphics
        Dim graphbmp As Bitmap
        Dim copy_Area_Size As Size
        copy_Area_Size = New Size(GVY.Bounds.Width, GVY.Bounds.Height)
        graphbmp = New Bitmap(GVY.Bounds.Width, GVY.Bounds.Height)
        printgraph = Graphics.FromImage(graphbmp)
        printgraph.CopyFromScreen(New Point(Me.Location.X + INICIO.Location.X + GVY.Location.X + 1, Me.Location.Y + INICIO.Location.Y + GVY.Location.Y + 45), New Point(0, 0), copy_Area_Size)
        printgraph.Dispose()
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(graphbmp)
    End Sub

    ''' <summary>
    ''' Screen copy of GXY, sized exactly to its bounds, placed on the clipboard.
    ''' </summary>
    Private Sub GXY_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GXY.DoubleClick
        Dim printgraph As Graphics
        Dim graphbmp As Bitmap
        Dim copy_Area_Size As Size
        copy_Area_Size = New Size(GXY.Bounds.Width, GXY.Bounds.Height)
        graphbmp = New Bitmap(GXY.Bounds.Width, GXY.Bounds.Height)
        printgraph = Graphics.FromImage(graphbmp)
        printgraph.CopyFromScreen(New Point(Me.Location.X + INICIO.Location.X + GXY.Location.X + 1, Me.Location.Y + INICIO.Location.Y + GXY.Location.Y + 45), New Point(0, 0), copy_Area_Size)
        printgraph.Dispose()
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(graphbmp)
    End Sub

    Private Sub UNIT1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT1.CheckedChanged
        ' Unlike LNMV and LOCA, this handler does nothing at all while ESTA_ABRIR is True.
        If ESTA_ABRIR = True Then Exit Sub
        FALSEAR_VEXEMPLO()
        CORBLACK()
        If DIREC(NOME_ACTUAL & "d1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "m1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "a1", 0) <> "" Or
        DIREC(NOME_ACTUAL & "d2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "m2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "a2", 0) <> "" Or
        DIREC(NOME_ACTUAL & "t", 0) <> "" Then
            MessageBox.Show(TX(25), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Information)
            DELETAR()
        End If
        ' LINGUAf is read from LINGUAPROG.Text before LINGUA, LINGUACONTROLOS and DDTT run, and
        ' LINGUAi is read after them. The order of these assignments around those calls must be
        ' kept.
        LINGUAf = LINGUAPROG.Text
        LINGUA()
        LINGUACONTROLOS()
        DDTT()
        ' ESTA_ABRIR is tested again after the calls above, so VERIFICARCOMBOIO and VERIFICARCP
        ' are skipped if the flag became True in the meantime.
        If ESTA_ABRIR = False Then VERIFICARCOMBOIO()
        If ESTA_ABRIR = False Then VERIFICARCP()
        LINGUAi = LINGUAPROG.Text
        ' CONVERTER runs only when the user answers Yes to TX(53). VERIFICARE(True) and
        ' GRAFCOMBOIO run either way, and VERIFICARE can then show its own error message.
        If MessageBox.Show(TX(53), "Radyss", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            CONVERTER()
        End If
        VERIFICARE(True)
        GRAFCOMBOIO()
    End Sub
    Private Sub INICIO_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INICIO.MouseDown
        ' While ESTA_FILMAR is True, any mouse press on the tab control selects TABPAGE1 again.
        If ESTA_FILMAR = True Then INICIO.SelectedTab = TABPAGE1
    End Sub

    Private Sub XYAEX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYAEX.CheckedChanged
        ' XYAEX may stay checked only while at least one of XYVMAXX, XYVMINX or XYVABSX is
        ' checked, and all four handlers apply this same test. Unchecking XYAEX here raises its
        ' own handler, so GXY can be redrawn twice in one change.
        If XYAEX.Checked And XYVMAXX.Checked = False And XYVMINX.Checked = False And XYVABSX.Checked = False Then XYAEX.Checked = False
        If ESTA_ABRIR = False Then
            ' Redraws GXY by clearing it, starting it again and then clearing its table, in that
            ' order.
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub XYVMAXX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYVMAXX.CheckedChanged
        ' Same rule as in the XYAEX handler. Unchecking the last of the three value options also
        ' unchecks XYAEX.
        If XYAEX.Checked And XYVMAXX.Checked = False And XYVMINX.Checked = False And XYVABSX.Checked = False Then XYAEX.Checked = False
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub XYVMINX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYVMINX.CheckedChanged
        ' Same rule again, applied when XYVMINX changes.
        If XYAEX.Checked And XYVMAXX.Checked = False And XYVMINX.Checked = False And XYVABSX.Checked = False Then XYAEX.Checked = False
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub XYVABSX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYVABSX.CheckedChanged
        ' Same rule again, applied when XYVABSX changes.
        If XYAEX.Checked And XYVMAXX.Checked = False And XYVMINX.Checked = False And XYVABSX.Checked = False Then XYAEX.Checked = False
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub

    Private Sub VYVGERX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VYVGERX.CheckedChanged
        ' VYVGERX may stay checked only while VYVMAXX or VYVMINX is checked. This test is repeated
        ' in both of their handlers.
        If VYVGERX.Checked And VYVMAXX.Checked = False And VYVMINX.Checked = False Then VYVGERX.Checked = False
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub VYVMAXX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VYVMAXX.CheckedChanged
        ' For example, with VYVGERX and only VYVMAXX checked, unchecking VYVMAXX unchecks VYVGERX,
        ' and that raises a second GVY redraw.
        If VYVGERX.Checked And VYVMAXX.Checked = False And VYVMINX.Checked = False Then VYVGERX.Checked = False
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub VYVMINX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VYVMINX.CheckedChanged
        ' Same rule as the VYVGERX handler, applied when VYVMINX changes.
        If VYVGERX.Checked And VYVMAXX.Checked = False And VYVMINX.Checked = False Then VYVGERX.Checked = False
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub

    Private Sub FDX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FDX.CheckedChanged
        ' Any change to the five film options redraws GFILME in the same LIMPAR, START and CLEAN
        ' order.
        If ESTA_ABRIR = False Then
            LIMPARGFILME()
            STARTGFILME()
            TFILMECLEAN()
        End If
    End Sub
    Private Sub FMX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FMX.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGFILME()
            STARTGFILME()
            TFILMECLEAN()
        End If
    End Sub
    Private Sub FAX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FAX.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGFILME()
            STARTGFILME()
            TFILMECLEAN()
        End If
    End Sub
    Private Sub FC1X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FC1X.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGFILME()
            STARTGFILME()
            TFILMECLEAN()
        End If
    End Sub
    Private Sub FC2X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FC2X.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGFILME()
            STARTGFILME()
            TFILMECLEAN()
        End If
    End Sub

    Private Sub RDX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDX.CheckedChanged
        ' These five options only clear the results through RESULTCLEAN. No chart is redrawn.
        If ESTA_ABRIR = False Then
            RESULTCLEAN()
        End If
    End Sub
    Private Sub RMX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMX.CheckedChanged
        If ESTA_ABRIR = False Then
            RESULTCLEAN()
        End If
    End Sub
    Private Sub RAX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RAX.CheckedChanged
        If ESTA_ABRIR = False Then
            RESULTCLEAN()
        End If
    End Sub
    Private Sub RC1X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RC1X.CheckedChanged
        If ESTA_ABRIR = False Then
            RESULTCLEAN()
        End If
    End Sub
    Private Sub RC2X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RC2X.CheckedChanged
        If ESTA_ABRIR = False Then
            RESULTCLEAN()
        End If
    End Sub

    Private Sub YTDX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YTDX.CheckedChanged
        ' Any change to the five YT options redraws GYT.
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub
    Private Sub YTMX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YTMX.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub
    Private Sub YTAX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YTAX.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub
    Private Sub YTC1X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YTC1X.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub
    Private Sub YTC2X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YTC2X.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub
    Private Sub NSX4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NSX4.ValueChanged
        ' A change in the NSX4 value redraws GYT just as the YT checkboxes do.
        If ESTA_ABRIR = False Then
            LIMPARGYT()
            STARTGYT()
            TYTCLEAN()
        End If
    End Sub

    Private Sub XYDX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYDX.CheckedChanged
        ' Any change to the five XY options redraws GXY.
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub XYMX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYMX.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub XYAX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYAX.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub XYC1X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYC1X.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub
    Private Sub XYC2X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYC2X.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGXY()
            STARTGXY()
            TXYCLEAN()
        End If
    End Sub

    Private Sub VYDX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VYDX.CheckedChanged
        ' While RELAT is checked, choosing VYDX forces VYVMINX to be the only visible value
        ' option. Each Checked assignment raises that control's handler, which can redraw GVY
        ' before this handler reaches its own redraw.
        If RELAT.Checked Then
            If VYDX.Checked Then
                VYVMAXX.Visible = False
                VYVMAXX.Checked = False
                VYVMINX.Checked = True
                VYVMINX.Visible = True
            End If
        End If
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub VYMX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VYMX.CheckedChanged
        ' While RELAT is checked, choosing VYMX does the opposite of VYDX: only VYVMAXX stays
        ' visible and checked.
        If RELAT.Checked Then
            If VYMX.Checked Then
                VYVMAXX.Visible = True
                VYVMAXX.Checked = True
                VYVMINX.Checked = False
                VYVMINX.Visible = False
            End If
        End If
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub VYAX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VYAX.CheckedChanged
        ' Any change to the remaining VY options redraws GVY.
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub VYC1X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VYC1X.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub VYC2X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VYC2X.CheckedChanged
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub
    Private Sub NSX6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NSX6.ValueChanged
        ' A change in the NSX6 value redraws GVY.
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub

    Private Sub RELAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RELAT.CheckedChanged
        ' Checking RELAT hides VYAX, forces VYDX and VYVMINX on, and hides and unchecks VYVMAXX.
        ' Because VYVMINX stays checked, the VYVGERX rule is still met. Setting VYDX.Checked also
        ' runs the VYDX handler's RELAT branch.
        If RELAT.Checked Then
            VYAX.Visible = False
            VYDX.Checked = True
            VYVMAXX.Visible = False
            VYVMAXX.Checked = False
            VYVMINX.Checked = True
        Else
            ' Unchecking RELAT only restores visibility. The check states chosen while RELAT was
            ' on stay as they are.
            VYAX.Visible = True
            VYVMAXX.Visible = True
            VYVMINX.Visible = True
        End If
        If ESTA_ABRIR = False Then
            LIMPARGVY()
            STARTGVY()
            TVYCLEAN()
        End If
    End Sub

    Public Function VERIFICACAOENTER(ByVal VE0 As String) As Boolean
        ' Controls.Find searches nested controls by name. If several match, the first is used. If
        ' none match, the array is empty and indexing it raises an exception.
        Dim procurar1() As Control = Controls.Find(VE0, True)
        VALOR_INICIAL = procurar1(0).Text
    End Function
    ''' <summary>
    ''' VERIFICAR_SEPARADORES and VIRGULARTABELAS run before any field is checked. The result starts
    ''' True and each failed check sets it to False without stopping, so every field is still
    ''' validated. For example, if only LX fails, the result is False and one TX(26) message is
    ''' shown when VEF1 is True.
    ''' </summary>
    Public Function VERIFICARE(ByVal VEF1 As Boolean) As Boolean
        VERIFICAR_SEPARADORES(True)
        VIRGULARTABELAS()
        VERIFICARE = True
        AUX1B = VERIFICACAOF("NMVX", True, False, True, NMVX.Minimum, NMVX.Maximum, NMVX.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("LX", True, False, True, LX.Minimum, LX.Maximum, LX.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("NSX", True, False, True, NSX.Minimum, NSX.Maximum, NSX.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("PIDMX", True, False, True, PIDMX.Minimum, PIDMX.Maximum, PIDMX.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("PIAX", True, False, True, PIAX.Minimum, PIAX.Maximum, PIAX.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("PALX", True, False, True, PALX.Minimum, PALX.Maximum, PALX.Increment)
        If AUX1B = False Then VERIFICARE = False
        ' VMAXX, VMINX and IVAX pass 0 where the other fields pass their control's Increment.
        AUX1B = VERIFICACAOF("VMAXX", True, False, True, VMAXX.Minimum, VMAXX.Maximum, 0)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("VMINX", True, False, True, VMINX.Minimum, VMINX.Maximum, 0)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("IVAX", True, False, True, IVAX.Minimum, IVAX.Maximum, 0)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("EX1", True, False, True, EX1.Minimum, EX1.Maximum, EX1.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("IX1", True, False, True, IX1.Minimum, IX1.Maximum, IX1.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("MUCX1", True, False, True, MUCX1.Minimum, MUCX1.Maximum, MUCX1.Increment)
        If AUX1B = False Then VERIFICARE = False
        ' AX1 and AX2 pass False as the fourth argument, while every other field passes True.
        AUX1B = VERIFICACAOF("AX1", True, False, False, AX1.Minimum, AX1.Maximum, AX1.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("EX2", True, False, True, EX2.Minimum, EX2.Maximum, EX2.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("IX2", True, False, True, IX2.Minimum, IX2.Maximum, IX2.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("MUCX2", True, False, True, MUCX2.Minimum, MUCX2.Maximum, MUCX2.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("AX2", True, False, False, AX2.Minimum, AX2.Maximum, AX2.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("NTRX", True, False, True, NTRX.Minimum, NTRX.Maximum, NTRX.Increment)
        If AUX1B = False Then VERIFICARE = False
        AUX1B = VERIFICACAOF("ATRX", True, False, True, ATRX.Minimum, ATRX.Maximum, ATRX.Increment)
        If AUX1B = False Then VERIFICARE = False
        ' The result of VERIFICARCP also counts towards the overall result.
        If VERIFICARCP() = False Then VERIFICARE = False
        ' The error message appears only when VEF1 is True. Callers that pass False get the result
        ' without any dialog.
        If VERIFICARE = False And VEF1 = True Then MessageBox.Show(TX(26), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function
End Class
