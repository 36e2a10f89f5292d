' Validates form input and applies language text to the form's controls. VERIFICACAOF checks and
' normalizes one control's text, colouring it pink on failure and white on success. VERIFICARCP
' and VERIFICARCOMBOIO check two grids and write a TX(33) or TX(34) status into each. LINGUA and
' LINGUACONTROLOS reload language strings and relabel the grids, using the same three-column block
' layout that VERIFICARCOMBOIO reads. The methods share form-level fields such as AUX1B, INT1,
' INT2 and INT3 as scratch variables, so calling one from inside another's loop would overwrite
' its counters.
Option Compare Text
Option Explicit On


Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System
Imports VB = Microsoft.VisualBasic

Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the control named VER0 anywhere among the form's nested controls and returns False,
    ''' colouring it pink, at the first rule it breaks. VER4 and VER5 are inclusive bounds, VER3
    ''' rounds to a whole number and VER6, when positive, is a step size. ESTA_ABRIR is forced True
    ''' while the text is rewritten and put back to its prior value on every exit path.
    ''' </summary>
    Public Function VERIFICACAOF(ByVal VER0 As String, ByVal VER1 As Boolean, ByVal VER2 As Boolean, ByVal VER3 As Boolean, ByVal VER4 As Double, ByVal VER5 As Double, ByVal VER6 As Double) As Boolean 'Ver1-numerico ver2-enable
        Dim DEVOLVER As Boolean

        Dim TEMP2 As Double

        Dim AXEST As Boolean

        AXEST = ESTA_ABRIR

        ESTA_ABRIR = True

        Dim VER(0) As Control


        DEVOLVER = True

        VER = Controls.Find(VER0, True)

        If VER1 = True Then

            ' Every separator becomes a comma when VIRGULA returns True and a point otherwise, so
            ' the later checks see a single form.
            If VIRGULA() = True Then
                VER(0).Text = Replace(VER(0).Text, ".", ",")
            Else
                VER(0).Text = Replace(VER(0).Text, ",", ".")
            End If
        End If
        If VER1 = True Then
            ' A trailing sign on text longer than one character replaces the whole text with
            ' AUX1T.
            If Len(VER(0).Text) > 1 And RIGHTF(VER(0).Text, 1) = "-" Then VER(0).Text = AUX1T
            If Len(VER(0).Text) > 1 And RIGHTF(VER(0).Text, 1) = "+" Then VER(0).Text = AUX1T
            ' Half-typed numbers are completed: a leading separator gains a zero and a trailing
            ' one is dropped, so ",5" becomes "0,5" and "3." becomes "3".
            If LEFTF(VER(0).Text, 1) = "." Or LEFTF(VER(0).Text, 1) = "," Then VER(0).Text = "0" & VER(0).Text
            If RIGHTF(VER(0).Text, 1) = "." Or RIGHTF(VER(0).Text, 1) = "," Then VER(0).Text = LEFTF(VER(0).Text, Len(VER(0).Text) - 1)

            ' Strips leading zeros while a digit follows, so "007" becomes "7", while a lone "0"
            ' is kept.
            Do While Len(VER(0).Text) > 1 And LEFTF(VER(0).Text, 1) = "0" And ENumerico(Mid(VER(0).Text, 2, 1)) = True
                VER(0).Text = RIGHTF(VER(0).Text, Len(VER(0).Text) - 1)
            Loop
            If ENumerico(VER(0).Text) = False Then
                DEVOLVER = False
                VER(0).BackColor = Color.Pink
                ESTA_ABRIR = AXEST
                GoTo FIMCZ
            End If
            If VER(0).Text < VER4 Then
                DEVOLVER = False
                VER(0).BackColor = Color.Pink
                ESTA_ABRIR = AXEST
                GoTo FIMCZ
            End If
            If VER(0).Text > VER5 Then
                DEVOLVER = False
                VER(0).BackColor = Color.Pink
                ESTA_ABRIR = AXEST
                GoTo FIMCZ
            End If
            ' CInt rounds to the nearest integer, with halves going to the even neighbour.
            If VER3 = True Then VER(0).Text = CInt(VER(0).Text)

            ' Snaps the value to the grid VER4 + k*VER6 and clamps it into the bounds. With VER4 =
            ' 0, VER6 = 0.5 and text 1.3, 1.3 / 0.5 = 2.6 rounds to 3, giving 1.5.
            If VER6 > 0 Then


                TEMP2 = VER(0).Text
                VER(0).Text = Math.Min(VER5, Math.Max(VER4, CInt((TEMP2 - VER4) / VER6) * VER6 + VER4))
                ESTA_ABRIR = AXEST

            End If
        Else


            ' Non-numeric fields must be non-empty only when VER2 is False.
            If VER2 = False Then


                If VER(0).Text = "" Then

                    DEVOLVER = False
                    VER(0).BackColor = Color.Pink
                    ESTA_ABRIR = AXEST
                    GoTo FIMCZ

                End If

            End If

        End If

        VER(0).BackColor = Color.White
        ESTA_ABRIR = AXEST

