' Exports a range of DataGridView cells to a comma-separated file picked through a save dialog,
' hiding a button and cycling a progress bar while rows are written. The form also holds a COM
' release helper, NADAR, which turns empty-text cells in column blocks into Nothing, and
' CHECKLINGUA, which checks a name against the LINGUAPROG list. Option Compare Text makes the
' string comparisons here ignore case.
Option Compare Text
Imports System.IO

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form


    '=======================================================================================================================================================================================================
    Public Sub GRAVARPARACSV(ByVal GPE1 As System.Windows.Forms.DataGridView, ByVal GPE2 As Integer, ByVal GPE3 As Integer, ByVal GPE4 As Integer, ByVal GPE5 As Integer, ByVal GPE9 As Windows.Forms.Button, ByVal GPE10 As ProgressBar)
        ' Rows GPE2 to GPE3 and columns GPE4 to GPE5 are written, both ends included, one text
        ' line per row; a cancelled dialog or empty name leaves before any file is touched.
        dlgsaveas.DefaultExt = "csv"
        dlgsaveas.InitialDirectory = DIRACTUAL
        dlgsaveas.FileName = ""
        dlgsaveas.Filter = TX(9) & " (*.csv)|*.csv"
        dlgsaveas.FilterIndex = 0
        dlgsaveas.OverwritePrompt = True
        AUX1T = ""
        If dlgsaveas.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        If dlgsaveas.FileName = "" Then
            Exit Sub
        End If
        AUX1T = dlgsaveas.FileName
        'delete the existed file
        Try
            ' An existing file is removed first; if that fails AUX1T is cleared, so the block
            ' below is skipped and nothing is written.
            If DIREC(AUX1T, 0) <> "" Then My.Computer.FileSystem.DeleteFile(AUX1T, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch
            AUX1T = ""
        End Try
        If AUX1T <> "" Then
            Dim cursorValue As Cursor
            cursorValue = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
            Dim sWriter As StreamWriter
            Dim fStream As FileStream
            fStream = New FileStream(AUX1T, FileMode.Create, FileAccess.Write)
            sWriter = New StreamWriter(fStream, System.Text.Encoding.Default)
            sWriter.BaseStream.Seek(0, SeekOrigin.Begin)
            ' Without a bar a detached one counts the steps, so the loop needs no checks.
            If IsNothing(GPE10) Then GPE10 = New ProgressBar
            ' The bar's own maximum is kept so the Finally block can restore it after the export
            ' sets it to 30.
            Dim oldMAX As Integer = GPE10.Maximum
            ' The stream, the button, the bar and the cursor are restored even if a cell can't
            ' be written.
            Try
            If Not IsNothing(GPE9) Then GPE9.Visible = False
            If Not IsNothing(GPE10) Then GPE10.Visible = True
            GPE10.Value = 0
            GPE10.Maximum = 30
            ' Each end is capped at the grid's last index, so a range running past the grid stops
            ' at its final row or column.
            GPE3 = Math.Min(GPE3, GPE1.Rows.Count - 1) 'IF YOU GIVE -1 it means all
            GPE5 = Math.Min(GPE5, GPE1.Columns.Count - 1) 'IF YOU GIVE -1 it means all
            For LINHA = GPE2 To GPE3
                AUX1T = ""
                For COLUNA = GPE4 To GPE5
                    ' A comma goes before every field but the first, so cells a, b and c give
                    ' a,b,c with no trailing separator.
                    If COLUNA > GPE4 Then AUX1T = AUX1T & ","
                    If IsNothing(GPE1.Item(COLUNA, LINHA).Value) Then
                        AUX2T = ""
                    Else
                        AUX2T = GPE1.Item(COLUNA, LINHA).Value
                    End If
                    ' Quoting keeps an embedded comma, quote or line break from splitting the
                    ' field, and a quote inside is doubled.
                    If AUX2T.Contains(",") Or AUX2T.Contains(Chr(34)) Or AUX2T.Contains(vbCr) Or AUX2T.Contains(vbLf) Then
                        ' For example, the value 5,2 is written as "5,2".
                        AUX2T = Chr(34) & Replace(AUX2T, Chr(34), Chr(34) & Chr(34)) & Chr(34)
                    End If
                    AUX1T = AUX1T & AUX2T
                Next
                sWriter.WriteLine(AUX1T)
                ' The bar counts 0 to 30 and then wraps to 0, so it loops every 31 rows instead of
                ' showing how far the export has come.
                If GPE10.Value + 1 > GPE10.Maximum Then
                    GPE10.Value = 0
                Else
                    GPE10.Value = GPE10.Value + 1
                End If
                GPE10.Refresh()
            Next
            Finally
            GPE10.Value = 0
            GPE10.Maximum = oldMAX
            If Not IsNothing(GPE9) Then GPE9.Visible = True
            If Not IsNothing(GPE10) Then GPE10.Visible = False
            sWriter.Close()
            Cursor.Current = cursorValue
            End Try
        End If

    End Sub
    '=======================================================================================================================================================================================================
    Private Sub ReleaseObject(ByVal obj As Object)
        ' Releases a COM reference through Marshal, swallowing any error, and forces a garbage
        ' collection in every case.
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    '=======================================================================================================================================================================================================
    Public Sub NADAR(ByVal NADAR1 As System.Windows.Forms.DataGridView, ByVal NADAR2 As Integer, ByVal NADAR3 As Integer)

        ' Column bounds depend on the grid's name: COMBOIOS blocks are three columns wide (1 to
        ' 3), CP blocks one column wide.
        Dim COL1 As Integer
        Dim COL2 As Integer
        If NADAR1.Name = "COMBOIOS" Then
            COL1 = 1
            COL2 = 3
        ElseIf NADAR1.Name = "CP" Then
            COL1 = 1
            COL2 = 1
        End If

        Dim REFERENCIA As Integer

        With NADAR1
            For MUDA = NADAR2 To NADAR3
                ' Block MUDA starts REFERENCIA columns further right; for COMBOIOS, MUDA = 2 gives
                ' (2 - 1) * 3 = 3, so columns 4 to 6 are cleared.
                REFERENCIA = (MUDA - 1) * (COL2 - COL1 + 1)
                ' Row 0 is skipped; only rows from index 1 on are cleared.
                For INT1 = 1 To .Rows.Count - 1
                    For INT2 = COL1 + REFERENCIA To COL2 + REFERENCIA
                        ' A cell whose value converts to an empty string is set to Nothing; cells
                        ' already Nothing are left alone.
                        If (Not IsNothing(.Item(INT2, INT1).Value)) AndAlso (CStr(.Item(INT2, INT1).Value) = "") Then .Item(INT2, INT1).Value = Nothing
                    Next
                Next
            Next
        End With

    End Sub
    '=======================================================================================================================================================================================================
    Function CHECKLINGUA(ByVal CLI1 As String) As String

        Dim KONTA As Integer
        ' With no match the loop ends with KONTA equal to the item count, which the test below
        ' uses to tell a match from none.
        For KONTA = 0 To LINGUAPROG.Items.Count - 1
            If LINGUAPROG.Items.Item(KONTA) = CLI1 Then Exit For
        Next

        If KONTA <= LINGUAPROG.Items.Count - 1 Then
            Return CLI1
        Else
            ' Without a match, the entry at index 1 is the fallback. A list of fewer than two
            ' entries gives an empty string, which LINGUAR reads as English.
            If LINGUAPROG.Items.Count >= 2 Then
                Return LINGUAPROG.Items.Item(1)
            Else
                Return ""
            End If
        End If

    End Function
    '=======================================================================================================================================================================================================

End Class
