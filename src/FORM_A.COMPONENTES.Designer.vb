Partial Class FORM_A
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FORM_A))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title5 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BOPEN = New System.Windows.Forms.Button()
        Me.BSAVE = New System.Windows.Forms.Button()
        Me.BSOBRE = New System.Windows.Forms.Button()
        Me.BSAIR = New System.Windows.Forms.Button()
        Me.LINGUAPROG = New System.Windows.Forms.ComboBox()
        Me.INICIO = New System.Windows.Forms.TabControl()
        Me._INICIO_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.NMVX = New System.Windows.Forms.NumericUpDown()
        Me.LNMV = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CAS2 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.AX2 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.MUCX2 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.IX2 = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.EX2 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CAS1 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.AX1 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MUCX1 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.IX1 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.EX1 = New System.Windows.Forms.NumericUpDown()
        Me.BCALCULATE = New System.Windows.Forms.Button()
        Me.AAX = New System.Windows.Forms.CheckBox()
        Me.AMX = New System.Windows.Forms.CheckBox()
        Me.ADX = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LX = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PIDMX = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PIAX = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.IVAX = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VMINX = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VMAXX = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PALX = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NSX = New System.Windows.Forms.NumericUpDown()
        Me._INICIO_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CP = New System.Windows.Forms.DataGridView()
        Me.C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.UNIT2 = New System.Windows.Forms.RadioButton()
        Me.UNIT1 = New System.Windows.Forms.RadioButton()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ATRX = New System.Windows.Forms.NumericUpDown()
        Me.N = New System.Windows.Forms.Label()
        Me.NTRX = New System.Windows.Forms.NumericUpDown()
        Me.LOCA = New System.Windows.Forms.CheckBox()
        Me.SBCOMB = New System.Windows.Forms.HScrollBar()
        Me.COMBOIOS = New System.Windows.Forms.DataGridView()
        Me.GRAF1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me._INICIO_TabPage2 = New System.Windows.Forms.TabPage()
        Me.RESACTUAL = New System.Windows.Forms.Label()
        Me.PROGR1 = New System.Windows.Forms.ProgressBar()
        Me.RESULT = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EXPCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.BTABELAS = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.IVAX2 = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.VMINX2 = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.VMAXX2 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RC2X = New System.Windows.Forms.CheckBox()
        Me.RC1X = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RAX = New System.Windows.Forms.RadioButton()
        Me.RMX = New System.Windows.Forms.RadioButton()
        Me.RDX = New System.Windows.Forms.RadioButton()
        Me._INICIO_TabPage3 = New System.Windows.Forms.TabPage()
        Me.PROGR33 = New System.Windows.Forms.ProgressBar()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.SBTIME = New System.Windows.Forms.HScrollBar()
        Me.GFILME = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.BFILME = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.FC2X = New System.Windows.Forms.RadioButton()
        Me.FC1X = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.FAX = New System.Windows.Forms.RadioButton()
        Me.FMX = New System.Windows.Forms.RadioButton()
        Me.FDX = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.VMAXX3 = New System.Windows.Forms.NumericUpDown()
        Me.TFILME = New System.Windows.Forms.DataGridView()
        Me._INICIO_TabPage4 = New System.Windows.Forms.TabPage()
        Me.GYT = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.NSX4 = New System.Windows.Forms.NumericUpDown()
        Me.PROGR2 = New System.Windows.Forms.ProgressBar()
        Me.BYT = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.IVAX4 = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.VMINX4 = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.VMAXX4 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.YTC2X = New System.Windows.Forms.CheckBox()
        Me.YTC1X = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.YTAX = New System.Windows.Forms.RadioButton()
        Me.YTMX = New System.Windows.Forms.RadioButton()
        Me.YTDX = New System.Windows.Forms.RadioButton()
        Me.TYT = New System.Windows.Forms.DataGridView()
        Me._INICIO_TabPage5 = New System.Windows.Forms.TabPage()
        Me.GXY = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.XYVABSX = New System.Windows.Forms.CheckBox()
        Me.XYVMINX = New System.Windows.Forms.CheckBox()
        Me.XYVMAXX = New System.Windows.Forms.CheckBox()
        Me.XYAEX = New System.Windows.Forms.CheckBox()
        Me.PROGR3 = New System.Windows.Forms.ProgressBar()
        Me.BXY = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.IVAX5 = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.VMINX5 = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.VMAXX5 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.XYC2X = New System.Windows.Forms.CheckBox()
        Me.XYC1X = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.XYAX = New System.Windows.Forms.RadioButton()
        Me.XYMX = New System.Windows.Forms.RadioButton()
        Me.XYDX = New System.Windows.Forms.RadioButton()
        Me.TXY = New System.Windows.Forms.DataGridView()
        Me._INICIO_TabPage6 = New System.Windows.Forms.TabPage()
        Me.RELAT = New System.Windows.Forms.CheckBox()
        Me.GVY = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.VYVGERX = New System.Windows.Forms.CheckBox()
        Me.VYVMINX = New System.Windows.Forms.CheckBox()
        Me.VYVMAXX = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.NSX6 = New System.Windows.Forms.NumericUpDown()
        Me.PROGR4 = New System.Windows.Forms.ProgressBar()
        Me.BVY = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.IVAX6 = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.VMINX6 = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.VMAXX6 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.VYC2X = New System.Windows.Forms.CheckBox()
        Me.VYC1X = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.VYAX = New System.Windows.Forms.RadioButton()
        Me.VYMX = New System.Windows.Forms.RadioButton()
        Me.VYDX = New System.Windows.Forms.RadioButton()
        Me.TVY = New System.Windows.Forms.DataGridView()
        Me.dlgopen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgsaveas = New System.Windows.Forms.SaveFileDialog()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LCX = New System.Windows.Forms.CheckedListBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.INICIO.SuspendLayout()
        Me._INICIO_TabPage0.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NMVX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.AX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MUCX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EX2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.AX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MUCX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIDMX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IVAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMINX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMAXX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PALX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NSX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._INICIO_TabPage1.SuspendLayout()
        CType(Me.CP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        CType(Me.ATRX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NTRX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COMBOIOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GRAF1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._INICIO_TabPage2.SuspendLayout()
        CType(Me.RESULT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.IVAX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMINX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMAXX2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me._INICIO_TabPage3.SuspendLayout()
        CType(Me.GFILME, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.VMAXX3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFILME, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._INICIO_TabPage4.SuspendLayout()
        CType(Me.GYT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NSX4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IVAX4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMINX4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMAXX4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.TYT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._INICIO_TabPage5.SuspendLayout()
        CType(Me.GXY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.IVAX5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMINX5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMAXX5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.TXY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._INICIO_TabPage6.SuspendLayout()
        CType(Me.GVY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        CType(Me.NSX6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IVAX6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMINX6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VMAXX6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.TVY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOPEN
        '
        Me.BOPEN.BackColor = System.Drawing.Color.White
        Me.BOPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.BOPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BOPEN.Image = My.Resources.Resources.open
        Me.BOPEN.Location = New System.Drawing.Point(6, 3)
        Me.BOPEN.Name = "BOPEN"
        Me.BOPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BOPEN.Size = New System.Drawing.Size(75, 40)
        Me.BOPEN.TabIndex = 1001
        Me.BOPEN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BOPEN.UseVisualStyleBackColor = False
        '
        'BSAVE
        '
        Me.BSAVE.BackColor = System.Drawing.Color.White
        Me.BSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSAVE.Image = My.Resources.Resources.save
        Me.BSAVE.Location = New System.Drawing.Point(82, 3)
        Me.BSAVE.Name = "BSAVE"
        Me.BSAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSAVE.Size = New System.Drawing.Size(75, 40)
        Me.BSAVE.TabIndex = 1002
        Me.BSAVE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSAVE.UseVisualStyleBackColor = False
        '
        'BSOBRE
        '
        Me.BSOBRE.BackColor = System.Drawing.Color.White
        Me.BSOBRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSOBRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSOBRE.Image = My.Resources.Resources.about
        Me.BSOBRE.Location = New System.Drawing.Point(158, 3)
        Me.BSOBRE.Name = "BSOBRE"
        Me.BSOBRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSOBRE.Size = New System.Drawing.Size(75, 40)
        Me.BSOBRE.TabIndex = 1003
        Me.BSOBRE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSOBRE.UseVisualStyleBackColor = False
        '
        'BSAIR
        '
        Me.BSAIR.BackColor = System.Drawing.Color.White
        Me.BSAIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSAIR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSAIR.Image = My.Resources.Resources._exit
        Me.BSAIR.Location = New System.Drawing.Point(950, 3)
        Me.BSAIR.Name = "BSAIR"
        Me.BSAIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSAIR.Size = New System.Drawing.Size(74, 40)
        Me.BSAIR.TabIndex = 1005
        Me.BSAIR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSAIR.UseVisualStyleBackColor = False
        '
        'LINGUAPROG
        '
        Me.LINGUAPROG.BackColor = System.Drawing.SystemColors.Window
        Me.LINGUAPROG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LINGUAPROG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LINGUAPROG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LINGUAPROG.Items.AddRange(New Object() {"English", "Espanol", "Français", "Italiano", "Português", "Português (Brasil)"})
        Me.LINGUAPROG.Location = New System.Drawing.Point(248, 14)
        Me.LINGUAPROG.Margin = New System.Windows.Forms.Padding(0)
        Me.LINGUAPROG.Name = "LINGUAPROG"
        Me.LINGUAPROG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LINGUAPROG.Size = New System.Drawing.Size(127, 21)
        Me.LINGUAPROG.Sorted = True
        Me.LINGUAPROG.TabIndex = 1004
        '
        'INICIO
        '
        Me.INICIO.Controls.Add(Me._INICIO_TabPage0)
        Me.INICIO.Controls.Add(Me._INICIO_TabPage1)
        Me.INICIO.Controls.Add(Me._INICIO_TabPage2)
        Me.INICIO.Controls.Add(Me._INICIO_TabPage3)
        Me.INICIO.Controls.Add(Me._INICIO_TabPage4)
        Me.INICIO.Controls.Add(Me._INICIO_TabPage5)
        Me.INICIO.Controls.Add(Me._INICIO_TabPage6)
        Me.INICIO.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.INICIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.INICIO.ItemSize = New System.Drawing.Size(42, 18)
        Me.INICIO.Location = New System.Drawing.Point(6, 54)
        Me.INICIO.Margin = New System.Windows.Forms.Padding(8)
        Me.INICIO.Name = "INICIO"
        Me.INICIO.SelectedIndex = 5
        Me.INICIO.Size = New System.Drawing.Size(1022, 483)
        Me.INICIO.TabIndex = 2000
        Me.INICIO.TabStop = False
        '
        '_INICIO_TabPage0
        '
        Me._INICIO_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me._INICIO_TabPage0.Controls.Add(Me.Image1)
        Me._INICIO_TabPage0.Controls.Add(Me.Label36)
        Me._INICIO_TabPage0.Controls.Add(Me.NMVX)
        Me._INICIO_TabPage0.Controls.Add(Me.LNMV)
        Me._INICIO_TabPage0.Controls.Add(Me.GroupBox2)
        Me._INICIO_TabPage0.Controls.Add(Me.GroupBox1)
        Me._INICIO_TabPage0.Controls.Add(Me.BCALCULATE)
        Me._INICIO_TabPage0.Controls.Add(Me.AAX)
        Me._INICIO_TabPage0.Controls.Add(Me.AMX)
        Me._INICIO_TabPage0.Controls.Add(Me.ADX)
        Me._INICIO_TabPage0.Controls.Add(Me.Label8)
        Me._INICIO_TabPage0.Controls.Add(Me.LX)
        Me._INICIO_TabPage0.Controls.Add(Me.Label7)
        Me._INICIO_TabPage0.Controls.Add(Me.PIDMX)
        Me._INICIO_TabPage0.Controls.Add(Me.Label6)
        Me._INICIO_TabPage0.Controls.Add(Me.PIAX)
        Me._INICIO_TabPage0.Controls.Add(Me.Label5)
        Me._INICIO_TabPage0.Controls.Add(Me.IVAX)
        Me._INICIO_TabPage0.Controls.Add(Me.Label4)
        Me._INICIO_TabPage0.Controls.Add(Me.VMINX)
        Me._INICIO_TabPage0.Controls.Add(Me.Label3)
        Me._INICIO_TabPage0.Controls.Add(Me.VMAXX)
        Me._INICIO_TabPage0.Controls.Add(Me.Label2)
        Me._INICIO_TabPage0.Controls.Add(Me.PALX)
        Me._INICIO_TabPage0.Controls.Add(Me.Label1)
        Me._INICIO_TabPage0.Controls.Add(Me.NSX)
        Me._INICIO_TabPage0.ForeColor = System.Drawing.Color.Black
        Me._INICIO_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._INICIO_TabPage0.Name = "_INICIO_TabPage0"
        Me._INICIO_TabPage0.Size = New System.Drawing.Size(1014, 457)
        Me._INICIO_TabPage0.TabIndex = 0
        Me._INICIO_TabPage0.Text = "DADOS"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(586, 383)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(351, 71)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 2003
        Me.Image1.TabStop = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(73, 391)
        Me.Label36.Margin = New System.Windows.Forms.Padding(3)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(362, 18)
        Me.Label36.TabIndex = 2002
        Me.Label36.Text = "Número de modos de vibração"
        Me.Label36.Visible = False
        '
        'NMVX
        '
        Me.NMVX.Location = New System.Drawing.Point(8, 389)
        Me.NMVX.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NMVX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NMVX.Name = "NMVX"
        Me.NMVX.Size = New System.Drawing.Size(63, 20)
        Me.NMVX.TabIndex = 24
        Me.NMVX.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NMVX.Visible = False
        '
        'LNMV
        '
        Me.LNMV.Checked = True
        Me.LNMV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LNMV.Location = New System.Drawing.Point(8, 415)
        Me.LNMV.Name = "LNMV"
        Me.LNMV.Size = New System.Drawing.Size(490, 18)
        Me.LNMV.TabIndex = 25
        Me.LNMV.Text = "Limitar o número de modos de vibração de acordo com a EN1991-2"
        Me.LNMV.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CAS2)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.AX2)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.MUCX2)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.IX2)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.EX2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(512, 221)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(490, 156)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Caso 2"
        '
        'CAS2
        '
        Me.CAS2.Checked = True
        Me.CAS2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CAS2.ForeColor = System.Drawing.Color.Blue
        Me.CAS2.Location = New System.Drawing.Point(6, 19)
        Me.CAS2.Name = "CAS2"
        Me.CAS2.Size = New System.Drawing.Size(179, 17)
        Me.CAS2.TabIndex = 19
        Me.CAS2.Text = "Activo"
        Me.CAS2.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(123, 127)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(361, 18)
        Me.Label15.TabIndex = 2000
        Me.Label15.Text = "Coeficiente de amortecimento"
        '
        'AX2
        '
        Me.AX2.DecimalPlaces = 3
        Me.AX2.ForeColor = System.Drawing.Color.Blue
        Me.AX2.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.AX2.Location = New System.Drawing.Point(6, 125)
        Me.AX2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 20)
        Me.AX2.Maximum = New Decimal(New Integer() {3, 0, 0, 65536})
        Me.AX2.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.AX2.Name = "AX2"
        Me.AX2.Size = New System.Drawing.Size(115, 20)
        Me.AX2.TabIndex = 23
        Me.AX2.Value = New Decimal(New Integer() {15, 0, 0, 196608})
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(123, 101)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(361, 18)
        Me.Label16.TabIndex = 2000
        Me.Label16.Text = "Massa por unidade de comprimento [kg/m]"
        '
        'MUCX2
        '
        Me.MUCX2.ForeColor = System.Drawing.Color.Blue
        Me.MUCX2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MUCX2.Location = New System.Drawing.Point(6, 99)
        Me.MUCX2.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.MUCX2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MUCX2.Name = "MUCX2"
        Me.MUCX2.Size = New System.Drawing.Size(115, 20)
        Me.MUCX2.TabIndex = 22
        Me.MUCX2.Value = New Decimal(New Integer() {25000, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(123, 75)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(361, 18)
        Me.Label17.TabIndex = 2000
        Me.Label17.Text = "Inércia do tabuleiro [cm4]"
        '
        'IX2
        '
        Me.IX2.ForeColor = System.Drawing.Color.Blue
        Me.IX2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IX2.Location = New System.Drawing.Point(6, 73)
        Me.IX2.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.IX2.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.IX2.Name = "IX2"
        Me.IX2.Size = New System.Drawing.Size(115, 20)
        Me.IX2.TabIndex = 21
        Me.IX2.Value = New Decimal(New Integer() {160000000, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(123, 49)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(361, 18)
        Me.Label18.TabIndex = 2000
        Me.Label18.Text = "Módulo de deformabilidade do material do tabuleiro [MPa]"
        '
        'EX2
        '
        Me.EX2.ForeColor = System.Drawing.Color.Blue
        Me.EX2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.EX2.Location = New System.Drawing.Point(6, 47)
        Me.EX2.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.EX2.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.EX2.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.EX2.Name = "EX2"
        Me.EX2.Size = New System.Drawing.Size(115, 20)
        Me.EX2.TabIndex = 20
        Me.EX2.Value = New Decimal(New Integer() {32000, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CAS1)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.AX1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.MUCX1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.IX1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.EX1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(8, 221)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(490, 156)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Caso 1"
        '
        'CAS1
        '
        Me.CAS1.Checked = True
        Me.CAS1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CAS1.ForeColor = System.Drawing.Color.Blue
        Me.CAS1.Location = New System.Drawing.Point(6, 19)
        Me.CAS1.Name = "CAS1"
        Me.CAS1.Size = New System.Drawing.Size(179, 17)
        Me.CAS1.TabIndex = 13
        Me.CAS1.Text = "Activo"
        Me.CAS1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(123, 127)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(356, 18)
        Me.Label13.TabIndex = 2000
        Me.Label13.Text = "Coeficiente de amortecimento"
        '
        'AX1
        '
        Me.AX1.DecimalPlaces = 3
        Me.AX1.ForeColor = System.Drawing.Color.Blue
        Me.AX1.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.AX1.Location = New System.Drawing.Point(6, 125)
        Me.AX1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 20)
        Me.AX1.Maximum = New Decimal(New Integer() {3, 0, 0, 65536})
        Me.AX1.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.AX1.Name = "AX1"
        Me.AX1.Size = New System.Drawing.Size(115, 20)
        Me.AX1.TabIndex = 17
        Me.AX1.Value = New Decimal(New Integer() {15, 0, 0, 196608})
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(123, 101)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(356, 18)
        Me.Label9.TabIndex = 2000
        Me.Label9.Text = "Massa por unidade de comprimento [kg/m]"
        '
        'MUCX1
        '
        Me.MUCX1.ForeColor = System.Drawing.Color.Blue
        Me.MUCX1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MUCX1.Location = New System.Drawing.Point(6, 99)
        Me.MUCX1.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.MUCX1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MUCX1.Name = "MUCX1"
        Me.MUCX1.Size = New System.Drawing.Size(115, 20)
        Me.MUCX1.TabIndex = 16
        Me.MUCX1.Value = New Decimal(New Integer() {25000, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(123, 75)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(356, 18)
        Me.Label10.TabIndex = 2000
        Me.Label10.Text = "Inércia do tabuleiro [cm4]"
        '
        'IX1
        '
        Me.IX1.ForeColor = System.Drawing.Color.Blue
        Me.IX1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IX1.Location = New System.Drawing.Point(6, 73)
        Me.IX1.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.IX1.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.IX1.Name = "IX1"
        Me.IX1.Size = New System.Drawing.Size(115, 20)
        Me.IX1.TabIndex = 15
        Me.IX1.Value = New Decimal(New Integer() {160000000, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(123, 49)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(356, 18)
        Me.Label11.TabIndex = 2000
        Me.Label11.Text = "Módulo de deformabilidade do material do tabuleiro [MPa]"
        '
        'EX1
        '
        Me.EX1.ForeColor = System.Drawing.Color.Blue
        Me.EX1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.EX1.Location = New System.Drawing.Point(6, 47)
        Me.EX1.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.EX1.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.EX1.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.EX1.Name = "EX1"
        Me.EX1.Size = New System.Drawing.Size(115, 20)
        Me.EX1.TabIndex = 14
        Me.EX1.Value = New Decimal(New Integer() {32000, 0, 0, 0})
        '
        'BCALCULATE
        '
        Me.BCALCULATE.BackColor = System.Drawing.SystemColors.Control
        Me.BCALCULATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCALCULATE.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCALCULATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCALCULATE.Location = New System.Drawing.Point(820, 13)
        Me.BCALCULATE.Name = "BCALCULATE"
        Me.BCALCULATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCALCULATE.Size = New System.Drawing.Size(182, 40)
        Me.BCALCULATE.TabIndex = 109
        Me.BCALCULATE.Text = "CALCULAR"
        Me.BCALCULATE.UseVisualStyleBackColor = False
        '
        'AAX
        '
        Me.AAX.Location = New System.Drawing.Point(781, 110)
        Me.AAX.Name = "AAX"
        Me.AAX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AAX.Size = New System.Drawing.Size(221, 17)
        Me.AAX.TabIndex = 11
        Me.AAX.Text = "Analisar acelerações verticais"
        Me.AAX.UseVisualStyleBackColor = True
        '
        'AMX
        '
        Me.AMX.Location = New System.Drawing.Point(781, 87)
        Me.AMX.Name = "AMX"
        Me.AMX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AMX.Size = New System.Drawing.Size(221, 17)
        Me.AMX.TabIndex = 10
        Me.AMX.Text = "Analisar momentos flectores"
        Me.AMX.UseVisualStyleBackColor = True
        '
        'ADX
        '
        Me.ADX.Location = New System.Drawing.Point(781, 64)
        Me.ADX.Name = "ADX"
        Me.ADX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ADX.Size = New System.Drawing.Size(221, 17)
        Me.ADX.TabIndex = 9
        Me.ADX.Text = "Analisar deslocamentos verticais"
        Me.ADX.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(73, 15)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(651, 18)
        Me.Label8.TabIndex = 2000
        Me.Label8.Text = "Comprimento do vão simplesmente apoiado [cm]"
        '
        'LX
        '
        Me.LX.ForeColor = System.Drawing.Color.Blue
        Me.LX.Location = New System.Drawing.Point(8, 13)
        Me.LX.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.LX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LX.Name = "LX"
        Me.LX.Size = New System.Drawing.Size(63, 20)
        Me.LX.TabIndex = 1
        Me.LX.Value = New Decimal(New Integer() {3000, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(73, 76)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(651, 18)
        Me.Label7.TabIndex = 2000
        Me.Label7.Text = "Factor do período de integração na análise de deslocamentos e momentos (dt="
        '
        'PIDMX
        '
        Me.PIDMX.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PIDMX.Location = New System.Drawing.Point(8, 74)
        Me.PIDMX.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.PIDMX.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PIDMX.Name = "PIDMX"
        Me.PIDMX.Size = New System.Drawing.Size(63, 20)
        Me.PIDMX.TabIndex = 3
        Me.PIDMX.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(73, 102)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(651, 18)
        Me.Label6.TabIndex = 2000
        Me.Label6.Text = "Factor do período de integração na análise de acelerações (dt="
        '
        'PIAX
        '
        Me.PIAX.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PIAX.Location = New System.Drawing.Point(8, 100)
        Me.PIAX.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.PIAX.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PIAX.Name = "PIAX"
        Me.PIAX.Size = New System.Drawing.Size(63, 20)
        Me.PIAX.TabIndex = 4
        Me.PIAX.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(73, 191)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(651, 18)
        Me.Label5.TabIndex = 2000
        Me.Label5.Text = "Incremento da velocidade de análise [km/h]"
        '
        'IVAX
        '
        Me.IVAX.ForeColor = System.Drawing.Color.Blue
        Me.IVAX.InterceptArrowKeys = False
        Me.IVAX.Location = New System.Drawing.Point(8, 189)
        Me.IVAX.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.IVAX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.IVAX.Name = "IVAX"
        Me.IVAX.Size = New System.Drawing.Size(63, 20)
        Me.IVAX.TabIndex = 8
        Me.IVAX.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(506, 165)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(362, 18)
        Me.Label4.TabIndex = 2000
        Me.Label4.Text = "Velocidade mínima de análise [km/h]"
        '
        'VMINX
        '
        Me.VMINX.InterceptArrowKeys = False
        Me.VMINX.Location = New System.Drawing.Point(441, 163)
        Me.VMINX.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.VMINX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.VMINX.Name = "VMINX"
        Me.VMINX.Size = New System.Drawing.Size(63, 20)
        Me.VMINX.TabIndex = 7
        Me.VMINX.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(73, 165)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(362, 18)
        Me.Label3.TabIndex = 2000
        Me.Label3.Text = "Velocidade máxima de análise [km/h]"
        '
        'VMAXX
        '
        Me.VMAXX.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMAXX.InterceptArrowKeys = False
        Me.VMAXX.Location = New System.Drawing.Point(8, 163)
        Me.VMAXX.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.VMAXX.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.VMAXX.Name = "VMAXX"
        Me.VMAXX.Size = New System.Drawing.Size(63, 20)
        Me.VMAXX.TabIndex = 6
        Me.VMAXX.Value = New Decimal(New Integer() {420, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(73, 128)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(651, 18)
        Me.Label2.TabIndex = 2000
        Me.Label2.Text = "Período de amortecimento livre [s]"
        '
        'PALX
        '
        Me.PALX.Location = New System.Drawing.Point(8, 126)
        Me.PALX.Margin = New System.Windows.Forms.Padding(3, 3, 3, 20)
        Me.PALX.Name = "PALX"
        Me.PALX.Size = New System.Drawing.Size(63, 20)
        Me.PALX.TabIndex = 5
        Me.PALX.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(73, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(651, 18)
        Me.Label1.TabIndex = 2000
        Me.Label1.Text = "Número de secções internas de análise"
        '
        'NSX
        '
        Me.NSX.ForeColor = System.Drawing.Color.Blue
        Me.NSX.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NSX.Location = New System.Drawing.Point(8, 39)
        Me.NSX.Margin = New System.Windows.Forms.Padding(3, 3, 3, 20)
        Me.NSX.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NSX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NSX.Name = "NSX"
        Me.NSX.Size = New System.Drawing.Size(63, 20)
        Me.NSX.TabIndex = 2
        Me.NSX.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        '_INICIO_TabPage1
        '
        Me._INICIO_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me._INICIO_TabPage1.Controls.Add(Me.Label38)
        Me._INICIO_TabPage1.Controls.Add(Me.Label39)
        Me._INICIO_TabPage1.Controls.Add(Me.CP)
        Me._INICIO_TabPage1.Controls.Add(Me.GroupBox15)
        Me._INICIO_TabPage1.Controls.Add(Me.Label37)
        Me._INICIO_TabPage1.Controls.Add(Me.ATRX)
        Me._INICIO_TabPage1.Controls.Add(Me.N)
        Me._INICIO_TabPage1.Controls.Add(Me.NTRX)
        Me._INICIO_TabPage1.Controls.Add(Me.LOCA)
        Me._INICIO_TabPage1.Controls.Add(Me.SBCOMB)
        Me._INICIO_TabPage1.Controls.Add(Me.COMBOIOS)
        Me._INICIO_TabPage1.Controls.Add(Me.GRAF1)
        Me._INICIO_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._INICIO_TabPage1.Margin = New System.Windows.Forms.Padding(8)
        Me._INICIO_TabPage1.Name = "_INICIO_TabPage1"
        Me._INICIO_TabPage1.Size = New System.Drawing.Size(1014, 457)
        Me._INICIO_TabPage1.TabIndex = 1
        Me._INICIO_TabPage1.Text = "COMBOIOS E UNIDADES"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(341, 6)
        Me.Label38.Margin = New System.Windows.Forms.Padding(3)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(60, 20)
        Me.Label38.TabIndex = 2004
        Me.Label38.Text = "Dist. [m]"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label38.Visible = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(407, 6)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(589, 20)
        Me.Label39.TabIndex = 2005
        Me.Label39.Text = "Nome"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label39.Visible = False
        '
        'CP
        '
        Me.CP.AllowUserToAddRows = False
        Me.CP.AllowUserToDeleteRows = False
        Me.CP.AllowUserToResizeColumns = False
        Me.CP.AllowUserToResizeRows = False
        Me.CP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.CP.ColumnHeadersHeight = 20
        Me.CP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.CP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C1, Me.C2})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CP.DefaultCellStyle = DataGridViewCellStyle1
        Me.CP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.CP.GridColor = System.Drawing.Color.Black
        Me.CP.Location = New System.Drawing.Point(344, 211)
        Me.CP.Margin = New System.Windows.Forms.Padding(8)
        Me.CP.MultiSelect = False
        Me.CP.Name = "CP"
        Me.CP.RowHeadersVisible = False
        Me.CP.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.CP.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.CP.ShowCellToolTips = False
        Me.CP.Size = New System.Drawing.Size(152, 212)
        Me.CP.StandardTab = True
        Me.CP.TabIndex = 2001
        '
        'C1
        '
        Me.C1.FillWeight = 1.0!
        Me.C1.HeaderText = ""
        Me.C1.Name = "C1"
        Me.C1.ReadOnly = True
        Me.C1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C1.Width = 75
        '
        'C2
        '
        Me.C2.FillWeight = 1.0!
        Me.C2.HeaderText = ""
        Me.C2.Name = "C2"
        Me.C2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C2.Width = 75
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.UNIT2)
        Me.GroupBox15.Controls.Add(Me.UNIT1)
        Me.GroupBox15.Location = New System.Drawing.Point(833, 378)
        Me.GroupBox15.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(173, 71)
        Me.GroupBox15.TabIndex = 105
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Unidades"
        '
        'UNIT2
        '
        Me.UNIT2.ForeColor = System.Drawing.Color.Blue
        Me.UNIT2.Location = New System.Drawing.Point(6, 45)
        Me.UNIT2.Name = "UNIT2"
        Me.UNIT2.Size = New System.Drawing.Size(157, 17)
        Me.UNIT2.TabIndex = 107
        Me.UNIT2.Text = "Sistema Imperial"
        Me.UNIT2.UseVisualStyleBackColor = True
        '
        'UNIT1
        '
        Me.UNIT1.Checked = True
        Me.UNIT1.ForeColor = System.Drawing.Color.Blue
        Me.UNIT1.Location = New System.Drawing.Point(6, 19)
        Me.UNIT1.Name = "UNIT1"
        Me.UNIT1.Size = New System.Drawing.Size(157, 20)
        Me.UNIT1.TabIndex = 106
        Me.UNIT1.TabStop = True
        Me.UNIT1.Text = "Sistema Internacional"
        Me.UNIT1.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(392, 182)
        Me.Label37.Margin = New System.Windows.Forms.Padding(3)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(333, 20)
        Me.Label37.TabIndex = 2000
        Me.Label37.Text = "Afastamento entre travessas [cm]"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label37.Visible = False
        '
        'ATRX
        '
        Me.ATRX.Location = New System.Drawing.Point(344, 182)
        Me.ATRX.Margin = New System.Windows.Forms.Padding(3, 3, 3, 20)
        Me.ATRX.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.ATRX.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ATRX.Name = "ATRX"
        Me.ATRX.Size = New System.Drawing.Size(42, 20)
        Me.ATRX.TabIndex = 104
        Me.ATRX.Value = New Decimal(New Integer() {60, 0, 0, 0})
        Me.ATRX.Visible = False
        '
        'N
        '
        Me.N.BackColor = System.Drawing.SystemColors.Control
        Me.N.Cursor = System.Windows.Forms.Cursors.Default
        Me.N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.N.Location = New System.Drawing.Point(392, 156)
        Me.N.Margin = New System.Windows.Forms.Padding(3)
        Me.N.Name = "N"
        Me.N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.N.Size = New System.Drawing.Size(333, 18)
        Me.N.TabIndex = 2000
        Me.N.Text = "Número de travessas que recebem cada rodado do comboio"
        Me.N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NTRX
        '
        Me.NTRX.Location = New System.Drawing.Point(344, 156)
        Me.NTRX.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NTRX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NTRX.Name = "NTRX"
        Me.NTRX.Size = New System.Drawing.Size(42, 20)
        Me.NTRX.TabIndex = 103
        Me.NTRX.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LOCA
        '
        Me.LOCA.AutoSize = True
        Me.LOCA.Checked = True
        Me.LOCA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LOCA.ForeColor = System.Drawing.Color.Blue
        Me.LOCA.Location = New System.Drawing.Point(8, 6)
        Me.LOCA.Name = "LOCA"
        Me.LOCA.Size = New System.Drawing.Size(66, 17)
        Me.LOCA.TabIndex = 102
        Me.LOCA.Text = "Proteger"
        Me.LOCA.UseVisualStyleBackColor = True
        '
        'SBCOMB
        '
        Me.SBCOMB.Cursor = System.Windows.Forms.Cursors.Default
        Me.SBCOMB.LargeChange = 1
        Me.SBCOMB.Location = New System.Drawing.Point(8, 431)
        Me.SBCOMB.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.SBCOMB.Maximum = 50
        Me.SBCOMB.Minimum = 1
        Me.SBCOMB.Name = "SBCOMB"
        Me.SBCOMB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SBCOMB.Size = New System.Drawing.Size(320, 18)
        Me.SBCOMB.TabIndex = 25
        Me.SBCOMB.TabStop = True
        Me.SBCOMB.Value = 1
        '
        'COMBOIOS
        '
        Me.COMBOIOS.AllowUserToAddRows = False
        Me.COMBOIOS.AllowUserToDeleteRows = False
        Me.COMBOIOS.AllowUserToResizeColumns = False
        Me.COMBOIOS.AllowUserToResizeRows = False
        Me.COMBOIOS.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.COMBOIOS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.COMBOIOS.ColumnHeadersHeight = 20
        Me.COMBOIOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.COMBOIOS.DefaultCellStyle = DataGridViewCellStyle3
        Me.COMBOIOS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.COMBOIOS.GridColor = System.Drawing.Color.Black
        Me.COMBOIOS.Location = New System.Drawing.Point(8, 29)
        Me.COMBOIOS.Margin = New System.Windows.Forms.Padding(8, 3, 8, 8)
        Me.COMBOIOS.Name = "COMBOIOS"
        Me.COMBOIOS.ReadOnly = True
        Me.COMBOIOS.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.COMBOIOS.RowHeadersVisible = False
        Me.COMBOIOS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.COMBOIOS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.COMBOIOS.ShowCellToolTips = False
        Me.COMBOIOS.Size = New System.Drawing.Size(320, 394)
        Me.COMBOIOS.StandardTab = True
        Me.COMBOIOS.TabIndex = 101
        '
        'GRAF1
        '
        Me.GRAF1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GRAF1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.AlignmentOrientation = CType((System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Vertical Or System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal), System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations)
        ChartArea1.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea1.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea1.AxisX.LineWidth = 2
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisX.Title = "X [m]"
        ChartArea1.AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.IsMarginVisible = False
        ChartArea1.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea1.AxisY.LabelAutoFitMinFontSize = 8
        ChartArea1.AxisY.LineWidth = 2
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.BorderWidth = 3
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 65.0!
        ChartArea1.InnerPlotPosition.Width = 90.0!
        ChartArea1.InnerPlotPosition.X = 9.0!
        ChartArea1.InnerPlotPosition.Y = 10.0!
        ChartArea1.IsSameFontSizeForAllAxes = True
        ChartArea1.Name = "ChartArea1"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 95.0!
        ChartArea1.Position.Width = 100.0!
        Me.GRAF1.ChartAreas.Add(ChartArea1)
        Me.GRAF1.Location = New System.Drawing.Point(339, 17)
        Me.GRAF1.Name = "GRAF1"
        Series1.BorderWidth = 3
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series1.IsVisibleInLegend = False
        Series1.Name = "Series1"
        Me.GRAF1.Series.Add(Series1)
        Me.GRAF1.Size = New System.Drawing.Size(667, 138)
        Me.GRAF1.TabIndex = 2003
        Me.GRAF1.TabStop = False
        Me.GRAF1.Text = "Chart1"
        Title1.Alignment = System.Drawing.ContentAlignment.TopCenter
        Title1.BackColor = System.Drawing.Color.Transparent
        Title1.DockedToChartArea = "ChartArea1"
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.IsDockedInsideChartArea = False
        Title1.Name = "Title1"
        Title1.Position.Auto = False
        Title1.Position.Height = 4.0!
        Title1.Position.Width = 90.0!
        Title1.Position.X = 7.0!
        Title1.Text = "xxxxx"
        Title1.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Me.GRAF1.Titles.Add(Title1)
        Me.GRAF1.Visible = False
        '
        '_INICIO_TabPage2
        '
        Me._INICIO_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me._INICIO_TabPage2.Controls.Add(Me.RESACTUAL)
        Me._INICIO_TabPage2.Controls.Add(Me.PROGR1)
        Me._INICIO_TabPage2.Controls.Add(Me.RESULT)
        Me._INICIO_TabPage2.Controls.Add(Me.BTABELAS)
        Me._INICIO_TabPage2.Controls.Add(Me.Label19)
        Me._INICIO_TabPage2.Controls.Add(Me.IVAX2)
        Me._INICIO_TabPage2.Controls.Add(Me.Label20)
        Me._INICIO_TabPage2.Controls.Add(Me.VMINX2)
        Me._INICIO_TabPage2.Controls.Add(Me.Label21)
        Me._INICIO_TabPage2.Controls.Add(Me.VMAXX2)
        Me._INICIO_TabPage2.Controls.Add(Me.GroupBox4)
        Me._INICIO_TabPage2.Controls.Add(Me.GroupBox3)
        Me._INICIO_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._INICIO_TabPage2.Margin = New System.Windows.Forms.Padding(8, 8, 3, 3)
        Me._INICIO_TabPage2.Name = "_INICIO_TabPage2"
        Me._INICIO_TabPage2.Size = New System.Drawing.Size(1014, 457)
        Me._INICIO_TabPage2.TabIndex = 2
        Me._INICIO_TabPage2.Text = "TABELAS"
        '
        'RESACTUAL
        '
        Me.RESACTUAL.AutoSize = True
        Me.RESACTUAL.Location = New System.Drawing.Point(3, 198)
        Me.RESACTUAL.Name = "RESACTUAL"
        Me.RESACTUAL.Size = New System.Drawing.Size(16, 13)
        Me.RESACTUAL.TabIndex = 2001
        Me.RESACTUAL.Text = "---"
        Me.RESACTUAL.Visible = False
        '
        'PROGR1
        '
        Me.PROGR1.Location = New System.Drawing.Point(6, 167)
        Me.PROGR1.Maximum = 10
        Me.PROGR1.Name = "PROGR1"
        Me.PROGR1.Size = New System.Drawing.Size(213, 22)
        Me.PROGR1.Step = 1
        Me.PROGR1.TabIndex = 2000
        Me.PROGR1.Visible = False
        '
        'RESULT
        '
        Me.RESULT.AllowUserToAddRows = False
        Me.RESULT.AllowUserToDeleteRows = False
        Me.RESULT.AllowUserToResizeRows = False
        Me.RESULT.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RESULT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.RESULT.ColumnHeadersHeight = 20
        Me.RESULT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.RESULT.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.Format = "N3"
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RESULT.DefaultCellStyle = DataGridViewCellStyle11
        Me.RESULT.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.RESULT.GridColor = System.Drawing.Color.Black
        Me.RESULT.Location = New System.Drawing.Point(226, 8)
        Me.RESULT.Margin = New System.Windows.Forms.Padding(8)
        Me.RESULT.Name = "RESULT"
        Me.RESULT.RowHeadersVisible = False
        Me.RESULT.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.RESULT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.RESULT.ShowCellToolTips = False
        Me.RESULT.Size = New System.Drawing.Size(780, 415)
        Me.RESULT.StandardTab = True
        Me.RESULT.TabIndex = 212
        Me.RESULT.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EXPCSV})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(184, 26)
        '
        'EXPCSV
        '
        Me.EXPCSV.Name = "EXPCSV"
        Me.EXPCSV.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.EXPCSV.Size = New System.Drawing.Size(183, 22)
        Me.EXPCSV.Text = "Export to Excel"
        '
        'BTABELAS
        '
        Me.BTABELAS.BackColor = System.Drawing.SystemColors.Control
        Me.BTABELAS.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTABELAS.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTABELAS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTABELAS.Location = New System.Drawing.Point(6, 158)
        Me.BTABELAS.Name = "BTABELAS"
        Me.BTABELAS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTABELAS.Size = New System.Drawing.Size(213, 40)
        Me.BTABELAS.TabIndex = 208
        Me.BTABELAS.Text = "TABELAS"
        Me.BTABELAS.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(723, 431)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(283, 18)
        Me.Label19.TabIndex = 2000
        Me.Label19.Text = "Incremento da velocidade de resultados [km/h]"
        '
        'IVAX2
        '
        Me.IVAX2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IVAX2.InterceptArrowKeys = False
        Me.IVAX2.Location = New System.Drawing.Point(658, 429)
        Me.IVAX2.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.IVAX2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IVAX2.Name = "IVAX2"
        Me.IVAX2.Size = New System.Drawing.Size(63, 20)
        Me.IVAX2.TabIndex = 211
        Me.IVAX2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(397, 431)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(255, 18)
        Me.Label20.TabIndex = 2000
        Me.Label20.Text = "Velocidade mínima de resultados [km/h]"
        '
        'VMINX2
        '
        Me.VMINX2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMINX2.InterceptArrowKeys = False
        Me.VMINX2.Location = New System.Drawing.Point(332, 429)
        Me.VMINX2.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMINX2.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMINX2.Name = "VMINX2"
        Me.VMINX2.Size = New System.Drawing.Size(63, 20)
        Me.VMINX2.TabIndex = 210
        Me.VMINX2.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(71, 431)
        Me.Label21.Margin = New System.Windows.Forms.Padding(3)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(255, 18)
        Me.Label21.TabIndex = 2000
        Me.Label21.Text = "Velocidade máxima de resultados [km/h]"
        '
        'VMAXX2
        '
        Me.VMAXX2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMAXX2.InterceptArrowKeys = False
        Me.VMAXX2.Location = New System.Drawing.Point(6, 429)
        Me.VMAXX2.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMAXX2.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMAXX2.Name = "VMAXX2"
        Me.VMAXX2.Size = New System.Drawing.Size(63, 20)
        Me.VMAXX2.TabIndex = 209
        Me.VMAXX2.Value = New Decimal(New Integer() {420, 0, 0, 0})
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RC2X)
        Me.GroupBox4.Controls.Add(Me.RC1X)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 91)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(213, 61)
        Me.GroupBox4.TabIndex = 205
        Me.GroupBox4.TabStop = False
        '
        'RC2X
        '
        Me.RC2X.Location = New System.Drawing.Point(8, 38)
        Me.RC2X.Name = "RC2X"
        Me.RC2X.Size = New System.Drawing.Size(199, 19)
        Me.RC2X.TabIndex = 207
        Me.RC2X.Text = "Resultados do Caso 2"
        Me.RC2X.UseVisualStyleBackColor = True
        '
        'RC1X
        '
        Me.RC1X.Location = New System.Drawing.Point(8, 13)
        Me.RC1X.Name = "RC1X"
        Me.RC1X.Size = New System.Drawing.Size(199, 19)
        Me.RC1X.TabIndex = 206
        Me.RC1X.Text = "Resultados do Caso 1"
        Me.RC1X.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RAX)
        Me.GroupBox3.Controls.Add(Me.RMX)
        Me.GroupBox3.Controls.Add(Me.RDX)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(213, 82)
        Me.GroupBox3.TabIndex = 201
        Me.GroupBox3.TabStop = False
        '
        'RAX
        '
        Me.RAX.Location = New System.Drawing.Point(8, 58)
        Me.RAX.Name = "RAX"
        Me.RAX.Size = New System.Drawing.Size(201, 17)
        Me.RAX.TabIndex = 204
        Me.RAX.TabStop = True
        Me.RAX.Text = "Acelerações verticais"
        Me.RAX.UseVisualStyleBackColor = True
        '
        'RMX
        '
        Me.RMX.Location = New System.Drawing.Point(8, 35)
        Me.RMX.Name = "RMX"
        Me.RMX.Size = New System.Drawing.Size(201, 17)
        Me.RMX.TabIndex = 203
        Me.RMX.TabStop = True
        Me.RMX.Text = "Momentos flectores"
        Me.RMX.UseVisualStyleBackColor = True
        '
        'RDX
        '
        Me.RDX.Checked = True
        Me.RDX.Location = New System.Drawing.Point(8, 12)
        Me.RDX.Margin = New System.Windows.Forms.Padding(8, 8, 3, 3)
        Me.RDX.Name = "RDX"
        Me.RDX.Size = New System.Drawing.Size(201, 20)
        Me.RDX.TabIndex = 202
        Me.RDX.TabStop = True
        Me.RDX.Text = "Deslocamentos verticais"
        Me.RDX.UseVisualStyleBackColor = True
        '
        '_INICIO_TabPage3
        '
        Me._INICIO_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me._INICIO_TabPage3.Controls.Add(Me.PROGR33)
        Me._INICIO_TabPage3.Controls.Add(Me.Label23)
        Me._INICIO_TabPage3.Controls.Add(Me.SBTIME)
        Me._INICIO_TabPage3.Controls.Add(Me.GFILME)
        Me._INICIO_TabPage3.Controls.Add(Me.BFILME)
        Me._INICIO_TabPage3.Controls.Add(Me.GroupBox6)
        Me._INICIO_TabPage3.Controls.Add(Me.GroupBox5)
        Me._INICIO_TabPage3.Controls.Add(Me.Label22)
        Me._INICIO_TabPage3.Controls.Add(Me.VMAXX3)
        Me._INICIO_TabPage3.Controls.Add(Me.TFILME)
        Me._INICIO_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._INICIO_TabPage3.Name = "_INICIO_TabPage3"
        Me._INICIO_TabPage3.Size = New System.Drawing.Size(1014, 457)
        Me._INICIO_TabPage3.TabIndex = 3
        Me._INICIO_TabPage3.Text = "FILME"
        '
        'PROGR33
        '
        Me.PROGR33.Location = New System.Drawing.Point(6, 193)
        Me.PROGR33.Maximum = 10
        Me.PROGR33.Name = "PROGR33"
        Me.PROGR33.Size = New System.Drawing.Size(213, 22)
        Me.PROGR33.Step = 1
        Me.PROGR33.TabIndex = 2000
        Me.PROGR33.Visible = False
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(235, 431)
        Me.Label23.Margin = New System.Windows.Forms.Padding(0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(133, 18)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "Velocidade do filme"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SBTIME
        '
        Me.SBTIME.LargeChange = 1
        Me.SBTIME.Location = New System.Drawing.Point(368, 429)
        Me.SBTIME.Maximum = 50
        Me.SBTIME.Minimum = 1
        Me.SBTIME.Name = "SBTIME"
        Me.SBTIME.Size = New System.Drawing.Size(620, 20)
        Me.SBTIME.TabIndex = 323
        Me.SBTIME.TabStop = True
        Me.SBTIME.Value = 10
        '
        'GFILME
        '
        Me.GFILME.BackColor = System.Drawing.Color.Transparent
        ChartArea2.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea2.AxisX.IsMarginVisible = False
        ChartArea2.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea2.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea2.AxisX.LineWidth = 2
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisX.MajorTickMark.Interval = 0R
        ChartArea2.AxisX.MaximumAutoSize = 100.0!
        ChartArea2.AxisX.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea2.AxisX.Title = "X"
        ChartArea2.AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea2.AxisX2.IsMarginVisible = False
        ChartArea2.AxisX2.LabelAutoFitMaxFontSize = 8
        ChartArea2.AxisX2.LabelAutoFitMinFontSize = 8
        ChartArea2.AxisX2.MaximumAutoSize = 100.0!
        ChartArea2.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea2.AxisY.LabelAutoFitMinFontSize = 8
        ChartArea2.AxisY.LineWidth = 2
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisY.MaximumAutoSize = 100.0!
        ChartArea2.AxisY.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea2.AxisY.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated270
        ChartArea2.AxisY.Title = "y"
        ChartArea2.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisY2.LabelAutoFitMaxFontSize = 8
        ChartArea2.AxisY2.LabelAutoFitMinFontSize = 8
        ChartArea2.AxisY2.MaximumAutoSize = 100.0!
        ChartArea2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.BorderWidth = 3
        ChartArea2.CursorX.Interval = 0R
        ChartArea2.IsSameFontSizeForAllAxes = True
        ChartArea2.Name = "ChartArea1"
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 95.0!
        ChartArea2.Position.Width = 98.0!
        ChartArea2.Position.Y = 5.0!
        Me.GFILME.ChartAreas.Add(ChartArea2)
        Me.GFILME.Location = New System.Drawing.Point(225, 6)
        Me.GFILME.Name = "GFILME"
        Series2.BorderWidth = 3
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series2.Color = System.Drawing.Color.Red
        Series2.Name = "A"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Series2.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Me.GFILME.Series.Add(Series2)
        Me.GFILME.Size = New System.Drawing.Size(783, 415)
        Me.GFILME.TabIndex = 2000
        Me.GFILME.TabStop = False
        Me.GFILME.Text = "Chart1"
        Title2.DockedToChartArea = "ChartArea1"
        Title2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Title2.IsDockedInsideChartArea = False
        Title2.Name = "Title1"
        Title2.Position.Auto = False
        Title2.Position.Height = 4.0!
        Title2.Position.Width = 90.0!
        Title2.Position.X = 7.0!
        Title2.Text = "xxxxx"
        Title2.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Me.GFILME.Titles.Add(Title2)
        '
        'BFILME
        '
        Me.BFILME.BackColor = System.Drawing.SystemColors.Control
        Me.BFILME.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFILME.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BFILME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFILME.Location = New System.Drawing.Point(6, 184)
        Me.BFILME.Name = "BFILME"
        Me.BFILME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFILME.Size = New System.Drawing.Size(213, 40)
        Me.BFILME.TabIndex = 321
        Me.BFILME.Text = "FILME"
        Me.BFILME.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.FC2X)
        Me.GroupBox6.Controls.Add(Me.FC1X)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 91)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(213, 61)
        Me.GroupBox6.TabIndex = 310
        Me.GroupBox6.TabStop = False
        '
        'FC2X
        '
        Me.FC2X.Location = New System.Drawing.Point(8, 38)
        Me.FC2X.Name = "FC2X"
        Me.FC2X.Size = New System.Drawing.Size(201, 17)
        Me.FC2X.TabIndex = 312
        Me.FC2X.TabStop = True
        Me.FC2X.Text = "'Filme' do Caso 2"
        Me.FC2X.UseVisualStyleBackColor = True
        '
        'FC1X
        '
        Me.FC1X.Checked = True
        Me.FC1X.Location = New System.Drawing.Point(8, 12)
        Me.FC1X.Margin = New System.Windows.Forms.Padding(8, 8, 3, 3)
        Me.FC1X.Name = "FC1X"
        Me.FC1X.Size = New System.Drawing.Size(201, 20)
        Me.FC1X.TabIndex = 311
        Me.FC1X.TabStop = True
        Me.FC1X.Text = "'Filme' do Caso 1"
        Me.FC1X.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.FAX)
        Me.GroupBox5.Controls.Add(Me.FMX)
        Me.GroupBox5.Controls.Add(Me.FDX)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(213, 82)
        Me.GroupBox5.TabIndex = 303
        Me.GroupBox5.TabStop = False
        '
        'FAX
        '
        Me.FAX.Location = New System.Drawing.Point(8, 58)
        Me.FAX.Name = "FAX"
        Me.FAX.Size = New System.Drawing.Size(201, 17)
        Me.FAX.TabIndex = 306
        Me.FAX.TabStop = True
        Me.FAX.Text = "'Filme' de acelerações"
        Me.FAX.UseVisualStyleBackColor = True
        '
        'FMX
        '
        Me.FMX.Location = New System.Drawing.Point(8, 35)
        Me.FMX.Name = "FMX"
        Me.FMX.Size = New System.Drawing.Size(201, 17)
        Me.FMX.TabIndex = 305
        Me.FMX.TabStop = True
        Me.FMX.Text = "'Filme' de momentos"
        Me.FMX.UseVisualStyleBackColor = True
        '
        'FDX
        '
        Me.FDX.Checked = True
        Me.FDX.Location = New System.Drawing.Point(8, 12)
        Me.FDX.Margin = New System.Windows.Forms.Padding(8, 8, 3, 3)
        Me.FDX.Name = "FDX"
        Me.FDX.Size = New System.Drawing.Size(201, 20)
        Me.FDX.TabIndex = 304
        Me.FDX.TabStop = True
        Me.FDX.Text = "'Filme' de deslocamentos"
        Me.FDX.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(71, 160)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(148, 18)
        Me.Label22.TabIndex = 2000
        Me.Label22.Text = "Velocidade [km/h]"
        '
        'VMAXX3
        '
        Me.VMAXX3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMAXX3.InterceptArrowKeys = False
        Me.VMAXX3.Location = New System.Drawing.Point(6, 158)
        Me.VMAXX3.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMAXX3.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMAXX3.Name = "VMAXX3"
        Me.VMAXX3.Size = New System.Drawing.Size(63, 20)
        Me.VMAXX3.TabIndex = 320
        Me.VMAXX3.Value = New Decimal(New Integer() {420, 0, 0, 0})
        '
        'TFILME
        '
        Me.TFILME.AllowUserToAddRows = False
        Me.TFILME.AllowUserToDeleteRows = False
        Me.TFILME.AllowUserToResizeRows = False
        Me.TFILME.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TFILME.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.TFILME.ColumnHeadersHeight = 20
        Me.TFILME.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TFILME.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TFILME.DefaultCellStyle = DataGridViewCellStyle5
        Me.TFILME.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.TFILME.GridColor = System.Drawing.Color.Black
        Me.TFILME.Location = New System.Drawing.Point(6, 230)
        Me.TFILME.Name = "TFILME"
        Me.TFILME.RowHeadersVisible = False
        Me.TFILME.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.TFILME.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.TFILME.ShowCellToolTips = False
        Me.TFILME.Size = New System.Drawing.Size(213, 219)
        Me.TFILME.StandardTab = True
        Me.TFILME.TabIndex = 322
        Me.TFILME.Visible = False
        '
        '_INICIO_TabPage4
        '
        Me._INICIO_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me._INICIO_TabPage4.Controls.Add(Me.GYT)
        Me._INICIO_TabPage4.Controls.Add(Me.Label27)
        Me._INICIO_TabPage4.Controls.Add(Me.NSX4)
        Me._INICIO_TabPage4.Controls.Add(Me.PROGR2)
        Me._INICIO_TabPage4.Controls.Add(Me.BYT)
        Me._INICIO_TabPage4.Controls.Add(Me.Label24)
        Me._INICIO_TabPage4.Controls.Add(Me.IVAX4)
        Me._INICIO_TabPage4.Controls.Add(Me.Label25)
        Me._INICIO_TabPage4.Controls.Add(Me.VMINX4)
        Me._INICIO_TabPage4.Controls.Add(Me.Label26)
        Me._INICIO_TabPage4.Controls.Add(Me.VMAXX4)
        Me._INICIO_TabPage4.Controls.Add(Me.GroupBox7)
        Me._INICIO_TabPage4.Controls.Add(Me.GroupBox8)
        Me._INICIO_TabPage4.Controls.Add(Me.TYT)
        Me._INICIO_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._INICIO_TabPage4.Name = "_INICIO_TabPage4"
        Me._INICIO_TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me._INICIO_TabPage4.Size = New System.Drawing.Size(1014, 457)
        Me._INICIO_TabPage4.TabIndex = 4
        Me._INICIO_TabPage4.Text = "t Vs y"
        '
        'GYT
        '
        Me.GYT.BackColor = System.Drawing.Color.Transparent
        ChartArea3.AlignmentOrientation = CType((System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Vertical Or System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal), System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations)
        ChartArea3.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea3.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea3.AxisX.IsMarginVisible = False
        ChartArea3.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea3.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea3.AxisX.LineWidth = 2
        ChartArea3.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisX.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea3.AxisX.Title = "t"
        ChartArea3.AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea3.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea3.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea3.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea3.AxisY.LabelAutoFitMinFontSize = 8
        ChartArea3.AxisY.LineWidth = 2
        ChartArea3.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisY.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea3.AxisY.Title = "Y"
        ChartArea3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ChartArea3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea3.BorderWidth = 3
        ChartArea3.IsSameFontSizeForAllAxes = True
        ChartArea3.Name = "ChartArea1"
        ChartArea3.Position.Auto = False
        ChartArea3.Position.Height = 90.0!
        ChartArea3.Position.Width = 98.0!
        ChartArea3.Position.Y = 5.0!
        Me.GYT.ChartAreas.Add(ChartArea3)
        Legend1.Alignment = System.Drawing.StringAlignment.Center
        Legend1.AutoFitMinFontSize = 5
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.IsDockedInsideChartArea = False
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Me.GYT.Legends.Add(Legend1)
        Me.GYT.Location = New System.Drawing.Point(225, 6)
        Me.GYT.Name = "GYT"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.GYT.Series.Add(Series3)
        Me.GYT.Size = New System.Drawing.Size(783, 412)
        Me.GYT.TabIndex = 2000
        Me.GYT.TabStop = False
        Me.GYT.Text = "Chart1"
        Title3.Alignment = System.Drawing.ContentAlignment.TopCenter
        Title3.BackColor = System.Drawing.Color.Transparent
        Title3.DockedToChartArea = "ChartArea1"
        Title3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.IsDockedInsideChartArea = False
        Title3.Name = "Title1"
        Title3.Position.Auto = False
        Title3.Position.Height = 4.0!
        Title3.Position.Width = 90.0!
        Title3.Position.X = 7.0!
        Title3.Text = "xxxxx"
        Title3.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Me.GYT.Titles.Add(Title3)
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(54, 160)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(165, 18)
        Me.Label27.TabIndex = 2000
        Me.Label27.Text = "Número da secção"
        '
        'NSX4
        '
        Me.NSX4.Location = New System.Drawing.Point(6, 158)
        Me.NSX4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 20)
        Me.NSX4.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NSX4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NSX4.Name = "NSX4"
        Me.NSX4.Size = New System.Drawing.Size(45, 20)
        Me.NSX4.TabIndex = 420
        Me.NSX4.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'PROGR2
        '
        Me.PROGR2.Location = New System.Drawing.Point(6, 193)
        Me.PROGR2.Maximum = 1000
        Me.PROGR2.Name = "PROGR2"
        Me.PROGR2.Size = New System.Drawing.Size(213, 22)
        Me.PROGR2.Step = 1
        Me.PROGR2.TabIndex = 2000
        Me.PROGR2.Visible = False
        '
        'BYT
        '
        Me.BYT.BackColor = System.Drawing.SystemColors.Control
        Me.BYT.Cursor = System.Windows.Forms.Cursors.Default
        Me.BYT.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BYT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BYT.Location = New System.Drawing.Point(6, 184)
        Me.BYT.Name = "BYT"
        Me.BYT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BYT.Size = New System.Drawing.Size(213, 40)
        Me.BYT.TabIndex = 421
        Me.BYT.Text = "Gráfico t Vs y"
        Me.BYT.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(723, 431)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(285, 18)
        Me.Label24.TabIndex = 2000
        Me.Label24.Text = "Incremento da velocidade de resultados [km/h]"
        '
        'IVAX4
        '
        Me.IVAX4.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IVAX4.InterceptArrowKeys = False
        Me.IVAX4.Location = New System.Drawing.Point(658, 429)
        Me.IVAX4.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.IVAX4.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IVAX4.Name = "IVAX4"
        Me.IVAX4.Size = New System.Drawing.Size(63, 20)
        Me.IVAX4.TabIndex = 432
        Me.IVAX4.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(397, 431)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(255, 18)
        Me.Label25.TabIndex = 2000
        Me.Label25.Text = "Velocidade mínima de resultados [km/h]"
        '
        'VMINX4
        '
        Me.VMINX4.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMINX4.InterceptArrowKeys = False
        Me.VMINX4.Location = New System.Drawing.Point(332, 429)
        Me.VMINX4.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMINX4.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMINX4.Name = "VMINX4"
        Me.VMINX4.Size = New System.Drawing.Size(63, 20)
        Me.VMINX4.TabIndex = 431
        Me.VMINX4.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(71, 431)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(255, 18)
        Me.Label26.TabIndex = 2000
        Me.Label26.Text = "Velocidade máxima de resultados [km/h]"
        '
        'VMAXX4
        '
        Me.VMAXX4.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMAXX4.InterceptArrowKeys = False
        Me.VMAXX4.Location = New System.Drawing.Point(6, 429)
        Me.VMAXX4.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMAXX4.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMAXX4.Name = "VMAXX4"
        Me.VMAXX4.Size = New System.Drawing.Size(63, 20)
        Me.VMAXX4.TabIndex = 430
        Me.VMAXX4.Value = New Decimal(New Integer() {420, 0, 0, 0})
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.YTC2X)
        Me.GroupBox7.Controls.Add(Me.YTC1X)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 91)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(213, 61)
        Me.GroupBox7.TabIndex = 409
        Me.GroupBox7.TabStop = False
        '
        'YTC2X
        '
        Me.YTC2X.Location = New System.Drawing.Point(8, 38)
        Me.YTC2X.Name = "YTC2X"
        Me.YTC2X.Size = New System.Drawing.Size(199, 19)
        Me.YTC2X.TabIndex = 411
        Me.YTC2X.Text = "Resultados do Caso 2"
        Me.YTC2X.UseVisualStyleBackColor = True
        '
        'YTC1X
        '
        Me.YTC1X.Location = New System.Drawing.Point(8, 13)
        Me.YTC1X.Name = "YTC1X"
        Me.YTC1X.Size = New System.Drawing.Size(199, 19)
        Me.YTC1X.TabIndex = 410
        Me.YTC1X.Text = "Resultados do Caso 1"
        Me.YTC1X.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.YTAX)
        Me.GroupBox8.Controls.Add(Me.YTMX)
        Me.GroupBox8.Controls.Add(Me.YTDX)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(213, 82)
        Me.GroupBox8.TabIndex = 408
        Me.GroupBox8.TabStop = False
        '
        'YTAX
        '
        Me.YTAX.Location = New System.Drawing.Point(8, 58)
        Me.YTAX.Name = "YTAX"
        Me.YTAX.Size = New System.Drawing.Size(201, 17)
        Me.YTAX.TabIndex = 5
        Me.YTAX.TabStop = True
        Me.YTAX.Text = "Acelerações verticais"
        Me.YTAX.UseVisualStyleBackColor = True
        '
        'YTMX
        '
        Me.YTMX.Location = New System.Drawing.Point(8, 35)
        Me.YTMX.Name = "YTMX"
        Me.YTMX.Size = New System.Drawing.Size(201, 17)
        Me.YTMX.TabIndex = 407
        Me.YTMX.TabStop = True
        Me.YTMX.Text = "Momentos flectores"
        Me.YTMX.UseVisualStyleBackColor = True
        '
        'YTDX
        '
        Me.YTDX.Checked = True
        Me.YTDX.Location = New System.Drawing.Point(8, 12)
        Me.YTDX.Margin = New System.Windows.Forms.Padding(8, 8, 3, 3)
        Me.YTDX.Name = "YTDX"
        Me.YTDX.Size = New System.Drawing.Size(201, 20)
        Me.YTDX.TabIndex = 406
        Me.YTDX.TabStop = True
        Me.YTDX.Text = "Deslocamentos verticais"
        Me.YTDX.UseVisualStyleBackColor = True
        '
        'TYT
        '
        Me.TYT.AllowUserToAddRows = False
        Me.TYT.AllowUserToDeleteRows = False
        Me.TYT.AllowUserToResizeRows = False
        Me.TYT.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TYT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.TYT.ColumnHeadersHeight = 20
        Me.TYT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TYT.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TYT.DefaultCellStyle = DataGridViewCellStyle6
        Me.TYT.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.TYT.GridColor = System.Drawing.Color.Black
        Me.TYT.Location = New System.Drawing.Point(6, 230)
        Me.TYT.Margin = New System.Windows.Forms.Padding(8)
        Me.TYT.Name = "TYT"
        Me.TYT.RowHeadersVisible = False
        Me.TYT.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.TYT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.TYT.ShowCellToolTips = False
        Me.TYT.Size = New System.Drawing.Size(213, 188)
        Me.TYT.StandardTab = True
        Me.TYT.TabIndex = 422
        Me.TYT.Visible = False
        '
        '_INICIO_TabPage5
        '
        Me._INICIO_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me._INICIO_TabPage5.Controls.Add(Me.GXY)
        Me._INICIO_TabPage5.Controls.Add(Me.GroupBox11)
        Me._INICIO_TabPage5.Controls.Add(Me.XYAEX)
        Me._INICIO_TabPage5.Controls.Add(Me.PROGR3)
        Me._INICIO_TabPage5.Controls.Add(Me.BXY)
        Me._INICIO_TabPage5.Controls.Add(Me.Label28)
        Me._INICIO_TabPage5.Controls.Add(Me.IVAX5)
        Me._INICIO_TabPage5.Controls.Add(Me.Label30)
        Me._INICIO_TabPage5.Controls.Add(Me.VMINX5)
        Me._INICIO_TabPage5.Controls.Add(Me.Label31)
        Me._INICIO_TabPage5.Controls.Add(Me.VMAXX5)
        Me._INICIO_TabPage5.Controls.Add(Me.GroupBox9)
        Me._INICIO_TabPage5.Controls.Add(Me.GroupBox10)
        Me._INICIO_TabPage5.Controls.Add(Me.TXY)
        Me._INICIO_TabPage5.Location = New System.Drawing.Point(4, 22)
        Me._INICIO_TabPage5.Name = "_INICIO_TabPage5"
        Me._INICIO_TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me._INICIO_TabPage5.Size = New System.Drawing.Size(1014, 457)
        Me._INICIO_TabPage5.TabIndex = 5
        Me._INICIO_TabPage5.Text = "x Vs y"
        '
        'GXY
        '
        Me.GXY.BackColor = System.Drawing.Color.Transparent
        ChartArea4.AlignmentOrientation = CType((System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Vertical Or System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal), System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations)
        ChartArea4.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea4.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea4.AxisX.IsMarginVisible = False
        ChartArea4.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea4.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea4.AxisX.LineWidth = 2
        ChartArea4.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisX.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea4.AxisX.Title = "X"
        ChartArea4.AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea4.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea4.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea4.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea4.AxisY.LabelAutoFitMinFontSize = 8
        ChartArea4.AxisY.LineWidth = 2
        ChartArea4.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisY.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea4.AxisY.Title = "Y"
        ChartArea4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ChartArea4.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea4.BorderWidth = 3
        ChartArea4.IsSameFontSizeForAllAxes = True
        ChartArea4.Name = "ChartArea1"
        ChartArea4.Position.Auto = False
        ChartArea4.Position.Height = 90.0!
        ChartArea4.Position.Width = 98.0!
        ChartArea4.Position.Y = 5.0!
        Me.GXY.ChartAreas.Add(ChartArea4)
        Legend2.Alignment = System.Drawing.StringAlignment.Center
        Legend2.AutoFitMinFontSize = 5
        Legend2.BackColor = System.Drawing.Color.Transparent
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.IsDockedInsideChartArea = False
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Me.GXY.Legends.Add(Legend2)
        Me.GXY.Location = New System.Drawing.Point(225, 6)
        Me.GXY.Name = "GXY"
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.GXY.Series.Add(Series4)
        Me.GXY.Size = New System.Drawing.Size(783, 412)
        Me.GXY.TabIndex = 2000
        Me.GXY.TabStop = False
        Me.GXY.Text = "Chart1"
        Title4.Alignment = System.Drawing.ContentAlignment.TopCenter
        Title4.BackColor = System.Drawing.Color.Transparent
        Title4.DockedToChartArea = "ChartArea1"
        Title4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title4.IsDockedInsideChartArea = False
        Title4.Name = "Title1"
        Title4.Position.Auto = False
        Title4.Position.Height = 4.0!
        Title4.Position.Width = 90.0!
        Title4.Position.X = 7.0!
        Title4.Text = "xxxxx"
        Title4.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Me.GXY.Titles.Add(Title4)
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.XYVABSX)
        Me.GroupBox11.Controls.Add(Me.XYVMINX)
        Me.GroupBox11.Controls.Add(Me.XYVMAXX)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 158)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(213, 82)
        Me.GroupBox11.TabIndex = 515
        Me.GroupBox11.TabStop = False
        '
        'XYVABSX
        '
        Me.XYVABSX.Location = New System.Drawing.Point(8, 60)
        Me.XYVABSX.Name = "XYVABSX"
        Me.XYVABSX.Size = New System.Drawing.Size(199, 19)
        Me.XYVABSX.TabIndex = 518
        Me.XYVABSX.Text = "Valores absolutos"
        Me.XYVABSX.UseVisualStyleBackColor = True
        '
        'XYVMINX
        '
        Me.XYVMINX.Location = New System.Drawing.Point(8, 36)
        Me.XYVMINX.Name = "XYVMINX"
        Me.XYVMINX.Size = New System.Drawing.Size(199, 19)
        Me.XYVMINX.TabIndex = 517
        Me.XYVMINX.Text = "Valores mínimos"
        Me.XYVMINX.UseVisualStyleBackColor = True
        '
        'XYVMAXX
        '
        Me.XYVMAXX.Location = New System.Drawing.Point(8, 12)
        Me.XYVMAXX.Name = "XYVMAXX"
        Me.XYVMAXX.Size = New System.Drawing.Size(199, 19)
        Me.XYVMAXX.TabIndex = 516
        Me.XYVMAXX.Text = "Valores máximos"
        Me.XYVMAXX.UseVisualStyleBackColor = True
        '
        'XYAEX
        '
        Me.XYAEX.Location = New System.Drawing.Point(14, 246)
        Me.XYAEX.Name = "XYAEX"
        Me.XYAEX.Size = New System.Drawing.Size(121, 19)
        Me.XYAEX.TabIndex = 519
        Me.XYAEX.Text = "Apenas envolvente"
        Me.XYAEX.UseVisualStyleBackColor = True
        '
        'PROGR3
        '
        Me.PROGR3.Location = New System.Drawing.Point(6, 279)
        Me.PROGR3.Name = "PROGR3"
        Me.PROGR3.Size = New System.Drawing.Size(213, 22)
        Me.PROGR3.Step = 1
        Me.PROGR3.TabIndex = 2000
        Me.PROGR3.Visible = False
        '
        'BXY
        '
        Me.BXY.BackColor = System.Drawing.SystemColors.Control
        Me.BXY.Cursor = System.Windows.Forms.Cursors.Default
        Me.BXY.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BXY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BXY.Location = New System.Drawing.Point(6, 270)
        Me.BXY.Name = "BXY"
        Me.BXY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BXY.Size = New System.Drawing.Size(213, 40)
        Me.BXY.TabIndex = 530
        Me.BXY.Text = "Gráfico x Vs y"
        Me.BXY.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(723, 431)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(285, 18)
        Me.Label28.TabIndex = 2000
        Me.Label28.Text = "Incremento da velocidade de resultados [km/h]"
        '
        'IVAX5
        '
        Me.IVAX5.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IVAX5.InterceptArrowKeys = False
        Me.IVAX5.Location = New System.Drawing.Point(658, 429)
        Me.IVAX5.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.IVAX5.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IVAX5.Name = "IVAX5"
        Me.IVAX5.Size = New System.Drawing.Size(63, 20)
        Me.IVAX5.TabIndex = 543
        Me.IVAX5.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(397, 431)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(255, 18)
        Me.Label30.TabIndex = 2000
        Me.Label30.Text = "Velocidade mínima de resultados [km/h]"
        '
        'VMINX5
        '
        Me.VMINX5.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMINX5.InterceptArrowKeys = False
        Me.VMINX5.Location = New System.Drawing.Point(332, 429)
        Me.VMINX5.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMINX5.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMINX5.Name = "VMINX5"
        Me.VMINX5.Size = New System.Drawing.Size(63, 20)
        Me.VMINX5.TabIndex = 542
        Me.VMINX5.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(71, 431)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(255, 18)
        Me.Label31.TabIndex = 2000
        Me.Label31.Text = "Velocidade máxima de resultados [km/h]"
        '
        'VMAXX5
        '
        Me.VMAXX5.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMAXX5.InterceptArrowKeys = False
        Me.VMAXX5.Location = New System.Drawing.Point(6, 429)
        Me.VMAXX5.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMAXX5.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMAXX5.Name = "VMAXX5"
        Me.VMAXX5.Size = New System.Drawing.Size(63, 20)
        Me.VMAXX5.TabIndex = 541
        Me.VMAXX5.Value = New Decimal(New Integer() {420, 0, 0, 0})
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.XYC2X)
        Me.GroupBox9.Controls.Add(Me.XYC1X)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 91)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(213, 61)
        Me.GroupBox9.TabIndex = 509
        Me.GroupBox9.TabStop = False
        '
        'XYC2X
        '
        Me.XYC2X.Location = New System.Drawing.Point(8, 38)
        Me.XYC2X.Name = "XYC2X"
        Me.XYC2X.Size = New System.Drawing.Size(199, 19)
        Me.XYC2X.TabIndex = 512
        Me.XYC2X.Text = "Resultados do Caso 2"
        Me.XYC2X.UseVisualStyleBackColor = True
        '
        'XYC1X
        '
        Me.XYC1X.Location = New System.Drawing.Point(8, 13)
        Me.XYC1X.Name = "XYC1X"
        Me.XYC1X.Size = New System.Drawing.Size(199, 19)
        Me.XYC1X.TabIndex = 511
        Me.XYC1X.Text = "Resultados do Caso 1"
        Me.XYC1X.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.XYAX)
        Me.GroupBox10.Controls.Add(Me.XYMX)
        Me.GroupBox10.Controls.Add(Me.XYDX)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(213, 82)
        Me.GroupBox10.TabIndex = 505
        Me.GroupBox10.TabStop = False
        '
        'XYAX
        '
        Me.XYAX.Location = New System.Drawing.Point(8, 58)
        Me.XYAX.Name = "XYAX"
        Me.XYAX.Size = New System.Drawing.Size(201, 17)
        Me.XYAX.TabIndex = 508
        Me.XYAX.TabStop = True
        Me.XYAX.Text = "Acelerações verticais"
        Me.XYAX.UseVisualStyleBackColor = True
        '
        'XYMX
        '
        Me.XYMX.Location = New System.Drawing.Point(8, 35)
        Me.XYMX.Name = "XYMX"
        Me.XYMX.Size = New System.Drawing.Size(201, 17)
        Me.XYMX.TabIndex = 507
        Me.XYMX.TabStop = True
        Me.XYMX.Text = "Momentos flectores"
        Me.XYMX.UseVisualStyleBackColor = True
        '
        'XYDX
        '
        Me.XYDX.Checked = True
        Me.XYDX.Location = New System.Drawing.Point(8, 12)
        Me.XYDX.Margin = New System.Windows.Forms.Padding(8, 8, 3, 3)
        Me.XYDX.Name = "XYDX"
        Me.XYDX.Size = New System.Drawing.Size(201, 20)
        Me.XYDX.TabIndex = 506
        Me.XYDX.TabStop = True
        Me.XYDX.Text = "Deslocamentos verticais"
        Me.XYDX.UseVisualStyleBackColor = True
        '
        'TXY
        '
        Me.TXY.AllowUserToAddRows = False
        Me.TXY.AllowUserToDeleteRows = False
        Me.TXY.AllowUserToResizeRows = False
        Me.TXY.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TXY.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.TXY.ColumnHeadersHeight = 20
        Me.TXY.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TXY.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.Format = "N3"
        DataGridViewCellStyle12.NullValue = Nothing
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TXY.DefaultCellStyle = DataGridViewCellStyle12
        Me.TXY.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.TXY.GridColor = System.Drawing.Color.Black
        Me.TXY.Location = New System.Drawing.Point(6, 316)
        Me.TXY.Margin = New System.Windows.Forms.Padding(8)
        Me.TXY.Name = "TXY"
        Me.TXY.RowHeadersVisible = False
        Me.TXY.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.TXY.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.TXY.ShowCellToolTips = False
        Me.TXY.Size = New System.Drawing.Size(213, 102)
        Me.TXY.TabIndex = 540
        Me.TXY.Visible = False
        '
        '_INICIO_TabPage6
        '
        Me._INICIO_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me._INICIO_TabPage6.Controls.Add(Me.RELAT)
        Me._INICIO_TabPage6.Controls.Add(Me.GVY)
        Me._INICIO_TabPage6.Controls.Add(Me.GroupBox14)
        Me._INICIO_TabPage6.Controls.Add(Me.Label32)
        Me._INICIO_TabPage6.Controls.Add(Me.NSX6)
        Me._INICIO_TabPage6.Controls.Add(Me.PROGR4)
        Me._INICIO_TabPage6.Controls.Add(Me.BVY)
        Me._INICIO_TabPage6.Controls.Add(Me.Label33)
        Me._INICIO_TabPage6.Controls.Add(Me.IVAX6)
        Me._INICIO_TabPage6.Controls.Add(Me.Label34)
        Me._INICIO_TabPage6.Controls.Add(Me.VMINX6)
        Me._INICIO_TabPage6.Controls.Add(Me.Label35)
        Me._INICIO_TabPage6.Controls.Add(Me.VMAXX6)
        Me._INICIO_TabPage6.Controls.Add(Me.GroupBox12)
        Me._INICIO_TabPage6.Controls.Add(Me.GroupBox13)
        Me._INICIO_TabPage6.Controls.Add(Me.TVY)
        Me._INICIO_TabPage6.Location = New System.Drawing.Point(4, 22)
        Me._INICIO_TabPage6.Name = "_INICIO_TabPage6"
        Me._INICIO_TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me._INICIO_TabPage6.Size = New System.Drawing.Size(1014, 457)
        Me._INICIO_TabPage6.TabIndex = 6
        Me._INICIO_TabPage6.Text = "V Vs y"
        '
        'RELAT
        '
        Me.RELAT.Location = New System.Drawing.Point(14, 271)
        Me.RELAT.Name = "RELAT"
        Me.RELAT.Size = New System.Drawing.Size(213, 19)
        Me.RELAT.TabIndex = 621
        Me.RELAT.Text = "Relativo (Coeficiente Dinâmico)"
        Me.RELAT.UseVisualStyleBackColor = True
        '
        'GVY
        '
        Me.GVY.BackColor = System.Drawing.Color.Transparent
        ChartArea5.AlignmentOrientation = CType((System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Vertical Or System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal), System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations)
        ChartArea5.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea5.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea5.AxisX.IsLabelAutoFit = False
        ChartArea5.AxisX.IsMarginVisible = False
        ChartArea5.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea5.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea5.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea5.AxisX.LineWidth = 2
        ChartArea5.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisX.MaximumAutoSize = 100.0!
        ChartArea5.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisX.Title = "V"
        ChartArea5.AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea5.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea5.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea5.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea5.AxisY.LabelAutoFitMinFontSize = 8
        ChartArea5.AxisY.LineWidth = 2
        ChartArea5.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisY.MinorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea5.AxisY.Title = "Y"
        ChartArea5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ChartArea5.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea5.BorderWidth = 3
        ChartArea5.IsSameFontSizeForAllAxes = True
        ChartArea5.Name = "ChartArea1"
        ChartArea5.Position.Auto = False
        ChartArea5.Position.Height = 90.0!
        ChartArea5.Position.Width = 98.0!
        ChartArea5.Position.Y = 5.0!
        Me.GVY.ChartAreas.Add(ChartArea5)
        Legend3.Alignment = System.Drawing.StringAlignment.Center
        Legend3.AutoFitMinFontSize = 6
        Legend3.BackColor = System.Drawing.Color.Transparent
        Legend3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend3.IsDockedInsideChartArea = False
        Legend3.IsTextAutoFit = False
        Legend3.Name = "Legend1"
        Me.GVY.Legends.Add(Legend3)
        Me.GVY.Location = New System.Drawing.Point(225, 6)
        Me.GVY.Name = "GVY"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series5.Legend = "Legend1"
        Series5.Name = "Series1"
        Me.GVY.Series.Add(Series5)
        Me.GVY.Size = New System.Drawing.Size(783, 412)
        Me.GVY.TabIndex = 2000
        Me.GVY.TabStop = False
        Me.GVY.Text = "Chart1"
        Title5.Alignment = System.Drawing.ContentAlignment.TopCenter
        Title5.BackColor = System.Drawing.Color.Transparent
        Title5.DockedToChartArea = "ChartArea1"
        Title5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title5.IsDockedInsideChartArea = False
        Title5.Name = "Title1"
        Title5.Position.Auto = False
        Title5.Position.Height = 4.0!
        Title5.Position.Width = 90.0!
        Title5.Position.X = 7.0!
        Title5.Text = "xxxxx"
        Title5.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Me.GVY.Titles.Add(Title5)
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.VYVGERX)
        Me.GroupBox14.Controls.Add(Me.VYVMINX)
        Me.GroupBox14.Controls.Add(Me.VYVMAXX)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 158)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(213, 82)
        Me.GroupBox14.TabIndex = 611
        Me.GroupBox14.TabStop = False
        '
        'VYVGERX
        '
        Me.VYVGERX.Location = New System.Drawing.Point(8, 60)
        Me.VYVGERX.Name = "VYVGERX"
        Me.VYVGERX.Size = New System.Drawing.Size(203, 19)
        Me.VYVGERX.TabIndex = 614
        Me.VYVGERX.Text = "Envolvente de todas as análises"
        Me.VYVGERX.UseVisualStyleBackColor = True
        '
        'VYVMINX
        '
        Me.VYVMINX.Location = New System.Drawing.Point(8, 36)
        Me.VYVMINX.Name = "VYVMINX"
        Me.VYVMINX.Size = New System.Drawing.Size(203, 19)
        Me.VYVMINX.TabIndex = 613
        Me.VYVMINX.Text = "Envolvente mínima de cada análise"
        Me.VYVMINX.UseVisualStyleBackColor = True
        '
        'VYVMAXX
        '
        Me.VYVMAXX.Location = New System.Drawing.Point(8, 12)
        Me.VYVMAXX.Name = "VYVMAXX"
        Me.VYVMAXX.Size = New System.Drawing.Size(203, 19)
        Me.VYVMAXX.TabIndex = 612
        Me.VYVMAXX.Text = "Envolvente máxima de cada análise"
        Me.VYVMAXX.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(58, 248)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(153, 18)
        Me.Label32.TabIndex = 2000
        Me.Label32.Text = "Número da secção"
        '
        'NSX6
        '
        Me.NSX6.Location = New System.Drawing.Point(6, 246)
        Me.NSX6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 20)
        Me.NSX6.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NSX6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NSX6.Name = "NSX6"
        Me.NSX6.Size = New System.Drawing.Size(51, 20)
        Me.NSX6.TabIndex = 620
        Me.NSX6.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'PROGR4
        '
        Me.PROGR4.Location = New System.Drawing.Point(6, 306)
        Me.PROGR4.Maximum = 150
        Me.PROGR4.Name = "PROGR4"
        Me.PROGR4.Size = New System.Drawing.Size(213, 22)
        Me.PROGR4.Step = 1
        Me.PROGR4.TabIndex = 2000
        Me.PROGR4.Visible = False
        '
        'BVY
        '
        Me.BVY.BackColor = System.Drawing.SystemColors.Control
        Me.BVY.Cursor = System.Windows.Forms.Cursors.Default
        Me.BVY.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BVY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BVY.Location = New System.Drawing.Point(6, 296)
        Me.BVY.Name = "BVY"
        Me.BVY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BVY.Size = New System.Drawing.Size(213, 40)
        Me.BVY.TabIndex = 622
        Me.BVY.Text = "Gráfico V Vs y"
        Me.BVY.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(723, 431)
        Me.Label33.Margin = New System.Windows.Forms.Padding(3)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(285, 18)
        Me.Label33.TabIndex = 2000
        Me.Label33.Text = "Incremento da velocidade de resultados [km/h]"
        '
        'IVAX6
        '
        Me.IVAX6.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IVAX6.InterceptArrowKeys = False
        Me.IVAX6.Location = New System.Drawing.Point(658, 429)
        Me.IVAX6.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.IVAX6.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IVAX6.Name = "IVAX6"
        Me.IVAX6.Size = New System.Drawing.Size(63, 20)
        Me.IVAX6.TabIndex = 628
        Me.IVAX6.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(397, 431)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(255, 18)
        Me.Label34.TabIndex = 2000
        Me.Label34.Text = "Velocidade mínima de resultados [km/h]"
        '
        'VMINX6
        '
        Me.VMINX6.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMINX6.InterceptArrowKeys = False
        Me.VMINX6.Location = New System.Drawing.Point(332, 429)
        Me.VMINX6.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMINX6.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMINX6.Name = "VMINX6"
        Me.VMINX6.Size = New System.Drawing.Size(63, 20)
        Me.VMINX6.TabIndex = 627
        Me.VMINX6.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(71, 431)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(255, 18)
        Me.Label35.TabIndex = 2000
        Me.Label35.Text = "Velocidade máxima de resultados [km/h]"
        '
        'VMAXX6
        '
        Me.VMAXX6.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VMAXX6.InterceptArrowKeys = False
        Me.VMAXX6.Location = New System.Drawing.Point(6, 429)
        Me.VMAXX6.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.VMAXX6.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.VMAXX6.Name = "VMAXX6"
        Me.VMAXX6.Size = New System.Drawing.Size(63, 20)
        Me.VMAXX6.TabIndex = 626
        Me.VMAXX6.Value = New Decimal(New Integer() {420, 0, 0, 0})
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.VYC2X)
        Me.GroupBox12.Controls.Add(Me.VYC1X)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 91)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(213, 61)
        Me.GroupBox12.TabIndex = 608
        Me.GroupBox12.TabStop = False
        '
        'VYC2X
        '
        Me.VYC2X.Location = New System.Drawing.Point(8, 38)
        Me.VYC2X.Name = "VYC2X"
        Me.VYC2X.Size = New System.Drawing.Size(199, 19)
        Me.VYC2X.TabIndex = 610
        Me.VYC2X.Text = "Resultados do Caso 2"
        Me.VYC2X.UseVisualStyleBackColor = True
        '
        'VYC1X
        '
        Me.VYC1X.Location = New System.Drawing.Point(8, 13)
        Me.VYC1X.Name = "VYC1X"
        Me.VYC1X.Size = New System.Drawing.Size(199, 19)
        Me.VYC1X.TabIndex = 609
        Me.VYC1X.Text = "Resultados do Caso 1"
        Me.VYC1X.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.VYAX)
        Me.GroupBox13.Controls.Add(Me.VYMX)
        Me.GroupBox13.Controls.Add(Me.VYDX)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(213, 82)
        Me.GroupBox13.TabIndex = 604
        Me.GroupBox13.TabStop = False
        '
        'VYAX
        '
        Me.VYAX.Location = New System.Drawing.Point(8, 58)
        Me.VYAX.Name = "VYAX"
        Me.VYAX.Size = New System.Drawing.Size(201, 17)
        Me.VYAX.TabIndex = 607
        Me.VYAX.TabStop = True
        Me.VYAX.Text = "Acelerações verticais"
        Me.VYAX.UseVisualStyleBackColor = True
        '
        'VYMX
        '
        Me.VYMX.Location = New System.Drawing.Point(8, 35)
        Me.VYMX.Name = "VYMX"
        Me.VYMX.Size = New System.Drawing.Size(201, 17)
        Me.VYMX.TabIndex = 606
        Me.VYMX.TabStop = True
        Me.VYMX.Text = "Momentos flectores"
        Me.VYMX.UseVisualStyleBackColor = True
        '
        'VYDX
        '
        Me.VYDX.Checked = True
        Me.VYDX.Location = New System.Drawing.Point(8, 12)
        Me.VYDX.Margin = New System.Windows.Forms.Padding(8, 8, 3, 3)
        Me.VYDX.Name = "VYDX"
        Me.VYDX.Size = New System.Drawing.Size(201, 20)
        Me.VYDX.TabIndex = 605
        Me.VYDX.TabStop = True
        Me.VYDX.Text = "Deslocamentos verticais"
        Me.VYDX.UseVisualStyleBackColor = True
        '
        'TVY
        '
        Me.TVY.AllowUserToAddRows = False
        Me.TVY.AllowUserToDeleteRows = False
        Me.TVY.AllowUserToResizeRows = False
        Me.TVY.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TVY.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.TVY.ColumnHeadersHeight = 20
        Me.TVY.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TVY.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.Format = "N3"
        DataGridViewCellStyle14.NullValue = Nothing
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TVY.DefaultCellStyle = DataGridViewCellStyle14
        Me.TVY.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.TVY.GridColor = System.Drawing.Color.Black
        Me.TVY.Location = New System.Drawing.Point(6, 342)
        Me.TVY.Margin = New System.Windows.Forms.Padding(8)
        Me.TVY.Name = "TVY"
        Me.TVY.RowHeadersVisible = False
        Me.TVY.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.TVY.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.TVY.ShowCellToolTips = False
        Me.TVY.Size = New System.Drawing.Size(213, 76)
        Me.TVY.StandardTab = True
        Me.TVY.TabIndex = 625
        Me.TVY.Visible = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(375, 17)
        Me.Label29.Margin = New System.Windows.Forms.Padding(0)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(135, 16)
        Me.Label29.TabIndex = 2000
        Me.Label29.Text = "Idioma do 'Radyss'"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(7, 544)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 8, 8, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(141, 17)
        Me.Label12.TabIndex = 2000
        Me.Label12.Text = "Comboios activos:"
        '
        'LCX
        '
        Me.LCX.CheckOnClick = True
        Me.LCX.ColumnWidth = 145
        Me.LCX.FormattingEnabled = True
        Me.LCX.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LCX.Location = New System.Drawing.Point(6, 561)
        Me.LCX.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.LCX.MultiColumn = True
        Me.LCX.Name = "LCX"
        Me.LCX.Size = New System.Drawing.Size(1018, 124)
        Me.LCX.TabIndex = 1006
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(302, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(414, 69)
        Me.Label14.TabIndex = 109
        Me.Label14.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label14.Visible = False
        '
        'FORM_A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1033, 694)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LCX)
        Me.Controls.Add(Me.BOPEN)
        Me.Controls.Add(Me.BSAVE)
        Me.Controls.Add(Me.BSOBRE)
        Me.Controls.Add(Me.BSAIR)
        Me.Controls.Add(Me.LINGUAPROG)
        Me.Controls.Add(Me.INICIO)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label14)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FORM_A"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Radyss"
        Me.INICIO.ResumeLayout(False)
        Me._INICIO_TabPage0.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NMVX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.AX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MUCX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EX2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.AX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MUCX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIDMX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IVAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMINX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMAXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PALX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NSX, System.ComponentModel.ISupportInitialize).EndInit()
        Me._INICIO_TabPage1.ResumeLayout(False)
        Me._INICIO_TabPage1.PerformLayout()
        CType(Me.CP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        CType(Me.ATRX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NTRX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COMBOIOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GRAF1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._INICIO_TabPage2.ResumeLayout(False)
        Me._INICIO_TabPage2.PerformLayout()
        CType(Me.RESULT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.IVAX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMINX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMAXX2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me._INICIO_TabPage3.ResumeLayout(False)
        CType(Me.GFILME, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.VMAXX3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFILME, System.ComponentModel.ISupportInitialize).EndInit()
        Me._INICIO_TabPage4.ResumeLayout(False)
        CType(Me.GYT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NSX4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IVAX4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMINX4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMAXX4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.TYT, System.ComponentModel.ISupportInitialize).EndInit()
        Me._INICIO_TabPage5.ResumeLayout(False)
        CType(Me.GXY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.IVAX5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMINX5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMAXX5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.TXY, System.ComponentModel.ISupportInitialize).EndInit()
        Me._INICIO_TabPage6.ResumeLayout(False)
        CType(Me.GVY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        CType(Me.NSX6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IVAX6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMINX6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VMAXX6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.TVY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
