' Adds one or two result columns to the right of the first COLUNA columns of grid TVY, and fills
' them row by row. The length of CAS picks what is computed: 1 gives the row maximum, 2 the row
' minimum, 3 both. Rows 0 to 3 get header text from TX, and rows from 4 on get values.
Option Compare Text

Imports System.Drawing.Imaging


Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    Private Sub VYARENVE()
        TVY.Columns.Add(COLUNA + 1, "")
        TVY.Columns(COLUNA + 1).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        TVY.Columns(COLUNA + 1).Width = 65
        TVY.Columns(COLUNA + 1).FillWeight = 0.01

        TVY(COLUNA + 1, 0).Value = TX(47)
        TVY(COLUNA + 1, 1).Value = TX(47)
        TVY(COLUNA + 1, 2).Value = TX(47)

        ' A length of 3 needs a second column at COLUNA+2, so the maximum and minimum each get
        ' their own column.
        If Len(CAS) = 3 Then
            TVY.Columns.Add(COLUNA + 2, "")
            TVY.Columns(COLUNA + 2).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
            TVY.Columns(COLUNA + 2).Width = 65
            TVY.Columns(COLUNA + 2).FillWeight = 0.01

            TVY(COLUNA + 2, 0).Value = TX(47)
            TVY(COLUNA + 2, 1).Value = TX(47)
            TVY(COLUNA + 2, 2).Value = TX(47)
        End If

        If Len(CAS) = 1 Then
            TVY(COLUNA + 1, 3).Value = TX(41)
        ElseIf Len(CAS) = 2 Then
            TVY(COLUNA + 1, 3).Value = TX(42)
        ElseIf Len(CAS) = 3 Then
            TVY(COLUNA + 1, 3).Value = TX(41)
            TVY(COLUNA + 2, 3).Value = TX(42)
        End If

        For INT1 = 4 To (TVY.Rows.Count - 1)
            ' The seeds are reset for every row, so each row's result uses only its own cells.
            If Len(CAS) = 1 Or Len(CAS) = 3 Then AUX4 = -9 * 10 ^ 9
            If Len(CAS) = 2 Or Len(CAS) = 3 Then AUX5 = 9 * 10 ^ 9
            For INT2 = 1 To COLUNA

                If Len(CAS) = 1 Then
                    If AUX4 < CDbl(TVY(INT2, INT1).Value) Then AUX4 = CDbl(TVY(INT2, INT1).Value)

                ElseIf Len(CAS) = 2 Then
                    If AUX5 > CDbl(TVY(INT2, INT1).Value) Then AUX5 = CDbl(TVY(INT2, INT1).Value)

                ElseIf Len(CAS) = 3 Then
                    If AUX4 < CDbl(TVY(INT2, INT1).Value) Then AUX4 = CDbl(TVY(INT2, INT1).Value)
                    ' In case 3 INT2 advances here, so columns are read in pairs. For example,
                    ' with COLUNA 4, columns 1 and 3 feed the maximum and columns 2 and 4 feed the
                    ' minimum.
                    INT2 = INT2 + 1
                    If AUX5 > CDbl(TVY(INT2, INT1).Value) Then AUX5 = CDbl(TVY(INT2, INT1).Value)
                End If

            Next

            If Len(CAS) = 1 Then
                ' The "Scientific" format writes 1234.5 as 1.23E+03.
                TVY(COLUNA + 1, INT1).Value = Format(AUX4, "Scientific")

            ElseIf Len(CAS) = 2 Then
                TVY(COLUNA + 1, INT1).Value = Format(AUX5, "Scientific")

            ElseIf Len(CAS) = 3 Then
                TVY(COLUNA + 1, INT1).Value = Format(AUX4, "Scientific")
                TVY(COLUNA + 2, INT1).Value = Format(AUX5, "Scientific")
            End If
        Next
    End Sub

End Class
