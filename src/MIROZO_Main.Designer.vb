<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MIROZO_Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TC_param = New System.Windows.Forms.TabControl
        Me.TP_V = New System.Windows.Forms.TabPage
        Me.GB_freq = New System.Windows.Forms.GroupBox
        Me.lbl_min_freq = New System.Windows.Forms.Label
        Me.lbl_freq_limit = New System.Windows.Forms.Label
        Me.TB_minFreq = New System.Windows.Forms.TextBox
        Me.TB_maxFreq = New System.Windows.Forms.TextBox
        Me.lbl_max_freq = New System.Windows.Forms.Label
        Me.lbl_num_freq = New System.Windows.Forms.Label
        Me.N_numFreq = New System.Windows.Forms.NumericUpDown
        Me.TB_Cdl = New System.Windows.Forms.TextBox
        Me.TB_RSol = New System.Windows.Forms.TextBox
        Me.TB_Volt = New System.Windows.Forms.TextBox
        Me.lbl_Cdl = New System.Windows.Forms.Label
        Me.lbl_RSol = New System.Windows.Forms.Label
        Me.lbl_potential = New System.Windows.Forms.Label
        Me.TP_k1 = New System.Windows.Forms.TabPage
        Me.txt_b3 = New System.Windows.Forms.TextBox
        Me.txt_K30 = New System.Windows.Forms.TextBox
        Me.lbl_b3 = New System.Windows.Forms.Label
        Me.lbl_k30 = New System.Windows.Forms.Label
        Me.txt_Tau = New System.Windows.Forms.TextBox
        Me.txt_K20 = New System.Windows.Forms.TextBox
        Me.txt_Km10 = New System.Windows.Forms.TextBox
        Me.txt_b2 = New System.Windows.Forms.TextBox
        Me.txt_bm1 = New System.Windows.Forms.TextBox
        Me.txt_b1 = New System.Windows.Forms.TextBox
        Me.txt_K10 = New System.Windows.Forms.TextBox
        Me.lbl_tau = New System.Windows.Forms.Label
        Me.lbl_k20 = New System.Windows.Forms.Label
        Me.lbl_km10 = New System.Windows.Forms.Label
        Me.lbl_b2 = New System.Windows.Forms.Label
        Me.lbl_bm1 = New System.Windows.Forms.Label
        Me.lbl_b1 = New System.Windows.Forms.Label
        Me.lbl_k10 = New System.Windows.Forms.Label
        Me.TP_k3 = New System.Windows.Forms.TabPage
        Me.txt_Km20 = New System.Windows.Forms.TextBox
        Me.txt_bm2 = New System.Windows.Forms.TextBox
        Me.lbl_km20 = New System.Windows.Forms.Label
        Me.lbl_bm2 = New System.Windows.Forms.Label
        Me.txt_Km40 = New System.Windows.Forms.TextBox
        Me.txt_K40 = New System.Windows.Forms.TextBox
        Me.txt_Km30 = New System.Windows.Forms.TextBox
        Me.txt_bm4 = New System.Windows.Forms.TextBox
        Me.txt_b4 = New System.Windows.Forms.TextBox
        Me.txt_bm3 = New System.Windows.Forms.TextBox
        Me.lbl_km40 = New System.Windows.Forms.Label
        Me.lbl_k40 = New System.Windows.Forms.Label
        Me.lbl_km30 = New System.Windows.Forms.Label
        Me.lbl_bm4 = New System.Windows.Forms.Label
        Me.lbl_b4 = New System.Windows.Forms.Label
        Me.lbl_bm3 = New System.Windows.Forms.Label
        Me.CB_mechanisms = New System.Windows.Forms.ComboBox
        Me.Pnl_mech_img = New System.Windows.Forms.Panel
        Me.PB_mechanism = New System.Windows.Forms.PictureBox
        Me.lbl_1 = New System.Windows.Forms.Label
        Me.lbl_2 = New System.Windows.Forms.Label
        Me.btn_run = New System.Windows.Forms.Button
        Me.lbl_4 = New System.Windows.Forms.Label
        Me.MS_Main = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMIROZOToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMIROZOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMIROZOToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.lbl_3 = New System.Windows.Forms.Label
        Me.RTB_Data = New System.Windows.Forms.RichTextBox
        Me.btn_clear = New System.Windows.Forms.Button
        Me.btn_copy = New System.Windows.Forms.Button
        Me.OFD_paramfile = New System.Windows.Forms.OpenFileDialog
        Me.SFD_paramfile = New System.Windows.Forms.SaveFileDialog
        Me.Btn_load_data = New System.Windows.Forms.Button
        Me.CB_load_data = New System.Windows.Forms.CheckBox
        Me.txt_load_data = New System.Windows.Forms.TextBox
        Me.lbl_load_data = New System.Windows.Forms.Label
        Me.OFD_load_data = New System.Windows.Forms.OpenFileDialog
        Me.TC_param.SuspendLayout()
        Me.TP_V.SuspendLayout()
        Me.GB_freq.SuspendLayout()
        CType(Me.N_numFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_k1.SuspendLayout()
        Me.TP_k3.SuspendLayout()
        Me.Pnl_mech_img.SuspendLayout()
        CType(Me.PB_mechanism, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MS_Main.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC_param
        '
        Me.TC_param.Controls.Add(Me.TP_V)
        Me.TC_param.Controls.Add(Me.TP_k1)
        Me.TC_param.Controls.Add(Me.TP_k3)
        Me.TC_param.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC_param.Location = New System.Drawing.Point(16, 203)
        Me.TC_param.Name = "TC_param"
        Me.TC_param.SelectedIndex = 0
        Me.TC_param.Size = New System.Drawing.Size(381, 401)
        Me.TC_param.TabIndex = 0
        '
        'TP_V
        '
        Me.TP_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TP_V.Controls.Add(Me.GB_freq)
        Me.TP_V.Controls.Add(Me.TB_Cdl)
        Me.TP_V.Controls.Add(Me.TB_RSol)
        Me.TP_V.Controls.Add(Me.TB_Volt)
        Me.TP_V.Controls.Add(Me.lbl_Cdl)
        Me.TP_V.Controls.Add(Me.lbl_RSol)
        Me.TP_V.Controls.Add(Me.lbl_potential)
        Me.TP_V.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_V.Location = New System.Drawing.Point(4, 25)
        Me.TP_V.Name = "TP_V"
        Me.TP_V.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_V.Size = New System.Drawing.Size(373, 372)
        Me.TP_V.TabIndex = 0
        Me.TP_V.Text = "V,Freq, R, Cd"
        '
        'GB_freq
        '
        Me.GB_freq.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GB_freq.Controls.Add(Me.lbl_min_freq)
        Me.GB_freq.Controls.Add(Me.lbl_freq_limit)
        Me.GB_freq.Controls.Add(Me.TB_minFreq)
        Me.GB_freq.Controls.Add(Me.TB_maxFreq)
        Me.GB_freq.Controls.Add(Me.lbl_max_freq)
        Me.GB_freq.Controls.Add(Me.lbl_num_freq)
        Me.GB_freq.Controls.Add(Me.N_numFreq)
        Me.GB_freq.Location = New System.Drawing.Point(41, 78)
        Me.GB_freq.Name = "GB_freq"
        Me.GB_freq.Size = New System.Drawing.Size(293, 163)
        Me.GB_freq.TabIndex = 4
        Me.GB_freq.TabStop = False
        Me.GB_freq.Text = "Frequencies"
        '
        'lbl_min_freq
        '
        Me.lbl_min_freq.AutoSize = True
        Me.lbl_min_freq.Location = New System.Drawing.Point(64, 17)
        Me.lbl_min_freq.Name = "lbl_min_freq"
        Me.lbl_min_freq.Size = New System.Drawing.Size(79, 15)
        Me.lbl_min_freq.TabIndex = 0
        Me.lbl_min_freq.Text = "Min Freq (Hz)"
        '
        'lbl_freq_limit
        '
        Me.lbl_freq_limit.AutoSize = True
        Me.lbl_freq_limit.Location = New System.Drawing.Point(66, 129)
        Me.lbl_freq_limit.Name = "lbl_freq_limit"
        Me.lbl_freq_limit.Size = New System.Drawing.Size(77, 15)
        Me.lbl_freq_limit.TabIndex = 3
        Me.lbl_freq_limit.Text = "(*max = 100)"
        '
        'TB_minFreq
        '
        Me.TB_minFreq.Location = New System.Drawing.Point(170, 11)
        Me.TB_minFreq.Name = "TB_minFreq"
        Me.TB_minFreq.Size = New System.Drawing.Size(81, 21)
        Me.TB_minFreq.TabIndex = 2
        '
        'TB_maxFreq
        '
        Me.TB_maxFreq.Location = New System.Drawing.Point(170, 44)
        Me.TB_maxFreq.Name = "TB_maxFreq"
        Me.TB_maxFreq.Size = New System.Drawing.Size(81, 21)
        Me.TB_maxFreq.TabIndex = 2
        '
        'lbl_max_freq
        '
        Me.lbl_max_freq.AutoSize = True
        Me.lbl_max_freq.Location = New System.Drawing.Point(59, 44)
        Me.lbl_max_freq.Name = "lbl_max_freq"
        Me.lbl_max_freq.Size = New System.Drawing.Size(81, 15)
        Me.lbl_max_freq.TabIndex = 0
        Me.lbl_max_freq.Text = "Max Freq (Hz)"
        '
        'lbl_num_freq
        '
        Me.lbl_num_freq.AutoSize = True
        Me.lbl_num_freq.Location = New System.Drawing.Point(84, 103)
        Me.lbl_num_freq.Name = "lbl_num_freq"
        Me.lbl_num_freq.Size = New System.Drawing.Size(59, 15)
        Me.lbl_num_freq.TabIndex = 0
        Me.lbl_num_freq.Text = "NumFreq"
        '
        'N_numFreq
        '
        Me.N_numFreq.Location = New System.Drawing.Point(170, 97)
        Me.N_numFreq.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.N_numFreq.Name = "N_numFreq"
        Me.N_numFreq.Size = New System.Drawing.Size(39, 21)
        Me.N_numFreq.TabIndex = 1
        Me.N_numFreq.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TB_Cdl
        '
        Me.TB_Cdl.Location = New System.Drawing.Point(211, 331)
        Me.TB_Cdl.Name = "TB_Cdl"
        Me.TB_Cdl.Size = New System.Drawing.Size(81, 21)
        Me.TB_Cdl.TabIndex = 2
        '
        'TB_RSol
        '
        Me.TB_RSol.Location = New System.Drawing.Point(211, 279)
        Me.TB_RSol.Name = "TB_RSol"
        Me.TB_RSol.Size = New System.Drawing.Size(81, 21)
        Me.TB_RSol.TabIndex = 2
        '
        'TB_Volt
        '
        Me.TB_Volt.Location = New System.Drawing.Point(211, 33)
        Me.TB_Volt.Name = "TB_Volt"
        Me.TB_Volt.Size = New System.Drawing.Size(81, 21)
        Me.TB_Volt.TabIndex = 2
        '
        'lbl_Cdl
        '
        Me.lbl_Cdl.AutoSize = True
        Me.lbl_Cdl.Location = New System.Drawing.Point(4, 337)
        Me.lbl_Cdl.Name = "lbl_Cdl"
        Me.lbl_Cdl.Size = New System.Drawing.Size(177, 15)
        Me.lbl_Cdl.TabIndex = 0
        Me.lbl_Cdl.Text = "Double Layer Capacitance (uF)"
        '
        'lbl_RSol
        '
        Me.lbl_RSol.AutoSize = True
        Me.lbl_RSol.Location = New System.Drawing.Point(80, 285)
        Me.lbl_RSol.Name = "lbl_RSol"
        Me.lbl_RSol.Size = New System.Drawing.Size(101, 15)
        Me.lbl_RSol.TabIndex = 0
        Me.lbl_RSol.Text = "R-Solution (ohm)"
        '
        'lbl_potential
        '
        Me.lbl_potential.AutoSize = True
        Me.lbl_potential.Location = New System.Drawing.Point(105, 33)
        Me.lbl_potential.Name = "lbl_potential"
        Me.lbl_potential.Size = New System.Drawing.Size(76, 15)
        Me.lbl_potential.TabIndex = 0
        Me.lbl_potential.Text = " Potential (V)"
        '
        'TP_k1
        '
        Me.TP_k1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TP_k1.Controls.Add(Me.txt_b3)
        Me.TP_k1.Controls.Add(Me.txt_K30)
        Me.TP_k1.Controls.Add(Me.lbl_b3)
        Me.TP_k1.Controls.Add(Me.lbl_k30)
        Me.TP_k1.Controls.Add(Me.txt_Tau)
        Me.TP_k1.Controls.Add(Me.txt_K20)
        Me.TP_k1.Controls.Add(Me.txt_Km10)
        Me.TP_k1.Controls.Add(Me.txt_b2)
        Me.TP_k1.Controls.Add(Me.txt_bm1)
        Me.TP_k1.Controls.Add(Me.txt_b1)
        Me.TP_k1.Controls.Add(Me.txt_K10)
        Me.TP_k1.Controls.Add(Me.lbl_tau)
        Me.TP_k1.Controls.Add(Me.lbl_k20)
        Me.TP_k1.Controls.Add(Me.lbl_km10)
        Me.TP_k1.Controls.Add(Me.lbl_b2)
        Me.TP_k1.Controls.Add(Me.lbl_bm1)
        Me.TP_k1.Controls.Add(Me.lbl_b1)
        Me.TP_k1.Controls.Add(Me.lbl_k10)
        Me.TP_k1.Location = New System.Drawing.Point(4, 25)
        Me.TP_k1.Name = "TP_k1"
        Me.TP_k1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_k1.Size = New System.Drawing.Size(373, 372)
        Me.TP_k1.TabIndex = 1
        Me.TP_k1.Text = "Rate Constants"
        '
        'txt_b3
        '
        Me.txt_b3.Location = New System.Drawing.Point(235, 229)
        Me.txt_b3.Name = "txt_b3"
        Me.txt_b3.Size = New System.Drawing.Size(100, 22)
        Me.txt_b3.TabIndex = 28
        '
        'txt_K30
        '
        Me.txt_K30.Location = New System.Drawing.Point(56, 229)
        Me.txt_K30.Name = "txt_K30"
        Me.txt_K30.Size = New System.Drawing.Size(100, 22)
        Me.txt_K30.TabIndex = 27
        '
        'lbl_b3
        '
        Me.lbl_b3.AutoSize = True
        Me.lbl_b3.Location = New System.Drawing.Point(195, 233)
        Me.lbl_b3.Name = "lbl_b3"
        Me.lbl_b3.Size = New System.Drawing.Size(23, 16)
        Me.lbl_b3.TabIndex = 26
        Me.lbl_b3.Text = "b3"
        '
        'lbl_k30
        '
        Me.lbl_k30.AutoSize = True
        Me.lbl_k30.Location = New System.Drawing.Point(20, 235)
        Me.lbl_k30.Name = "lbl_k30"
        Me.lbl_k30.Size = New System.Drawing.Size(30, 16)
        Me.lbl_k30.TabIndex = 25
        Me.lbl_k30.Text = "K30"
        '
        'txt_Tau
        '
        Me.txt_Tau.Location = New System.Drawing.Point(135, 321)
        Me.txt_Tau.Name = "txt_Tau"
        Me.txt_Tau.Size = New System.Drawing.Size(100, 22)
        Me.txt_Tau.TabIndex = 18
        '
        'txt_K20
        '
        Me.txt_K20.Location = New System.Drawing.Point(56, 172)
        Me.txt_K20.Name = "txt_K20"
        Me.txt_K20.Size = New System.Drawing.Size(100, 22)
        Me.txt_K20.TabIndex = 13
        '
        'txt_Km10
        '
        Me.txt_Km10.Location = New System.Drawing.Point(56, 115)
        Me.txt_Km10.Name = "txt_Km10"
        Me.txt_Km10.Size = New System.Drawing.Size(100, 22)
        Me.txt_Km10.TabIndex = 10
        '
        'txt_b2
        '
        Me.txt_b2.Location = New System.Drawing.Point(235, 172)
        Me.txt_b2.Name = "txt_b2"
        Me.txt_b2.Size = New System.Drawing.Size(100, 22)
        Me.txt_b2.TabIndex = 14
        '
        'txt_bm1
        '
        Me.txt_bm1.Location = New System.Drawing.Point(235, 115)
        Me.txt_bm1.Name = "txt_bm1"
        Me.txt_bm1.Size = New System.Drawing.Size(100, 22)
        Me.txt_bm1.TabIndex = 17
        '
        'txt_b1
        '
        Me.txt_b1.Location = New System.Drawing.Point(235, 58)
        Me.txt_b1.Name = "txt_b1"
        Me.txt_b1.Size = New System.Drawing.Size(100, 22)
        Me.txt_b1.TabIndex = 16
        '
        'txt_K10
        '
        Me.txt_K10.Location = New System.Drawing.Point(56, 58)
        Me.txt_K10.Name = "txt_K10"
        Me.txt_K10.Size = New System.Drawing.Size(100, 22)
        Me.txt_K10.TabIndex = 15
        '
        'lbl_tau
        '
        Me.lbl_tau.AutoSize = True
        Me.lbl_tau.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lbl_tau.Location = New System.Drawing.Point(88, 321)
        Me.lbl_tau.Name = "lbl_tau"
        Me.lbl_tau.Size = New System.Drawing.Size(16, 20)
        Me.lbl_tau.TabIndex = 1
        Me.lbl_tau.Text = "t"
        '
        'lbl_k20
        '
        Me.lbl_k20.AutoSize = True
        Me.lbl_k20.Location = New System.Drawing.Point(20, 177)
        Me.lbl_k20.Name = "lbl_k20"
        Me.lbl_k20.Size = New System.Drawing.Size(30, 16)
        Me.lbl_k20.TabIndex = 1
        Me.lbl_k20.Text = "K20"
        '
        'lbl_km10
        '
        Me.lbl_km10.AutoSize = True
        Me.lbl_km10.Location = New System.Drawing.Point(16, 119)
        Me.lbl_km10.Name = "lbl_km10"
        Me.lbl_km10.Size = New System.Drawing.Size(34, 16)
        Me.lbl_km10.TabIndex = 1
        Me.lbl_km10.Text = "K-10"
        '
        'lbl_b2
        '
        Me.lbl_b2.AutoSize = True
        Me.lbl_b2.Location = New System.Drawing.Point(195, 174)
        Me.lbl_b2.Name = "lbl_b2"
        Me.lbl_b2.Size = New System.Drawing.Size(23, 16)
        Me.lbl_b2.TabIndex = 1
        Me.lbl_b2.Text = "b2"
        '
        'lbl_bm1
        '
        Me.lbl_bm1.AutoSize = True
        Me.lbl_bm1.Location = New System.Drawing.Point(191, 115)
        Me.lbl_bm1.Name = "lbl_bm1"
        Me.lbl_bm1.Size = New System.Drawing.Size(27, 16)
        Me.lbl_bm1.TabIndex = 1
        Me.lbl_bm1.Text = "b-1"
        '
        'lbl_b1
        '
        Me.lbl_b1.AutoSize = True
        Me.lbl_b1.Location = New System.Drawing.Point(195, 56)
        Me.lbl_b1.Name = "lbl_b1"
        Me.lbl_b1.Size = New System.Drawing.Size(23, 16)
        Me.lbl_b1.TabIndex = 1
        Me.lbl_b1.Text = "b1"
        '
        'lbl_k10
        '
        Me.lbl_k10.AutoSize = True
        Me.lbl_k10.Location = New System.Drawing.Point(20, 61)
        Me.lbl_k10.Name = "lbl_k10"
        Me.lbl_k10.Size = New System.Drawing.Size(30, 16)
        Me.lbl_k10.TabIndex = 1
        Me.lbl_k10.Text = "K10"
        '
        'TP_k3
        '
        Me.TP_k3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TP_k3.Controls.Add(Me.txt_Km20)
        Me.TP_k3.Controls.Add(Me.txt_bm2)
        Me.TP_k3.Controls.Add(Me.lbl_km20)
        Me.TP_k3.Controls.Add(Me.lbl_bm2)
        Me.TP_k3.Controls.Add(Me.txt_Km40)
        Me.TP_k3.Controls.Add(Me.txt_K40)
        Me.TP_k3.Controls.Add(Me.txt_Km30)
        Me.TP_k3.Controls.Add(Me.txt_bm4)
        Me.TP_k3.Controls.Add(Me.txt_b4)
        Me.TP_k3.Controls.Add(Me.txt_bm3)
        Me.TP_k3.Controls.Add(Me.lbl_km40)
        Me.TP_k3.Controls.Add(Me.lbl_k40)
        Me.TP_k3.Controls.Add(Me.lbl_km30)
        Me.TP_k3.Controls.Add(Me.lbl_bm4)
        Me.TP_k3.Controls.Add(Me.lbl_b4)
        Me.TP_k3.Controls.Add(Me.lbl_bm3)
        Me.TP_k3.Location = New System.Drawing.Point(4, 25)
        Me.TP_k3.Name = "TP_k3"
        Me.TP_k3.Size = New System.Drawing.Size(373, 372)
        Me.TP_k3.TabIndex = 2
        Me.TP_k3.Text = "extra"
        '
        'txt_Km20
        '
        Me.txt_Km20.Location = New System.Drawing.Point(51, 46)
        Me.txt_Km20.Name = "txt_Km20"
        Me.txt_Km20.Size = New System.Drawing.Size(100, 22)
        Me.txt_Km20.TabIndex = 29
        '
        'txt_bm2
        '
        Me.txt_bm2.Location = New System.Drawing.Point(230, 46)
        Me.txt_bm2.Name = "txt_bm2"
        Me.txt_bm2.Size = New System.Drawing.Size(100, 22)
        Me.txt_bm2.TabIndex = 28
        '
        'lbl_km20
        '
        Me.lbl_km20.AutoSize = True
        Me.lbl_km20.Location = New System.Drawing.Point(13, 47)
        Me.lbl_km20.Name = "lbl_km20"
        Me.lbl_km20.Size = New System.Drawing.Size(34, 16)
        Me.lbl_km20.TabIndex = 26
        Me.lbl_km20.Text = "K-20"
        '
        'lbl_bm2
        '
        Me.lbl_bm2.AutoSize = True
        Me.lbl_bm2.Location = New System.Drawing.Point(190, 44)
        Me.lbl_bm2.Name = "lbl_bm2"
        Me.lbl_bm2.Size = New System.Drawing.Size(27, 16)
        Me.lbl_bm2.TabIndex = 27
        Me.lbl_bm2.Text = "b-2"
        '
        'txt_Km40
        '
        Me.txt_Km40.Location = New System.Drawing.Point(51, 224)
        Me.txt_Km40.Name = "txt_Km40"
        Me.txt_Km40.Size = New System.Drawing.Size(100, 22)
        Me.txt_Km40.TabIndex = 20
        '
        'txt_K40
        '
        Me.txt_K40.Location = New System.Drawing.Point(51, 173)
        Me.txt_K40.Name = "txt_K40"
        Me.txt_K40.Size = New System.Drawing.Size(100, 22)
        Me.txt_K40.TabIndex = 21
        '
        'txt_Km30
        '
        Me.txt_Km30.Location = New System.Drawing.Point(51, 103)
        Me.txt_Km30.Name = "txt_Km30"
        Me.txt_Km30.Size = New System.Drawing.Size(100, 22)
        Me.txt_Km30.TabIndex = 18
        '
        'txt_bm4
        '
        Me.txt_bm4.Location = New System.Drawing.Point(230, 224)
        Me.txt_bm4.Name = "txt_bm4"
        Me.txt_bm4.Size = New System.Drawing.Size(100, 22)
        Me.txt_bm4.TabIndex = 19
        '
        'txt_b4
        '
        Me.txt_b4.Location = New System.Drawing.Point(230, 173)
        Me.txt_b4.Name = "txt_b4"
        Me.txt_b4.Size = New System.Drawing.Size(100, 22)
        Me.txt_b4.TabIndex = 22
        '
        'txt_bm3
        '
        Me.txt_bm3.Location = New System.Drawing.Point(230, 103)
        Me.txt_bm3.Name = "txt_bm3"
        Me.txt_bm3.Size = New System.Drawing.Size(100, 22)
        Me.txt_bm3.TabIndex = 25
        '
        'lbl_km40
        '
        Me.lbl_km40.AutoSize = True
        Me.lbl_km40.Location = New System.Drawing.Point(11, 230)
        Me.lbl_km40.Name = "lbl_km40"
        Me.lbl_km40.Size = New System.Drawing.Size(34, 16)
        Me.lbl_km40.TabIndex = 10
        Me.lbl_km40.Text = "K-40"
        '
        'lbl_k40
        '
        Me.lbl_k40.AutoSize = True
        Me.lbl_k40.Location = New System.Drawing.Point(11, 177)
        Me.lbl_k40.Name = "lbl_k40"
        Me.lbl_k40.Size = New System.Drawing.Size(30, 16)
        Me.lbl_k40.TabIndex = 13
        Me.lbl_k40.Text = "K40"
        '
        'lbl_km30
        '
        Me.lbl_km30.AutoSize = True
        Me.lbl_km30.Location = New System.Drawing.Point(11, 109)
        Me.lbl_km30.Name = "lbl_km30"
        Me.lbl_km30.Size = New System.Drawing.Size(34, 16)
        Me.lbl_km30.TabIndex = 12
        Me.lbl_km30.Text = "K-30"
        '
        'lbl_bm4
        '
        Me.lbl_bm4.AutoSize = True
        Me.lbl_bm4.Location = New System.Drawing.Point(199, 227)
        Me.lbl_bm4.Name = "lbl_bm4"
        Me.lbl_bm4.Size = New System.Drawing.Size(27, 16)
        Me.lbl_bm4.TabIndex = 11
        Me.lbl_bm4.Text = "b-4"
        '
        'lbl_b4
        '
        Me.lbl_b4.AutoSize = True
        Me.lbl_b4.Location = New System.Drawing.Point(199, 176)
        Me.lbl_b4.Name = "lbl_b4"
        Me.lbl_b4.Size = New System.Drawing.Size(23, 16)
        Me.lbl_b4.TabIndex = 14
        Me.lbl_b4.Text = "b4"
        '
        'lbl_bm3
        '
        Me.lbl_bm3.AutoSize = True
        Me.lbl_bm3.Location = New System.Drawing.Point(199, 106)
        Me.lbl_bm3.Name = "lbl_bm3"
        Me.lbl_bm3.Size = New System.Drawing.Size(27, 16)
        Me.lbl_bm3.TabIndex = 17
        Me.lbl_bm3.Text = "b-3"
        '
        'CB_mechanisms
        '
        Me.CB_mechanisms.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CB_mechanisms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_mechanisms.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_mechanisms.FormattingEnabled = True
        Me.CB_mechanisms.Items.AddRange(New Object() {"Mech 01 (simple)", "Mech 02 (reversible)", "Mech 03 (catalytic)", "Mech 04 (2nd order)", "Mech 05 (catalytic 2)", "Mech 06 (Two adsorbed, simple)"})
        Me.CB_mechanisms.Location = New System.Drawing.Point(22, 84)
        Me.CB_mechanisms.Name = "CB_mechanisms"
        Me.CB_mechanisms.Size = New System.Drawing.Size(247, 28)
        Me.CB_mechanisms.TabIndex = 1
        '
        'Pnl_mech_img
        '
        Me.Pnl_mech_img.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Pnl_mech_img.Controls.Add(Me.PB_mechanism)
        Me.Pnl_mech_img.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pnl_mech_img.Location = New System.Drawing.Point(299, 27)
        Me.Pnl_mech_img.Name = "Pnl_mech_img"
        Me.Pnl_mech_img.Size = New System.Drawing.Size(580, 85)
        Me.Pnl_mech_img.TabIndex = 2
        '
        'PB_mechanism
        '
        Me.PB_mechanism.ErrorImage = Nothing
        Me.PB_mechanism.InitialImage = Nothing
        Me.PB_mechanism.Location = New System.Drawing.Point(5, 5)
        Me.PB_mechanism.Name = "PB_mechanism"
        Me.PB_mechanism.Size = New System.Drawing.Size(530, 82)
        Me.PB_mechanism.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_mechanism.TabIndex = 0
        Me.PB_mechanism.TabStop = False
        '
        'lbl_1
        '
        Me.lbl_1.AutoSize = True
        Me.lbl_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1.ForeColor = System.Drawing.Color.Black
        Me.lbl_1.Location = New System.Drawing.Point(12, 48)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(175, 20)
        Me.lbl_1.TabIndex = 3
        Me.lbl_1.Text = "1. Select Mechanism"
        '
        'lbl_2
        '
        Me.lbl_2.AutoSize = True
        Me.lbl_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2.ForeColor = System.Drawing.Color.Black
        Me.lbl_2.Location = New System.Drawing.Point(12, 180)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(277, 20)
        Me.lbl_2.TabIndex = 3
        Me.lbl_2.Text = "2. Supply Variables && Parameters"
        '
        'btn_run
        '
        Me.btn_run.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_run.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_run.Location = New System.Drawing.Point(419, 424)
        Me.btn_run.Name = "btn_run"
        Me.btn_run.Size = New System.Drawing.Size(96, 35)
        Me.btn_run.TabIndex = 4
        Me.btn_run.Text = "Run"
        Me.btn_run.UseVisualStyleBackColor = False
        '
        'lbl_4
        '
        Me.lbl_4.AutoSize = True
        Me.lbl_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_4.Location = New System.Drawing.Point(526, 185)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(90, 20)
        Me.lbl_4.TabIndex = 3
        Me.lbl_4.Text = "4. Results"
        '
        'MS_Main
        '
        Me.MS_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.HelpToolStripMenuItem1})
        Me.MS_Main.Location = New System.Drawing.Point(0, 0)
        Me.MS_Main.Name = "MS_Main"
        Me.MS_Main.Size = New System.Drawing.Size(935, 24)
        Me.MS_Main.TabIndex = 5
        Me.MS_Main.Text = "Main_Menu"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem1, Me.SaveToolStripMenuItem1, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.OpenToolStripMenuItem1.Text = "&Open"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.SaveToolStripMenuItem1.Text = "&Save"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem2, Me.AboutMIROZOToolStripMenuItem2})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Size = New System.Drawing.Size(128, 22)
        Me.HelpToolStripMenuItem2.Text = "&Help"
        '
        'AboutMIROZOToolStripMenuItem2
        '
        Me.AboutMIROZOToolStripMenuItem2.Name = "AboutMIROZOToolStripMenuItem2"
        Me.AboutMIROZOToolStripMenuItem2.Size = New System.Drawing.Size(128, 22)
        Me.AboutMIROZOToolStripMenuItem2.Text = "&About MIROZO"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMIROZOToolStripMenuItem, Me.AboutMIROZOToolStripMenuItem1})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutMIROZOToolStripMenuItem
        '
        Me.AboutMIROZOToolStripMenuItem.Name = "AboutMIROZOToolStripMenuItem"
        Me.AboutMIROZOToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.AboutMIROZOToolStripMenuItem.Text = "&Help"
        '
        'AboutMIROZOToolStripMenuItem1
        '
        Me.AboutMIROZOToolStripMenuItem1.Name = "AboutMIROZOToolStripMenuItem1"
        Me.AboutMIROZOToolStripMenuItem1.Size = New System.Drawing.Size(128, 22)
        Me.AboutMIROZOToolStripMenuItem1.Text = "&About MIROZO"
        '
        'lbl_3
        '
        Me.lbl_3.AutoSize = True
        Me.lbl_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_3.Location = New System.Drawing.Point(416, 401)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(99, 20)
        Me.lbl_3.TabIndex = 3
        Me.lbl_3.Text = "3. Simulate"
        '
        'RTB_Data
        '
        Me.RTB_Data.BackColor = System.Drawing.Color.White
        Me.RTB_Data.Location = New System.Drawing.Point(521, 228)
        Me.RTB_Data.Name = "RTB_Data"
        Me.RTB_Data.Size = New System.Drawing.Size(358, 352)
        Me.RTB_Data.TabIndex = 6
        Me.RTB_Data.Text = ""
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear.Location = New System.Drawing.Point(634, 591)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(75, 23)
        Me.btn_clear.TabIndex = 7
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.UseVisualStyleBackColor = False
        '
        'btn_copy
        '
        Me.btn_copy.Location = New System.Drawing.Point(532, 591)
        Me.btn_copy.Name = "btn_copy"
        Me.btn_copy.Size = New System.Drawing.Size(75, 23)
        Me.btn_copy.TabIndex = 8
        Me.btn_copy.Text = "Copy"
        Me.btn_copy.UseVisualStyleBackColor = True
        '
        'Btn_load_data
        '
        Me.Btn_load_data.Location = New System.Drawing.Point(776, 157)
        Me.Btn_load_data.Name = "Btn_load_data"
        Me.Btn_load_data.Size = New System.Drawing.Size(75, 23)
        Me.Btn_load_data.TabIndex = 9
        Me.Btn_load_data.Text = "Browse"
        Me.Btn_load_data.UseVisualStyleBackColor = True
        '
        'CB_load_data
        '
        Me.CB_load_data.AutoSize = True
        Me.CB_load_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_load_data.Location = New System.Drawing.Point(683, 134)
        Me.CB_load_data.Name = "CB_load_data"
        Me.CB_load_data.Size = New System.Drawing.Size(52, 24)
        Me.CB_load_data.TabIndex = 10
        Me.CB_load_data.Text = "yes"
        Me.CB_load_data.UseVisualStyleBackColor = True
        '
        'txt_load_data
        '
        Me.txt_load_data.Location = New System.Drawing.Point(527, 157)
        Me.txt_load_data.Name = "txt_load_data"
        Me.txt_load_data.Size = New System.Drawing.Size(241, 20)
        Me.txt_load_data.TabIndex = 11
        '
        'lbl_load_data
        '
        Me.lbl_load_data.AutoSize = True
        Me.lbl_load_data.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl_load_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_load_data.Location = New System.Drawing.Point(526, 134)
        Me.lbl_load_data.Name = "lbl_load_data"
        Me.lbl_load_data.Size = New System.Drawing.Size(127, 20)
        Me.lbl_load_data.TabIndex = 12
        Me.lbl_load_data.Text = "Load Data File"
        '
        'OFD_load_data
        '
        Me.OFD_load_data.AddExtension = False
        '
        'MIROZO_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(935, 626)
        Me.Controls.Add(Me.lbl_load_data)
        Me.Controls.Add(Me.txt_load_data)
        Me.Controls.Add(Me.CB_load_data)
        Me.Controls.Add(Me.Btn_load_data)
        Me.Controls.Add(Me.btn_copy)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.RTB_Data)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.btn_run)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.Pnl_mech_img)
        Me.Controls.Add(Me.CB_mechanisms)
        Me.Controls.Add(Me.TC_param)
        Me.Controls.Add(Me.MS_Main)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MainformLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DoubleBuffered = True
        Me.Location = My.MySettings.Default.MainformLocation
        Me.MainMenuStrip = Me.MS_Main
        Me.MaximumSize = New System.Drawing.Size(943, 660)
        Me.Name = "MIROZO_Main"
        Me.Text = "Reaction Mechanism Analysis Simulation Software"
        Me.TC_param.ResumeLayout(False)
        Me.TP_V.ResumeLayout(False)
        Me.TP_V.PerformLayout()
        Me.GB_freq.ResumeLayout(False)
        Me.GB_freq.PerformLayout()
        CType(Me.N_numFreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP_k1.ResumeLayout(False)
        Me.TP_k1.PerformLayout()
        Me.TP_k3.ResumeLayout(False)
        Me.TP_k3.PerformLayout()
        Me.Pnl_mech_img.ResumeLayout(False)
        CType(Me.PB_mechanism, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MS_Main.ResumeLayout(False)
        Me.MS_Main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TC_param As System.Windows.Forms.TabControl
    Friend WithEvents TP_V As System.Windows.Forms.TabPage
    Friend WithEvents CB_mechanisms As System.Windows.Forms.ComboBox
    Friend WithEvents Pnl_mech_img As System.Windows.Forms.Panel
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents btn_run As System.Windows.Forms.Button
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents TP_k3 As System.Windows.Forms.TabPage
    Friend WithEvents MS_Main As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMIROZOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMIROZOToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents TB_Volt As System.Windows.Forms.TextBox
    Friend WithEvents N_numFreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_Cdl As System.Windows.Forms.Label
    Friend WithEvents lbl_RSol As System.Windows.Forms.Label
    Friend WithEvents lbl_potential As System.Windows.Forms.Label
    Friend WithEvents lbl_num_freq As System.Windows.Forms.Label
    Friend WithEvents lbl_max_freq As System.Windows.Forms.Label
    Friend WithEvents lbl_min_freq As System.Windows.Forms.Label
    Friend WithEvents TB_maxFreq As System.Windows.Forms.TextBox
    Friend WithEvents TB_minFreq As System.Windows.Forms.TextBox
    Friend WithEvents TB_Cdl As System.Windows.Forms.TextBox
    Friend WithEvents TB_RSol As System.Windows.Forms.TextBox
    Friend WithEvents PB_mechanism As System.Windows.Forms.PictureBox
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMIROZOToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_km40 As System.Windows.Forms.Label
    Friend WithEvents lbl_k40 As System.Windows.Forms.Label
    Friend WithEvents lbl_km30 As System.Windows.Forms.Label
    Friend WithEvents lbl_bm4 As System.Windows.Forms.Label
    Friend WithEvents lbl_b4 As System.Windows.Forms.Label
    Friend WithEvents lbl_bm3 As System.Windows.Forms.Label
    Friend WithEvents TP_k1 As System.Windows.Forms.TabPage
    Friend WithEvents txt_K20 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Km10 As System.Windows.Forms.TextBox
    Friend WithEvents txt_b2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_bm1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_b1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_K10 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_k20 As System.Windows.Forms.Label
    Friend WithEvents lbl_km10 As System.Windows.Forms.Label
    Friend WithEvents lbl_b2 As System.Windows.Forms.Label
    Friend WithEvents lbl_bm1 As System.Windows.Forms.Label
    Friend WithEvents lbl_b1 As System.Windows.Forms.Label
    Friend WithEvents lbl_k10 As System.Windows.Forms.Label
    Friend WithEvents txt_Km40 As System.Windows.Forms.TextBox
    Friend WithEvents txt_K40 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Km30 As System.Windows.Forms.TextBox
    Friend WithEvents txt_bm4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_b4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_bm3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tau As System.Windows.Forms.Label
    Friend WithEvents txt_Tau As System.Windows.Forms.TextBox
    Friend WithEvents lbl_freq_limit As System.Windows.Forms.Label
    Friend WithEvents GB_freq As System.Windows.Forms.GroupBox
    Friend WithEvents RTB_Data As System.Windows.Forms.RichTextBox
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents btn_copy As System.Windows.Forms.Button
    Friend WithEvents txt_b3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_K30 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_b3 As System.Windows.Forms.Label
    Friend WithEvents lbl_k30 As System.Windows.Forms.Label
    Friend WithEvents txt_Km20 As System.Windows.Forms.TextBox
    Friend WithEvents txt_bm2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_km20 As System.Windows.Forms.Label
    Friend WithEvents lbl_bm2 As System.Windows.Forms.Label
    Friend WithEvents OpenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFD_paramfile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SFD_paramfile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Btn_load_data As System.Windows.Forms.Button
    Friend WithEvents CB_load_data As System.Windows.Forms.CheckBox
    Friend WithEvents txt_load_data As System.Windows.Forms.TextBox
    Friend WithEvents lbl_load_data As System.Windows.Forms.Label
    Friend WithEvents OFD_load_data As System.Windows.Forms.OpenFileDialog

End Class
