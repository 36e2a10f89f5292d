Option Compare Text
Imports System.Drawing.Printing  'é preciso para objectos PrintDocument, PaperSize e PrintPageEventArgs
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class FORM_A
    Inherits System.Windows.Forms.Form


    '*********************************************************************
    'Botão para executar as saídas tabeladas, das cargas actuantes
    '*********************************************************************
    '*********************************************************************
    Private Sub BTABELAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTABELAS.Click
        Dim VERIF_DADOS_ENTRADA As Boolean
        Call MODULO1.VERIFICAR_SEPARADORES(True)
        '************
        'verificações dos dados de entrada para os cálculos e filme se o VERIF_DADOS_ENTRADA = TRUE - não importa para as tabelas
        '*************
        VERIF_DADOS_ENTRADA = Not VERIFICACAOF("VMAXX2", True, False, True, VMAXX2.Minimum, VMAXX2.Maximum, VMAXX2.Increment) Or
            Not VERIFICACAOF("VMINX2", True, False, True, VMINX2.Minimum, VMINX2.Maximum, VMINX2.Increment) Or
            Not VERIFICACAOF("IVAX2", True, False, True, IVAX2.Minimum, IVAX2.Maximum, IVAX2.Increment)
        '*************
        'caso os dados não sejam válidos interrompe a rotina, para obrigar o utilizador a corrigir os dados de entrada
        '*************
        If VERIF_DADOS_ENTRADA Then
            MessageBox.Show(TX(26), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'libertar espaço em memória do pc, antes da rotina tabelar
        GC.Collect()
        Cursor.Current = Cursors.WaitCursor  'cursor modo ampulheta
        BTABELAS.Visible = False
        INICIO.Enabled = False
        PROGR1.Visible = True
        PROGR1.Value = 0
        '********************
        'FAZER OS CÁLCULOS E TABELAS
        '***********************
        '***********************
        'grandezas expressas em unidades métricas ou inglesas
        '****************
        VMAX = Math.Round(VMAXX2.Value * Fc("km/h"), 1)
        VMIN = Math.Round(VMINX2.Value * Fc("km/h"), 1)
        IVA = Math.Round(IVAX2.Value * Fc("km/h"), 1)
        If RDX.Checked Then
            'ESTÁ SELECIONADO m
            CERRADOS = "d"
            FCUNIS = Fc("m")
        ElseIf RMX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Nm
            CERRADOS = "m"
            FCUNIS = Fc("kNm")
        ElseIf RAX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Adimensional
            CERRADOS = "a"
            FCUNIS = Fc("")
        End If
        '********************
        'FAZER OS CÁLCULOS E TABELAS
        '***********************
        Call RESULTCLEAN()
        MOSTRA_RESUL = False
        LINHA = -1
        If RC1X.Checked Then
            CAS = "1"
            Call TABELAR()
        End If
        If RC2X.Checked Then
            CAS = "2"
            Call TABELAR()
        End If
        RESULT.Visible = MOSTRA_RESUL
        'MensageBox em caso de não existirem tabelas
        If Not RESULT.Visible Then MessageBox.Show(TX(54), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        '******************
        PROGR1.Visible = False
        INICIO.Enabled = True
        BTABELAS.Visible = True
        Cursor.Current = Cursors.Arrow
        GC.Collect()
    End Sub


    '*********************************************************************
    'Botão para executar as saídas em filme, das cargas actuantes
    '*********************************************************************
    '*******************************************************************
    Private Sub BFILME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFILME.Click
        Dim VERIF_DADOS_ENTRADA As Boolean
        Call MODULO1.VERIFICAR_SEPARADORES(True)
        '************
        'verificações dos dados de entrada para os cálculos e filme se o VERIF_DADOS_ENTRADA = TRUE - não importa para os gráficos
        '*************
        VERIF_DADOS_ENTRADA = Not VERIFICACAOF("VMAXX3", True, False, True, VMAXX3.Minimum, VMAXX3.Maximum, VMAXX3.Increment)
        '*************
        'caso os dados não sejam válidos interrompe a rotina, para obrigar o utilizador a corrigir os dados de entrada
        '*************
        If VERIF_DADOS_ENTRADA Then
            MessageBox.Show(TX(26), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        GC.Collect()
        Cursor.Current = Cursors.WaitCursor  'cursor modo ampulheta
        ESTA_FILMAR = True                  'está a filmar
        TABPAGE1 = INICIO.SelectedTab
        BFILME.Visible = False
        PROGR33.Visible = True
        INICIO.Enabled = False
        '********************
        'FAZER OS CÁLCULOS E GRÁFICOS a partir da tabela de resultados, a célula seleccionada define a velocidade
        '***********************
        '*******************************************
        Call LIMPARGFILME()
        '*******************************************
        'grandezas expressas em unidades métricas ou inglesas
        '****************
        VELOC = Math.Round(VMAXX3.Value * Fc("km/h"), 1)
        '*******************************************
        'TABELAS GRÁFICOS
        '*************
        'PREPARAR O FILME
        '**********************
        If FDX.Checked Then
            'ESTÁ SELECIONADO m
            CERRADOS = "d"
            FCUNIS = Fc("m")
        ElseIf FMX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Nm
            CERRADOS = "m"
            FCUNIS = Fc("kNm")
        ElseIf FAX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Adimensional
            CERRADOS = "a"
            FCUNIS = Fc("")
        End If
        Call TFILMECLEAN()
        LINHA = -1 'está no início
        'limpar o grafico z inicial
        For INT2 = GFILME.Series.Count - 1 To 0 Step -1
            If GFILME.Series.Item(INT2).Name = "Z" Then GFILME.Series.RemoveAt(INT2)
        Next
        GFILME.Series.Add("Z")
        GFILME.Series("Z").IsVisibleInLegend = False 'não aparecer no painel dos resultados
        '***********
        'FORÇA mover máquina FILME
        '************
        If FC1X.Checked Then
            CAS = "1"
            Call FILMAR()
        ElseIf FC2X.Checked Then
            CAS = "2"
            Call FILMAR()
        End If
        INICIO.Enabled = True
        PROGR33.Visible = False
        Cursor.Current = Cursors.Arrow
        If LINHA > 0 Then
            Call FGFILME()  'resize e positioned the charts(number of grau de liberdade and diferent axis with data)
        Else
            Call STARTGFILME() 'empty grafic and chart 
        End If
        'MensageBox em caso de não existirem tabelas
        If Not TFILME.Visible Then MessageBox.Show(TX(54), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        BFILME.Visible = True
        ESTA_FILMAR = False          'terminou de filmar
        GC.Collect()
    End Sub

    '*********************************************************************
    'Botão para executar as saídas tabeladas, das cargas resultantes em CONTROLO DE TRACÇÃO
    '*********************************************************************
    '*********************************************************************
    Private Sub BYT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BYT.Click
        Dim VERIF_DADOS_ENTRADA As Boolean
        Call MODULO1.VERIFICAR_SEPARADORES(True)
        '************
        'verificações dos dados de entrada para os cálculos e filme se o VERIF_DADOS_ENTRADA = TRUE - não importa para as tabelas
        '*************
        VERIF_DADOS_ENTRADA = Not VERIFICACAOF("VMAXX4", True, False, True, VMAXX4.Minimum, VMAXX4.Maximum, VMAXX4.Increment) Or
            Not VERIFICACAOF("VMINX4", True, False, True, VMINX4.Minimum, VMINX4.Maximum, VMINX4.Increment) Or
            Not VERIFICACAOF("IVAX4", True, False, True, IVAX4.Minimum, IVAX4.Maximum, IVAX4.Increment)
        '*************
        'caso os dados não sejam válidos interrompe a rotina, para obrigar o utilizador a corrigir os dados de entrada
        '*************
        If VERIF_DADOS_ENTRADA Then
            MessageBox.Show(TX(26), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'libertar espaço em memória do pc, antes da rotina 
        GC.Collect()
        Cursor.Current = Cursors.WaitCursor  'cursor modo ampulheta
        BYT.Visible = False
        INICIO.Enabled = False
        PROGR2.Visible = True
        PROGR2.Value = 0
        '*******************************************
        'limpar grafico e datagrid
        '*********************
        LIMPARGYT()
        '********************
        'FAZER OS CÁLCULOS E TABELAS
        '***********************
        '***********************
        'grandezas expressas em unidades métricas ou inglesas
        '****************
        VMAX = Math.Round(VMAXX4.Value * Fc("km/h"), 1)
        VMIN = Math.Round(VMINX4.Value * Fc("km/h"), 1)
        IVA = Math.Round(IVAX4.Value * Fc("km/h"), 1)
        NSEC = NSX4.Value 'numeros inteiros-CDbl não e preciso
        RESULTADO = 0      'não há saídas
        If YTDX.Checked Then
            'ESTÁ SELECIONADO m
            CERRADOS = "d"
            FCUNIS = Fc("m")
        ElseIf YTMX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Nm
            CERRADOS = "m"
            FCUNIS = Fc("kNm")
        ElseIf YTAX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Adimensional
            CERRADOS = "a"
            FCUNIS = Fc("")
        End If
        Call TYTCLEAN()
        LINHA = -1
        If YTC1X.Checked Then
            CAS = "1"
            Call YTAR()
        End If
        If YTC2X.Checked Then
            CAS = "2"
            Call YTAR()
        End If
        If RESULTADO > 0 Then
            Call FGYT()  'formatar datagrid devido a alguma data Nan 
            TYT.Visible = True
        Else
            Call STARTGYT() 'somente tem datagrid e grafico vazio de serviço
        End If
        'MensageBox em caso de não existirem tabelas
        If Not TYT.Visible Then MessageBox.Show(TX(54), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        '******************
        PROGR2.Visible = False
        INICIO.Enabled = True
        BYT.Visible = True
        Cursor.Current = Cursors.Arrow
        GC.Collect()
    End Sub

    '*********************************************************************
    'Botão para executar as saídas tabeladas+gráfico, das cargas nos eixos positivos
    '*********************************************************************
    '*********************************************************************
    Private Sub BXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BXY.Click
        Dim VERIF_DADOS_ENTRADA As Boolean
        Call MODULO1.VERIFICAR_SEPARADORES(True)
        '************
        'verificações dos dados de entrada para os cálculos e filme se o VERIF_DADOS_ENTRADA = TRUE - não importa para as tabelas
        '*************
        VERIF_DADOS_ENTRADA = Not VERIFICACAOF("VMAXX5", True, False, True, VMAXX5.Minimum, VMAXX5.Maximum, VMAXX5.Increment) Or
            Not VERIFICACAOF("VMINX5", True, False, True, VMINX5.Minimum, VMINX5.Maximum, VMINX5.Increment) Or
            Not VERIFICACAOF("IVAX5", True, False, True, IVAX5.Minimum, IVAX5.Maximum, IVAX5.Increment)
        '*************
        'caso os dados não sejam válidos interrompe a rotina, para obrigar o utilizador a corrigir os dados de entrada
        '*************
        If VERIF_DADOS_ENTRADA Then
            MessageBox.Show(TX(26), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'libertar espaço em memória do pc, antes da rotina 
        GC.Collect()
        Cursor.Current = Cursors.WaitCursor 'cursor modo ampulheta
        BXY.Visible = False
        INICIO.Enabled = False
        PROGR3.Visible = True
        PROGR3.Value = 0
        '*******************************************
        'limpar grafico e datagrid
        '*********************
        LIMPARGXY()
        '********************
        'FAZER OS CÁLCULOS E TABELAS
        '***********************
        '***********************
        'grandezas expressas em unidades métricas ou inglesas
        '****************
        VMAX = Math.Round(VMAXX5.Value * Fc("km/h"), 1)
        VMIN = Math.Round(VMINX5.Value * Fc("km/h"), 1)
        IVA = Math.Round(IVAX5.Value * Fc("km/h"), 1)
        RESULTADO = 0      'não há saídas
        If XYDX.Checked Then
            'ESTÁ SELECIONADO m
            CERRADOS = "d"
            FCUNIS = Fc("m")
        ElseIf XYMX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Nm
            CERRADOS = "m"
            FCUNIS = Fc("kNm")
        ElseIf XYAX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Adimensional
            CERRADOS = "a"
            FCUNIS = Fc("")
        End If
        Call TXYCLEAN()
        LINHA = -1
        If XYC1X.Checked And (XYVABSX.Checked Or XYVMAXX.Checked Or XYVMINX.Checked) Then
            CAS = "1"
            Call XYAR()
        End If
        If XYC2X.Checked And (XYVABSX.Checked Or XYVMAXX.Checked Or XYVMINX.Checked) Then
            CAS = "2"
            Call XYAR()
        End If
        'Achar a resultante
        If XYAEX.Checked And RESULTADO > 0 Then Call XYARENVE()

        If RESULTADO > 0 Then
            Call FGXY()  'formatar datagrid devido a alguma data Nan 
            TXY.Visible = True
        Else
            Call STARTGXY() 'somente tem datagrid e grafico vazio de serviço
        End If
        'MensageBox em caso de não existirem tabelas
        If Not TXY.Visible Then MessageBox.Show(TX(54), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        PROGR3.Visible = False
        INICIO.Enabled = True
        BXY.Visible = True
        Cursor.Current = Cursors.Arrow
        GC.Collect()
    End Sub

    '*********************************************************************
    'Botão para executar as saídas tabeladas+gráfico, das cargas nos planos positivos
    '*********************************************************************
    '*********************************************************************
    Private Sub BVY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVY.Click
        Dim VERIF_DADOS_ENTRADA As Boolean
        Call MODULO1.VERIFICAR_SEPARADORES(True)
        '************
        'verificações dos dados de entrada para os cálculos e filme se o VERIF_DADOS_ENTRADA = TRUE - não importa para as tabelas
        '*************
        VERIF_DADOS_ENTRADA = Not VERIFICACAOF("VMAXX6", True, False, True, VMAXX6.Minimum, VMAXX6.Maximum, VMAXX6.Increment) Or
            Not VERIFICACAOF("VMINX6", True, False, True, VMINX6.Minimum, VMINX6.Maximum, VMINX6.Increment) Or
            Not VERIFICACAOF("IVAX6", True, False, True, IVAX6.Minimum, IVAX6.Maximum, IVAX6.Increment)
        '*************
        'caso os dados não sejam válidos interrompe a rotina, para obrigar o utilizador a corrigir os dados de entrada
        '*************
        If VERIF_DADOS_ENTRADA Then
            MessageBox.Show(TX(26), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'libertar espaço em memória do pc, antes da rotina 
        GC.Collect()
        Cursor.Current = Cursors.WaitCursor 'cursor modo ampulheta
        BVY.Visible = False
        INICIO.Enabled = False
        PROGR4.Visible = True
        PROGR4.Value = 0
        '*******************************************
        'limpar grafico e datagrid
        '*********************
        LIMPARGVY()
        '********************
        'FAZER OS CÁLCULOS E TABELAS
        '***********************
        '***********************
        'grandezas expressas em unidades métricas ou inglesas
        '****************
        VMAX = Math.Round(VMAXX6.Value * Fc("km/h"), 1)
        VMIN = Math.Round(VMINX6.Value * Fc("km/h"), 1)
        IVA = Math.Round(IVAX6.Value * Fc("km/h"), 1)
        NSEC = NSX6.Value 'numeros inteiros-CDbl não e preciso
        If VYDX.Checked Then
            'ESTÁ SELECIONADO m
            CERRADOS = "d"
            FCUNIS = Fc("m")
        ElseIf VYMX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Nm
            CERRADOS = "m"
            FCUNIS = Fc("kNm")
        ElseIf VYAX.Checked Then
            '*******************************************
            'ESTÁ SELECIONADO Adimensional
            CERRADOS = "a"
            FCUNIS = Fc("")
        End If
        Call TVYCLEAN()
        COLUNA = 0
        If VYC1X.Checked Then
            CAS = ""
            'cenario versao A+B+C + cas4
            If VYVMAXX.Checked And VYVMINX.Checked Then CAS = "111"
            If Not VYVMAXX.Checked And VYVMINX.Checked Then CAS = "11"
            If VYVMAXX.Checked And Not VYVMINX.Checked Then CAS = "1"
            If Not CAS = "" Then Call VYAR()
        End If
        If VYC2X.Checked Then
            CAS = ""
            'cenario versao A+B+C
            If VYVMAXX.Checked And VYVMINX.Checked Then CAS = "222"
            If Not VYVMAXX.Checked And VYVMINX.Checked Then CAS = "22"
            If VYVMAXX.Checked And Not VYVMINX.Checked Then CAS = "2"
            If Not CAS = "" Then Call VYAR()
        End If
        'cas4
        If Len(CAS) = 3 And COLUNA > 0 Then COLUNA = COLUNA + 1
        'Achar a resultante
        If VYVGERX.Checked And COLUNA > 0 Then Call VYARENVE()

        If COLUNA > 0 Then
            Call FGVY()  'formatar datagrid devido a alguma data Nan 
            TVY.Visible = True
        Else
            Call STARTGVY() 'somente tem datagrid e grafico vazio de serviço
        End If
        'MensageBox em caso de não existirem tabelas
        If Not TVY.Visible Then MessageBox.Show(TX(54), "Radyss", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        PROGR4.Visible = False
        INICIO.Enabled = True
        BVY.Visible = True
        Cursor.Current = Cursors.Arrow
        GC.Collect()
    End Sub

    '************************
    'Botão resposta ao botão de ACERCA do programa
    '************************
    '******************************
    Private Sub BSOBRE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BSOBRE.Click
        My.Forms.About.ShowDialog()
    End Sub

End Class
