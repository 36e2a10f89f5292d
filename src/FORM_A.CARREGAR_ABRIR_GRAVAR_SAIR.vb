' Sets up and tears down the main form and handles opening, saving and quitting. On load it builds
' the COMBOIOS grid as one hidden column plus three columns per step of SBCOMB.Maximum plus one
' trailing column, fills the CP grid, reads the interface language from registry value "6" under
' HKEY_CURRENT_USER, writes TX texts into the grid cells and clears and restarts the graphs. BOPEN
' reads a file through OPENRAD with ESTA_ABRIR raised, then refreshes the tables and graphs; BSAVE
' writes through SAVERAD. Closing the form and each exit path of BSAIR write the language text to
' value "6" and DIRACTUAL to value "7", call LOGOUTAR and end the program.
Option Compare Text
Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub FORM_A_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Every Crypt call in this file comes right after a GRAVA and CONTADOR assignment. The
        ' write of value "6" uses GRAVA True with 6808, and the load reads value "6" back with
        ' GRAVA False and the same 6808.
        GRAVA = True
        CONTADOR = 6808
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "6", Crypt(LINGUAPROG.Text))
        CONTADOR = 7464
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "7", Crypt(DIRACTUAL))
        ' End stops the program at once, so nothing placed after this line would run.
        LOGOUTAR()
        End
    End Sub
    Private Sub FORM_A_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Radyss" & TIPOFUNCIONAMENTO
        'CRIAR colunas do combois
        COMBOIOS.Columns.Add("", "")
        ' Each step INT1 owns three adjacent columns, starting at (INT1-1)*3+1. For example, INT1
        ' = 2 gives columns 4, 5 and 6.
        For INT1 = 1 To SBCOMB.Maximum
            COMBOIOS.Columns.Add(((INT1 - 1) * 3) + 1, "")
            COMBOIOS.Columns.Add(((INT1 - 1) * 3) + 2, "")
            COMBOIOS.Columns.Add(((INT1 - 1) * 3) + 3, "")
            ' Sorting is turned off, because the rows hold labels at fixed positions (rows 2 to 5
            ' and onward) that a sort would scramble.
            COMBOIOS.Columns((INT1 - 1) * 3 + 1).SortMode = DataGridViewColumnSortMode.NotSortable
            COMBOIOS.Columns((INT1 - 1) * 3 + 2).SortMode = DataGridViewColumnSortMode.NotSortable
            COMBOIOS.Columns((INT1 - 1) * 3 + 3).SortMode = DataGridViewColumnSortMode.NotSortable
            COMBOIOS.Columns((INT1 - 1) * 3 + 1).FillWeight = 0.01
            COMBOIOS.Columns((INT1 - 1) * 3 + 2).FillWeight = 0.01
            COMBOIOS.Columns((INT1 - 1) * 3 + 3).FillWeight = 0.01
        Next INT1
        COMBOIOS.Columns.Add(((SBCOMB.Maximum + 1) - 1) * 3 + 1, "")
        COMBOIOS.Columns(CStr(((SBCOMB.Maximum + 1) - 1) * 3 + 1)).SortMode = DataGridViewColumnSortMode.NotSortable
        COMBOIOS.Columns(CStr(((SBCOMB.Maximum + 1) - 1) * 3 + 1)).FillWeight = 0.01
        ' Only the first group, columns 1 to 3, stays visible. Column 0 and everything from column
        ' 4 on are hidden.
        COMBOIOS.Columns(0).Visible = False
        For INT1 = 4 To COMBOIOS.Columns.Count - 1
            COMBOIOS.Columns(INT1).Visible = False
        Next
        COMBOIOS.Columns(1).Visible = True
        COMBOIOS.Columns(2).Visible = True
        COMBOIOS.Columns(3).Visible = True
        COMBOIOS.Columns(CStr(((SBCOMB.Maximum + 1) - 1) * 3 + 1)).Visible = False
        'colocar combois
        For INT1 = 0 To 105
            COMBOIOS.Rows.Add()
        Next INT1
        COMBOIOS.Rows(0).Visible = False
        COMBOIOS.Rows(1).Visible = False
        For INT1 = 0 To 20
            CP.Rows.Add()
            If INT1 > 0.5 Then
                CP(0, INT1).Value = CStr(INT1)
            End If
        Next INT1
        ' Only CP rows 0 and 1 remain visible. Rows 2 to 20 are hidden.
        For INT1 = 2 To 20
            CP.Rows(INT1).Visible = False
        Next INT1
        ' The value cell of row 0 and every number cell in column 0 are made read-only and painted
        ' in the Control colour, so they look like labels.
        CP(1, 0).ReadOnly = True
        CP(1, 0).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
        CP(1, 0).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)

        For INT1 = 0 To 20
            CP(0, INT1).ReadOnly = True
            CP(0, INT1).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            CP(0, INT1).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
        Next INT1
        FAZER_VEXEMPLO(False)
        ' If registry value "6" is missing, the language defaults to English. If it is present, it
        ' is read back through Crypt.
        If Not My.Computer.Registry.GetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "6", Nothing) Is Nothing Then
            GRAVA = False
            CONTADOR = 6808
            LINGUAi = Crypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "6", Nothing))
            ' Any stored text outside the six accepted language names falls back to English.
            If LINGUAi <> "English" And LINGUAi <> "Espanol" And LINGUAi <> "Français" And LINGUAi <> "Italiano" And LINGUAi <> "Português" And LINGUAi <> "Português (Brasil)" Then LINGUAi = "English"
            LINGUAf = LINGUAi
            ' LINGUAi and LINGUAf start out equal. CHECKLINGUA's result becomes the text of the
            ' language selector.
            LINGUAPROG.Text = CHECKLINGUA(LINGUAi)
        Else
            LINGUAi = "English"
            LINGUAf = LINGUAi
            LINGUAPROG.Text = CHECKLINGUA(LINGUAi)
        End If
        ' These TX labels are written only after the language has been chosen above.
        For INT1 = 1 To SBCOMB.Maximum
            ' In each group, row 2 of the first column gets TX(24), and row 4 of the first column
            ' becomes a read-only grey cell.
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 2).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 2).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 2).Value = TX(24)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 2).ReadOnly = True
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 4).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 4).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 4).ReadOnly = True

            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 2).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 2).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 2).ReadOnly = True

            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 3).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 2, 3).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 3).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 3).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 2, 3).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 3).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 3).Value = TX(17)
            COMBOIOS.Item(((INT1 - 1) * 3) + 2, 3).Value = TX(18)
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 3).Value = TX(19)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 3).ReadOnly = True
            COMBOIOS.Item(((INT1 - 1) * 3) + 2, 3).ReadOnly = True
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 3).ReadOnly = True

            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 5).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 2, 5).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 5).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 5).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 2, 5).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 5).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 5).Value = TX(20)
            COMBOIOS.Item(((INT1 - 1) * 3) + 2, 5).Value = TX(21)
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 5).Value = TX(22)
            COMBOIOS.Item(((INT1 - 1) * 3) + 1, 5).ReadOnly = True
            COMBOIOS.Item(((INT1 - 1) * 3) + 2, 5).ReadOnly = True
            COMBOIOS.Item(((INT1 - 1) * 3) + 3, 5).ReadOnly = True

            ' Rows.Count - 6 is 100 for the 106 rows added above. INT2 therefore runs from 1 to
            ' 100 and labels rows 6 to 105 of the group's first column as INT2 followed by TX(23).
            ' For example, row 6 gets "1" & TX(23).
            For INT2 = 1 To COMBOIOS.Rows.Count - 6
                COMBOIOS.Item(((INT1 - 1) * 3) + 1, (5 + INT2)).Value = INT2 & TX(23)

                COMBOIOS.Item(((INT1 - 1) * 3) + 1, (5 + INT2)).Style.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
                COMBOIOS.Item(((INT1 - 1) * 3) + 1, (5 + INT2)).Style.SelectionBackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
                COMBOIOS.Item(((INT1 - 1) * 3) + 1, (5 + INT2)).ReadOnly = True
            Next INT2
        Next INT1
        ' CP headers and its row-0 label come from the TX texts.
        CP.Columns(0).HeaderText = TX(55)
        CP.Columns(1).HeaderText = TX(56)
        CP.Item(0, 0).Value = TX(16)
        ' The LCX list gets one entry per step, "1_..." through SBCOMB.Maximum & "_...".
        For INT1 = 1 To SBCOMB.Maximum
            LCX.Items.Add(INT1 & "_...")
        Next INT1

        ' The four graphs are first cleared and then started, in the same order each time. After
        ' that the result and table areas are cleaned.
        LIMPARGFILME()
        LIMPARGYT()
        LIMPARGVY()
        LIMPARGXY()

        STARTGFILME()
        STARTGYT()
        STARTGVY()
        STARTGXY()

        RESULTCLEAN()
        TFILMECLEAN()
        TYTCLEAN()
        TXYCLEAN()
        TVYCLEAN()

        DDTT()

        INICIO.SelectedIndex = 0

        ' The image is loaded only when DIREC returns a non-empty result for the file path under
        ' Images.
        If DIREC(My.Application.Info.DirectoryPath & DS & "Images" & DS & "Radyss_i1.wmf", 0) <> "" Then
            Image1.ImageLocation = My.Application.Info.DirectoryPath & DS & "Images" & DS & "Radyss_i1.wmf"
            Image1.Load()
        End If
        CORBLACK()
    End Sub

    ''' <summary>
    ''' F2, F3 and F4 call the open, save and about handlers directly, with the matching button as
    ''' sender.
    ''' </summary>
    Private Sub FORM_A_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            BOPEN_Click(BOPEN, New System.EventArgs())
        ElseIf KeyCode = System.Windows.Forms.Keys.F3 Then
            BSAVE_Click(BSAVE, New System.EventArgs())
        ElseIf KeyCode = System.Windows.Forms.Keys.F4 Then
            BSOBRE_Click(BSOBRE, New System.EventArgs())
        End If
    End Sub

    Private Sub BOPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BOPEN.Click
        Dim STREAM_FICHEIRO As System.IO.StreamReader
        Dim STREAM_ENTRADA As System.IO.FileStream
        VERIFICAR_SEPARADORES(True)

        Abrir_Ficheiro()

        If DIREC(NOME_ACTUAL, 0) <> "" And FILEAUX <> "" Then
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            ' FAZER_VEXEMPLO(False) runs before the new file is read.
            FAZER_VEXEMPLO(False)

            ' Encoding.Default is the system's ANSI code page under .NET Framework. The save paths
            ' use the same encoding, so files read back the way they were written.
            STREAM_ENTRADA = New System.IO.FileStream(NOME_ACTUAL, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            STREAM_FICHEIRO = New System.IO.StreamReader(STREAM_ENTRADA, System.Text.Encoding.Default)
            STREAM_FICHEIRO.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            ESTA_ABRIR = True
            ' A file that can't be read is closed again and leaves the handlers working.
            Try
                OPENRAD(STREAM_FICHEIRO)
            Catch
                ESTA_ABRIR = False
                Throw
            Finally
                STREAM_FICHEIRO.Close()
            End Try

            ' ACTUALLINGUA is compared with the selector after OPENRAD has run. If they differ,
            ' the current selector text goes into LINGUAi and the selector is switched to
            ' ACTUALLINGUA.
            If ACTUALLINGUA <> LINGUAPROG.Text Then
                LINGUAi = LINGUAPROG.Text
                LINGUAPROG.Text = CHECKLINGUA(ACTUALLINGUA)
            End If
            ESTA_ABRIR = False
            ' After the flag is lowered, the tables, train data, check box texts and DDTT are
            ' refreshed in this order.
            VIRGULARTABELAS()

            VERIFICARCOMBOIO()
            CHECKBOXESTEXT()
            DDTT()

            ' The message starts with TX(32) when VERIFICARE(True) holds, and TX(26) otherwise.
            ' When TESTAR_VEXEMPLO(True) holds, the form is coloured with CORBLUE and TX(11) is
            ' added after a blank line.
            If VERIFICARE(True) = True Then
                AUX1T = TX(32)
            Else
                AUX1T = TX(26)
            End If


            If TESTAR_VEXEMPLO(True) Then
                CORBLUE()
                System.Windows.Forms.MessageBox.Show(AUX1T & vbLf & vbLf & TX(11), "Radyss", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Else
                CORBLACK()
                System.Windows.Forms.MessageBox.Show(AUX1T, "Radyss", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End If

            ' GRAFCOMBOIO redraws only after the user has dismissed the message box.
            GRAFCOMBOIO()
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
            GC.Collect()
        End If

    End Sub

    Private Sub BSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BSAVE.Click
        Dim STREAM_FICHEIRO As System.IO.StreamWriter
        Dim STREAM_ENTRADA As System.IO.FileStream

        ' AUX5T keeps the name in use before the dialog, so a rename can be detected.
        AUX5T = NOME_ACTUAL
        Gravar_Ficheiro()

        ' Nothing is written unless Gravar_Ficheiro left both NOME_ACTUAL and FILEAUX non-empty.
        If NOME_ACTUAL <> "" And FILEAUX <> "" Then

            If AUX5T <> NOME_ACTUAL Then DELETAR()

            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            DELETAR()

            ' FALSEAR_VEXEMPLO and CORBLACK run before the write, so the saved state and the form
            ' colour match a non-example document.
            FALSEAR_VEXEMPLO()
            CORBLACK()
            ' FileMode.Create makes a new file or truncates an existing one, so the file holds
            ' only what SAVERAD writes.
            STREAM_ENTRADA = New System.IO.FileStream(NOME_ACTUAL, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            STREAM_FICHEIRO = New System.IO.StreamWriter(STREAM_ENTRADA, System.Text.Encoding.Default)
            STREAM_FICHEIRO.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            SAVERAD(STREAM_FICHEIRO)
            STREAM_FICHEIRO.Close()
            ' VERIFICARE is called with False here, where the open path uses True. Its result is
            ' kept in AUX1B.
            AUX1B = VERIFICARE(False)
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow

        End If
    End Sub

    ''' <summary>
    ''' There are three ways out after the first Yes: save and exit, exit without saving, or exit at
    ''' once when TESTAR_VEXEMPLO(True) holds. Answering No to the first question keeps the form
    ''' open.
    ''' </summary>
    Private Sub BSAIR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BSAIR.Click
        Dim STREAM_FICHEIRO As System.IO.StreamWriter
        Dim STREAM_ENTRADA As System.IO.FileStream
        Dim AUXRA As DialogResult
        ' The confirmation text is the button's tooltip, a full stop, a blank line and TX(1).
        AUXRA = System.Windows.Forms.MessageBox.Show(ToolTip1.GetToolTip(BSAIR) & "." & Chr(10) & Chr(10) & TX(1), "Radyss", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
        If AUXRA = System.Windows.Forms.DialogResult.Yes Then
            ' The save question (TX(2)) is asked only when TESTAR_VEXEMPLO(True) is false.
            If Not TESTAR_VEXEMPLO(True) Then
                If System.Windows.Forms.MessageBox.Show(TX(2), "Radyss", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' A save on exit needs a non-empty DIREC result for NOME_ACTUAL. If it is
                    ' empty, TX(3) is shown and the program keeps running.
                    If DIREC(NOME_ACTUAL, 0) <> "" Then
                        STREAM_ENTRADA = New System.IO.FileStream(NOME_ACTUAL, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                        STREAM_FICHEIRO = New System.IO.StreamWriter(STREAM_ENTRADA, System.Text.Encoding.Default)
                        STREAM_FICHEIRO.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
                        SAVERAD(STREAM_FICHEIRO)
                        STREAM_FICHEIRO.Close()

                        ' Each exit path repeats the registry writes and LOGOUTAR from FormClosed
                        ' before End, because End stops the program at once.
                        GRAVA = True
                        CONTADOR = 6808
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "6", Crypt(LINGUAPROG.Text))
                        CONTADOR = 7464
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "7", Crypt(DIRACTUAL))

                        LOGOUTAR()
                        GC.Collect()
                        End
                    Else
                        System.Windows.Forms.MessageBox.Show(TX(3), "Radyss", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop)
                    End If
                Else
                    ' The user declined to save, so the program exits without writing the file.
                    GRAVA = True
                    CONTADOR = 6808
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "6", Crypt(LINGUAPROG.Text))
                    CONTADOR = 7464
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "7", Crypt(DIRACTUAL))

                    LOGOUTAR()
                    GC.Collect()
                    End
                End If
            Else
                ' When TESTAR_VEXEMPLO(True) holds, the program exits without offering to save.
                GRAVA = True
                CONTADOR = 6808
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "6", Crypt(LINGUAPROG.Text))
                CONTADOR = 7464
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "7", Crypt(DIRACTUAL))

                LOGOUTAR()
                GC.Collect()
                End
            End If
        End If
    End Sub

End Class