FIMCZ:

        VERIFICACAOF = DEVOLVER

    End Function
    ''' <summary>
    ''' Accepts the CP grid when column 1 holds numbers in rows 1 to NTRX.Value that sum to 1 within
    ''' 0.00001, or whenever NTRX.Value is 1. The verdict text goes into cell (1, 0).
    ''' </summary>
    Public Function VERIFICARCP() As Boolean

        VERIFICAR_SEPARADORES(True)
        VERIFICARCP = True
        With CP
            AUX1B = True
            For INT1 = 1 To NTRX.Value
                If ENumerico(.Item(1, INT1).Value) = False Then AUX1B = False
            Next INT1

            If AUX1B = True Then

                AUX2 = 0
                For INT1 = 1 To NTRX.Value

                    AUX2 = AUX2 + CDbl(.Item(1, INT1).Value)

                Next INT1
                If Math.Abs(AUX2 - 1) > 0.00001 Then AUX1B = False

            End If

            If NTRX.Value = 1 Then AUX1B = True

            If AUX1B = True Then
                .Item(1, 0).Value = TX(33)
            Else
                .Item(1, 0).Value = TX(34)
            End If

            If AUX1B = False Then VERIFICARCP = False
        End With

    End Function

    ''' <summary>
    ''' Checks each three-column block of COMBOIOS; block n uses columns 3n-2, 3n-1 and 3n, so block
    ''' 2 uses columns 4, 5 and 6. A status is written into the block's third column at row 2, and
    ''' the function returns False if any block fails. Rows 6 onward hold value pairs in the second
    ''' and third columns.
    ''' </summary>
    Public Function VERIFICARCOMBOIO() As Boolean
        VERIFICAR_SEPARADORES(True)
        VERIFICARCOMBOIO = True
        Dim T As DataGridView = COMBOIOS

        For INT10 = 1 To SBCOMB.Maximum

            AUX1B = True
            If ENumerico(T.Item((INT10 - 1) * 3 + 2, 4).Value) = False Then

                AUX1B = False

            End If

            If ENumerico(T.Item((INT10 - 1) * 3 + 3, 4).Value) = False Then

                AUX1B = False

            End If
            If AUX1B = True Then

                If IsNothing(T.Item((INT10 - 1) * 3 + 2, 2).Value) Then AUX1B = False

            End If

            ' A name still containing "..." fails.
            If T.Item((INT10 - 1) * 3 + 2, 2).Value <> Replace(T.Item((INT10 - 1) * 3 + 2, 2).Value, "...", "") Then AUX1B = False

            If AUX1B = True Then
                For INT2 = 1 To SBCOMB.Maximum

                    ' Names must be unique across blocks, and Option Compare Text makes this
                    ' comparison case-insensitive.
                    If T.Item((INT2 - 1) * 3 + 2, 2).Value = T.Item((INT10 - 1) * 3 + 2, 2).Value And Not IsNothing(T.Item((INT10 - 1) * 3 + 2, 2).Value) And Not INT2 = INT10 Then AUX1B = False

                Next INT2
            End If
            If AUX1B = True Then

                For INT2 = 6 To T.Rows.Count - 1

                    If Not ENumerico(T.Item((INT10 - 1) * 3 + 2, INT2).Value) And Not IsNothing(T.Item((INT10 - 1) * 3 + 2, INT2).Value) Then AUX1B = False
                    If Not ENumerico(T.Item((INT10 - 1) * 3 + 3, INT2).Value) And Not IsNothing(T.Item((INT10 - 1) * 3 + 3, INT2).Value) Then AUX1B = False

                Next INT2
            End If


            If AUX1B = True Then

                For INT2 = 6 To T.Rows.Count - 1

                    If (IsNothing(T.Item((INT10 - 1) * 3 + 2, INT2).Value) And Not IsNothing(T.Item((INT10 - 1) * 3 + 3, INT2).Value)) Or (Not IsNothing(T.Item((INT10 - 1) * 3 + 2, INT2).Value) And IsNothing(T.Item((INT10 - 1) * 3 + 3, INT2).Value)) Then AUX1B = False

                Next INT2

            End If


            If AUX1B = True Then
                ' Finds the first empty third-column cell from row 6. If none is empty, the loop
                ' ends with INT2 equal to Rows.Count, so rows 6 to INT2 - 1 are the filled run. A
                ' filled cell after a gap fails the block.
                For INT2 = 6 To T.Rows.Count - 1
                    If IsNothing(T.Item((INT10 - 1) * 3 + 3, INT2).Value) Then Exit For
                Next INT2

                If INT2 < T.Rows.Count Then

                    For INT3 = INT2 To T.Rows.Count - 1
                        If Not IsNothing(T.Item((INT10 - 1) * 3 + 3, INT3).Value) Then Exit For
                    Next INT3

                    If INT3 < T.Rows.Count Then

                        AUX1B = False

                    End If

                End If
            End If

            If AUX1B = True Then


                For INT3 = 6 To INT2 - 2

                    If CDbl(T.Item((INT10 - 1) * 3 + 3, INT3).Value) >= CDbl(T.Item((INT10 - 1) * 3 + 3, INT3 + 1).Value) Then AUX1B = False

                Next INT3
            End If

            ' Shifts the run to start at zero, rounded to 3 decimals, so 2, 5, 9.5 become 0, 3,
            ' 7.5. The strict rise checked above is kept.
            If AUX1B = True And ENumerico(T.Item((INT10 - 1) * 3 + 3, 6).Value) = True Then
                AUX4 = T.Item((INT10 - 1) * 3 + 3, 6).Value
                For INT3 = 6 To INT2 - 1
                    T.Item((INT10 - 1) * 3 + 3, INT3).Value = CStr(Math.Round(CDbl(T.Item((INT10 - 1) * 3 + 3, INT3).Value) - AUX4, 3))
                Next INT3

            End If

            ' AUX4 totals the second column and AUX5 tracks its largest value. A zero total fails
            ' the block, and so does an empty run, whose row 6 third-column cell is not "0".
            If AUX1B = True Then
                AUX4 = 0
                AUX5 = -999999999
                For INT3 = 6 To INT2 - 1
                    AUX4 = AUX4 + CDbl(T.Item((INT10 - 1) * 3 + 2, INT3).Value)
                    If AUX5 < CDbl(T.Item((INT10 - 1) * 3 + 2, INT3).Value) Then AUX5 = CDbl(T.Item((INT10 - 1) * 3 + 2, INT3).Value)
                Next INT3
                If AUX4 = 0 Then AUX1B = False
                If Not CStr(T.Item((INT10 - 1) * 3 + 3, 6).Value) = "0" Then AUX1B = False
            End If


            If AUX1B = True Then

                ' The first value must be at least a third of the largest; with a maximum of 9 it
                ' must be 3 or more.
                If CDbl(T.Item((INT10 - 1) * 3 + 2, 6).Value) < AUX5 / 3 Then AUX1B = False
            End If

            ' The run's last position, which is its span after the shift, goes into the first
            ' column at row 4. A failed block has that cell cleared.
            If AUX1B = True Then

                T.Item((INT10 - 1) * 3 + 1, 4).Value = T.Item((INT10 - 1) * 3 + 3, INT2 - 1).Value

            Else
                T.Item((INT10 - 1) * 3 + 1, 4).Value = Nothing
            End If

            If AUX1B = True Then

                T.Item((INT10 - 1) * 3 + 3, 2).Value = TX(33)

            Else
                T.Item((INT10 - 1) * 3 + 3, 2).Value = TX(34)
            End If

            If AUX1B = False Then VERIFICARCOMBOIO = False
        Next INT10
    End Function

    ''' <summary>
    ''' The clear and start routines run first. TXi is then sized from TX and receives TX(1) upward
    ''' as they stand after LINGUAR("i"), before LINGUAR("f") and DDTT run. Index 0 of TXi is not
    ''' copied.
    ''' </summary>
    Public Sub LINGUA()
        ReDim TXi(UBound(TX))

        LIMPARGYT()
        LIMPARGFILME()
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

        LINGUAR("i")

        INT2 = UBound(TX)
        For INT1 = 1 To INT2
            TXi(INT1) = TX(INT1)
        Next INT1

        LINGUAR("f")
        DDTT()
    End Sub
    ''' <summary>
    ''' Writes TX strings through TEXTU into the headers and label cells of COMBOIOS and CP. The
    ''' label cells used here are the first column of row 2 and rows 3 and 5. VERIFICARCOMBOIO reads
    ''' none of them.
    ''' </summary>
    Public Sub LINGUACONTROLOS()

        CAPTIONAR()

        If PARKOU = True Then
            TIPOFUNCIONAMENTO = TX(74)
        Else
            TIPOFUNCIONAMENTO = TX(75)
        End If

        If True Then
            TIPOFUNCIONAMENTO = ""
        End If





        For INT1 = 1 To SBCOMB.Maximum
            COMBOIOS.Columns(CStr((INT1 - 1) * 3 + 1)).HeaderText = TEXTU(TX(15))
            COMBOIOS.Columns(CStr((INT1 - 1) * 3 + 2)).HeaderText = TEXTU(TX(16) & " " & INT1)
            COMBOIOS.Item((INT1 - 1) * 3 + 1, 2).Value = TEXTU(TX(24))


            COMBOIOS.Item((INT1 - 1) * 3 + 1, 3).Value = TEXTU(TX(17))
            COMBOIOS.Item((INT1 - 1) * 3 + 2, 3).Value = TEXTU(TX(18))
            COMBOIOS.Item((INT1 - 1) * 3 + 3, 3).Value = TEXTU(TX(19))

            COMBOIOS.Item((INT1 - 1) * 3 + 1, 5).Value = TEXTU(TX(20))
            COMBOIOS.Item((INT1 - 1) * 3 + 2, 5).Value = TEXTU(TX(21))
            COMBOIOS.Item((INT1 - 1) * 3 + 3, 5).Value = TEXTU(TX(22))

        Next INT1

        CP.Columns(0).HeaderText = TEXTU(TX(55))
        CP.Columns(1).HeaderText = TEXTU(TX(56))
        CP.Item(0, 0).Value = TEXTU(TX(16))

    End Sub


End Class
