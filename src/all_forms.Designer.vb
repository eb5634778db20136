Partial Class all_forms
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(all_forms))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.soil_type_num_cb = New System.Windows.Forms.ComboBox()
        Me.P_method_cb = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.soilless_cb = New System.Windows.Forms.CheckBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.strat = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.OrgMat = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Crop_info = New System.Windows.Forms.DataGridView()
        Me.Crop_in_rot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Yield = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CV_yield = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.residues = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.N = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Check_burn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.K_soil = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.P_soil = New System.Windows.Forms.NumericUpDown()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1d = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1c = New System.Windows.Forms.Label()
        Me.Button2c = New System.Windows.Forms.Button()
        Me.price_dgv = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Option_NPK_clb = New System.Windows.Forms.CheckedListBox()
        Me.acid_clb = New System.Windows.Forms.CheckedListBox()
        Me.Label6c = New System.Windows.Forms.Label()
        Me.dilution_factor_nad = New System.Windows.Forms.NumericUpDown()
        Me.Label5c = New System.Windows.Forms.Label()
        Me.irrigation_nad = New System.Windows.Forms.NumericUpDown()
        Me.Label4c = New System.Windows.Forms.Label()
        Me.water_comp_dgv = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button4c = New System.Windows.Forms.Button()
        Me.PictureBox1c = New System.Windows.Forms.PictureBox()
        Me.Label2c = New System.Windows.Forms.Label()
        Me.Button3c = New System.Windows.Forms.Button()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.InfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox6c = New System.Windows.Forms.PictureBox()
        Me.Label10c = New System.Windows.Forms.Label()
        Me.PictureBox5c = New System.Windows.Forms.PictureBox()
        Me.PictureBox4c = New System.Windows.Forms.PictureBox()
        Me.PictureBox2c = New System.Windows.Forms.PictureBox()
        Me.Label9c = New System.Windows.Forms.Label()
        Me.Label8c = New System.Windows.Forms.Label()
        Me.Label3c = New System.Windows.Forms.Label()
        Me.button_p = New System.Windows.Forms.Button()
        Me.output_dgv = New System.Windows.Forms.DataGridView()
        Me.Fertilizer0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate_fertilizer0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fertilizer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate_fertilizer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fertilizer2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate_fertilizer2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fertilizer3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate_fertilizer3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1c = New System.Windows.Forms.Button()
        Me.MenuStrip3 = New System.Windows.Forms.MenuStrip()
        Me.InfoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.N_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NPK_dgv = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrgMat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Crop_info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.K_soil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_soil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.price_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dilution_factor_nad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.irrigation_nad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.water_comp_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1c, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip3.SuspendLayout()
        CType(Me.NPK_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(-7, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(985, 583)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.soil_type_num_cb)
        Me.TabPage1.Controls.Add(Me.P_method_cb)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.soilless_cb)
        Me.TabPage1.Controls.Add(Me.ListBox3)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.strat)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.OrgMat)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.Crop_info)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.K_soil)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.P_soil)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button1d)
        Me.TabPage1.Controls.Add(Me.MenuStrip1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(977, 557)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(15, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(947, 2)
        Me.Label5.TabIndex = 79
        '
        'soil_type_num_cb
        '
        Me.soil_type_num_cb.FormattingEnabled = True
        Me.soil_type_num_cb.Location = New System.Drawing.Point(706, 310)
        Me.soil_type_num_cb.Name = "soil_type_num_cb"
        Me.soil_type_num_cb.Size = New System.Drawing.Size(121, 21)
        Me.soil_type_num_cb.TabIndex = 77
        '
        'P_method_cb
        '
        Me.P_method_cb.FormattingEnabled = True
        Me.P_method_cb.Items.AddRange(New Object() {"Olsen", "Ammonium lactate", "Mehlich III", "Bray" & Global.Microsoft.VisualBasic.ChrW(9), "Ammonium acetate + EDTA" & Global.Microsoft.VisualBasic.ChrW(9), "Calcium lactate" & Global.Microsoft.VisualBasic.ChrW(9), "Calcium lactate acetate" & Global.Microsoft.VisualBasic.ChrW(9), "Paper strip" & Global.Microsoft.VisualBasic.ChrW(9), "Acid ammonium acetate" & Global.Microsoft.VisualBasic.ChrW(9), "H2O" & Global.Microsoft.VisualBasic.ChrW(9), "saturated water" & Global.Microsoft.VisualBasic.ChrW(9), "Ca Cl2" & Global.Microsoft.VisualBasic.ChrW(9)})
        Me.P_method_cb.Location = New System.Drawing.Point(818, 187)
        Me.P_method_cb.Name = "P_method_cb"
        Me.P_method_cb.Size = New System.Drawing.Size(73, 21)
        Me.P_method_cb.TabIndex = 76
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(15, 211)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 75
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(594, 311)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 16)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "xx soil type"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(613, 369)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(138, 16)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "xx strategy for P and K"
        '
        'soilless_cb
        '
        Me.soilless_cb.AutoSize = True
        Me.soilless_cb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.soilless_cb.Location = New System.Drawing.Point(477, 211)
        Me.soilless_cb.Name = "soilless_cb"
        Me.soilless_cb.Size = New System.Drawing.Size(75, 20)
        Me.soilless_cb.TabIndex = 52
        Me.soilless_cb.Text = "Soilless"
        Me.soilless_cb.UseVisualStyleBackColor = True
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(202, 215)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(94, 17)
        Me.ListBox3.TabIndex = 49
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Red
        Me.Button4.Location = New System.Drawing.Point(878, 497)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(38, 41)
        Me.Button4.TabIndex = 46
        Me.Button4.Text = "↺"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox2.Image = My.Resources.Resources.combi_logo
        Me.PictureBox2.Location = New System.Drawing.Point(15, 37)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(251, 103)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 45
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(883, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(79, 103)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 44
        Me.PictureBox1.TabStop = False
        '
        'strat
        '
        Me.strat.CheckOnClick = True
        Me.strat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strat.FormattingEnabled = True
        Me.strat.Items.AddRange(New Object() {"Sufficiency strategy (minimum fertilizer)", "Build-up & maintenance (reduced fertilizer)", "Build-up & maintenance (maximum yield)", "Maintenance (if soil analysis not available)"})
        Me.strat.Location = New System.Drawing.Point(616, 387)
        Me.strat.Name = "strat"
        Me.strat.Size = New System.Drawing.Size(346, 72)
        Me.strat.TabIndex = 42
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(594, 246)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 16)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Soil organic matter % (?)"
        '
        'OrgMat
        '
        Me.OrgMat.DecimalPlaces = 1
        Me.OrgMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrgMat.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.OrgMat.Location = New System.Drawing.Point(909, 238)
        Me.OrgMat.Name = "OrgMat"
        Me.OrgMat.Size = New System.Drawing.Size(53, 24)
        Me.OrgMat.TabIndex = 40
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(893, 315)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(69, 20)
        Me.CheckBox1.TabIndex = 39
        Me.CheckBox1.Text = "Tillage"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Crop_info
        '
        Me.Crop_info.AllowUserToAddRows = False
        Me.Crop_info.AllowUserToDeleteRows = False
        Me.Crop_info.AllowUserToResizeColumns = False
        Me.Crop_info.AllowUserToResizeRows = False
        Me.Crop_info.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.Crop_info.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Crop_info.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Crop_in_rot, Me.Yield, Me.CV_yield, Me.HI, Me.residues, Me.N, Me.P, Me.K, Me.Check_burn})
        Me.Crop_info.Location = New System.Drawing.Point(15, 237)
        Me.Crop_info.Name = "Crop_info"
        Me.Crop_info.RowHeadersVisible = False
        Me.Crop_info.RowHeadersWidth = 51
        Me.Crop_info.Size = New System.Drawing.Size(537, 164)
        Me.Crop_info.TabIndex = 38
        '
        'Crop_in_rot
        '
        Me.Crop_in_rot.DataPropertyName = "listbox2.items"
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Crop_in_rot.DefaultCellStyle = DataGridViewCellStyle1
        Me.Crop_in_rot.HeaderText = "Crop"
        Me.Crop_in_rot.MinimumWidth = 6
        Me.Crop_in_rot.Name = "Crop_in_rot"
        Me.Crop_in_rot.Width = 150
        '
        'Yield
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Yield.DefaultCellStyle = DataGridViewCellStyle2
        Me.Yield.HeaderText = "Yield (kg/ha)"
        Me.Yield.MinimumWidth = 6
        Me.Yield.Name = "Yield"
        Me.Yield.ToolTipText = "Input your values"
        Me.Yield.Width = 75
        '
        'CV_yield
        '
        Me.CV_yield.HeaderText = ""
        Me.CV_yield.MinimumWidth = 6
        Me.CV_yield.Name = "CV_yield"
        Me.CV_yield.Width = 6
        '
        'HI
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HI.DefaultCellStyle = DataGridViewCellStyle3
        Me.HI.HeaderText = "Harvest Index (%)"
        Me.HI.MinimumWidth = 6
        Me.HI.Name = "HI"
        Me.HI.ToolTipText = "Typical values are shown"
        Me.HI.Width = 50
        '
        'residues
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.residues.DefaultCellStyle = DataGridViewCellStyle4
        Me.residues.HeaderText = "% residues left in field (?)"
        Me.residues.MinimumWidth = 6
        Me.residues.Name = "residues"
        Me.residues.ToolTipText = "For fruit trees with drip irrigation assume 0"
        Me.residues.Width = 50
        '
        'N
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N.DefaultCellStyle = DataGridViewCellStyle5
        Me.N.HeaderText = "N conc. (% DM)"
        Me.N.MinimumWidth = 6
        Me.N.Name = "N"
        Me.N.ToolTipText = "Typical values are shown"
        Me.N.Width = 50
        '
        'P
        '
        Me.P.HeaderText = "P conc. (% DM)"
        Me.P.MinimumWidth = 6
        Me.P.Name = "P"
        Me.P.ToolTipText = "Typical values are shown"
        Me.P.Width = 50
        '
        'K
        '
        Me.K.HeaderText = "K conc. (% DM)"
        Me.K.MinimumWidth = 6
        Me.K.Name = "K"
        Me.K.ToolTipText = "Typical values are shown"
        Me.K.Width = 50
        '
        'Check_burn
        '
        Me.Check_burn.HeaderText = "Burning residues"
        Me.Check_burn.MinimumWidth = 6
        Me.Check_burn.Name = "Check_burn"
        Me.Check_burn.Width = 50
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(594, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 16)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "K in soil (Amm. acet.) mg/kg (?)"
        '
        'K_soil
        '
        Me.K_soil.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_soil.Location = New System.Drawing.Point(909, 211)
        Me.K_soil.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.K_soil.Name = "K_soil"
        Me.K_soil.Size = New System.Drawing.Size(53, 24)
        Me.K_soil.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(594, 188)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "P in soil  mg/kg (?)"
        '
        'P_soil
        '
        Me.P_soil.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_soil.Location = New System.Drawing.Point(909, 184)
        Me.P_soil.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.P_soil.Name = "P_soil"
        Me.P_soil.Size = New System.Drawing.Size(53, 24)
        Me.P_soil.TabIndex = 33
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(922, 497)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 41)
        Me.Button2.TabIndex = 32
        Me.Button2.Text = "▶"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(312, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 24)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Calculation of fertigation program I"
        '
        'Button1d
        '
        Me.Button1d.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1d.Location = New System.Drawing.Point(142, 211)
        Me.Button1d.Name = "Button1d"
        Me.Button1d.Size = New System.Drawing.Size(54, 26)
        Me.Button1d.TabIndex = 30
        Me.Button1d.Text = "+ (?) "
        Me.Button1d.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(971, 24)
        Me.MenuStrip1.TabIndex = 78
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.InfoToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem2.Text = "1"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem3.Text = "2"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem4.Text = "3"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem5.Text = "4"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.NPK_dgv)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.PictureBox3)
        Me.TabPage2.Controls.Add(Me.Label1c)
        Me.TabPage2.Controls.Add(Me.Button2c)
        Me.TabPage2.Controls.Add(Me.price_dgv)
        Me.TabPage2.Controls.Add(Me.Option_NPK_clb)
        Me.TabPage2.Controls.Add(Me.acid_clb)
        Me.TabPage2.Controls.Add(Me.Label6c)
        Me.TabPage2.Controls.Add(Me.dilution_factor_nad)
        Me.TabPage2.Controls.Add(Me.Label5c)
        Me.TabPage2.Controls.Add(Me.irrigation_nad)
        Me.TabPage2.Controls.Add(Me.Label4c)
        Me.TabPage2.Controls.Add(Me.water_comp_dgv)
        Me.TabPage2.Controls.Add(Me.Button4c)
        Me.TabPage2.Controls.Add(Me.PictureBox1c)
        Me.TabPage2.Controls.Add(Me.Label2c)
        Me.TabPage2.Controls.Add(Me.Button3c)
        Me.TabPage2.Controls.Add(Me.MenuStrip2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(977, 557)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(15, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(947, 2)
        Me.Label9.TabIndex = 81
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox3.Image = My.Resources.Resources.combi_logo
        Me.PictureBox3.Location = New System.Drawing.Point(15, 37)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(251, 103)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 78
        Me.PictureBox3.TabStop = False
        '
        'Label1c
        '
        Me.Label1c.AutoSize = True
        Me.Label1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1c.Location = New System.Drawing.Point(15, 340)
        Me.Label1c.Name = "Label1c"
        Me.Label1c.Size = New System.Drawing.Size(130, 15)
        Me.Label1c.TabIndex = 77
        Me.Label1c.Text = "Prices ($/t or $/1000 L)"
        '
        'Button2c
        '
        Me.Button2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2c.ForeColor = System.Drawing.Color.Red
        Me.Button2c.Location = New System.Drawing.Point(790, 161)
        Me.Button2c.Name = "Button2c"
        Me.Button2c.Size = New System.Drawing.Size(169, 23)
        Me.Button2c.TabIndex = 76
        Me.Button2c.Text = "Check acid"
        Me.Button2c.UseVisualStyleBackColor = True
        '
        'price_dgv
        '
        Me.price_dgv.AllowUserToAddRows = False
        Me.price_dgv.AllowUserToDeleteRows = False
        Me.price_dgv.AllowUserToResizeColumns = False
        Me.price_dgv.AllowUserToResizeRows = False
        Me.price_dgv.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.price_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.price_dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column15})
        Me.price_dgv.Location = New System.Drawing.Point(15, 358)
        Me.price_dgv.Name = "price_dgv"
        Me.price_dgv.RowHeadersVisible = False
        Me.price_dgv.RowHeadersWidth = 51
        Me.price_dgv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.price_dgv.Size = New System.Drawing.Size(944, 68)
        Me.price_dgv.TabIndex = 75
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "listbox2.items"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn10.HeaderText = "MAP"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ToolTipText = "Monoammonium phosphate"
        Me.DataGridViewTextBoxColumn10.Width = 55
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "MPP"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ToolTipText = "Monopotassium phosphate "
        Me.DataGridViewTextBoxColumn11.Width = 55
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn12.HeaderText = "NH4 NO3"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ToolTipText = "Ammonium Nitrate "
        Me.DataGridViewTextBoxColumn12.Width = 55
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn13.HeaderText = "(NH4)2 SO4"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ToolTipText = "Ammonium sulphate "
        Me.DataGridViewTextBoxColumn13.Width = 55
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Ca (NO3)2"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ToolTipText = "Calcium nitrate (hidrated) "
        Me.DataGridViewTextBoxColumn14.Width = 55
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = " K NO3  "
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ToolTipText = "Potassium nitrate "
        Me.DataGridViewTextBoxColumn15.Width = 55
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Mg (NO3)2"
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ToolTipText = "Magnesium nitrate (hidrated)"
        Me.DataGridViewTextBoxColumn16.Width = 55
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "KCl"
        Me.DataGridViewTextBoxColumn17.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ToolTipText = "Potassium chloride "
        Me.DataGridViewTextBoxColumn17.Width = 55
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn18.HeaderText = "K2 SO4"
        Me.DataGridViewTextBoxColumn18.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ToolTipText = "Potassium sulphate "
        Me.DataGridViewTextBoxColumn18.Width = 55
        '
        'Column5
        '
        Me.Column5.HeaderText = "Mg SO4"
        Me.Column5.MinimumWidth = 6
        Me.Column5.Name = "Column5"
        Me.Column5.ToolTipText = "Magnesium sulphate (hidrated) "
        Me.Column5.Width = 55
        '
        'Column6
        '
        Me.Column6.HeaderText = "Urea"
        Me.Column6.MinimumWidth = 6
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 55
        '
        'Column7
        '
        Me.Column7.HeaderText = "Ca Cl"
        Me.Column7.MinimumWidth = 6
        Me.Column7.Name = "Column7"
        Me.Column7.ToolTipText = "Calcium chloride"
        Me.Column7.Width = 55
        '
        'Column8
        '
        Me.Column8.HeaderText = "PO4H3 55"
        Me.Column8.MinimumWidth = 6
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 55
        '
        'Column9
        '
        Me.Column9.HeaderText = "PO4H3 75"
        Me.Column9.MinimumWidth = 6
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 55
        '
        'Column10
        '
        Me.Column10.HeaderText = "NO3H"
        Me.Column10.MinimumWidth = 6
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 55
        '
        'Column11
        '
        Me.Column11.HeaderText = "H2SO4 53"
        Me.Column11.MinimumWidth = 6
        Me.Column11.Name = "Column11"
        Me.Column11.ToolTipText = "Sulfuric acid 53%"
        Me.Column11.Width = 55
        '
        'Column15
        '
        Me.Column15.HeaderText = "HCl"
        Me.Column15.MinimumWidth = 6
        Me.Column15.Name = "Column15"
        Me.Column15.ToolTipText = "Chloridric acid 36.5%"
        Me.Column15.Width = 55
        '
        'Option_NPK_clb
        '
        Me.Option_NPK_clb.CheckOnClick = True
        Me.Option_NPK_clb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option_NPK_clb.FormattingEnabled = True
        Me.Option_NPK_clb.Items.AddRange(New Object() {"N", "N K", "N P K"})
        Me.Option_NPK_clb.Location = New System.Drawing.Point(608, 155)
        Me.Option_NPK_clb.Name = "Option_NPK_clb"
        Me.Option_NPK_clb.Size = New System.Drawing.Size(144, 52)
        Me.Option_NPK_clb.TabIndex = 74
        '
        'acid_clb
        '
        Me.acid_clb.CheckOnClick = True
        Me.acid_clb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acid_clb.FormattingEnabled = True
        Me.acid_clb.Items.AddRange(New Object() {"No acid correction", "Phosphoric acid  55%", "Phosphoric acid  75%", "Nitric acid 57%", "Sulfuric acid 96%", "Chloridric acid 36.5%"})
        Me.acid_clb.Location = New System.Drawing.Point(790, 190)
        Me.acid_clb.Name = "acid_clb"
        Me.acid_clb.Size = New System.Drawing.Size(169, 100)
        Me.acid_clb.TabIndex = 73
        '
        'Label6c
        '
        Me.Label6c.AutoSize = True
        Me.Label6c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6c.Location = New System.Drawing.Point(384, 186)
        Me.Label6c.Name = "Label6c"
        Me.Label6c.Size = New System.Drawing.Size(82, 15)
        Me.Label6c.TabIndex = 72
        Me.Label6c.Text = "Dilution factor"
        '
        'dilution_factor_nad
        '
        Me.dilution_factor_nad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dilution_factor_nad.Location = New System.Drawing.Point(527, 184)
        Me.dilution_factor_nad.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.dilution_factor_nad.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dilution_factor_nad.Name = "dilution_factor_nad"
        Me.dilution_factor_nad.Size = New System.Drawing.Size(53, 21)
        Me.dilution_factor_nad.TabIndex = 71
        Me.dilution_factor_nad.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label5c
        '
        Me.Label5c.AutoSize = True
        Me.Label5c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5c.Location = New System.Drawing.Point(384, 157)
        Me.Label5c.Name = "Label5c"
        Me.Label5c.Size = New System.Drawing.Size(101, 15)
        Me.Label5c.TabIndex = 70
        Me.Label5c.Text = "Irrigation (m3/ha)"
        '
        'irrigation_nad
        '
        Me.irrigation_nad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.irrigation_nad.Location = New System.Drawing.Point(527, 155)
        Me.irrigation_nad.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.irrigation_nad.Name = "irrigation_nad"
        Me.irrigation_nad.Size = New System.Drawing.Size(53, 21)
        Me.irrigation_nad.TabIndex = 69
        Me.irrigation_nad.Value = New Decimal(New Integer() {3000, 0, 0, 0})
        '
        'Label4c
        '
        Me.Label4c.AutoSize = True
        Me.Label4c.Location = New System.Drawing.Point(15, 241)
        Me.Label4c.Name = "Label4c"
        Me.Label4c.Size = New System.Drawing.Size(175, 13)
        Me.Label4c.TabIndex = 68
        Me.Label4c.Text = "Irrigation water composition (meq/L)"
        '
        'water_comp_dgv
        '
        Me.water_comp_dgv.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.water_comp_dgv.CausesValidation = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.water_comp_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.water_comp_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.water_comp_dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.water_comp_dgv.DefaultCellStyle = DataGridViewCellStyle11
        Me.water_comp_dgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.water_comp_dgv.Location = New System.Drawing.Point(15, 257)
        Me.water_comp_dgv.Name = "water_comp_dgv"
        Me.water_comp_dgv.RowHeadersVisible = False
        Me.water_comp_dgv.RowHeadersWidth = 51
        Me.water_comp_dgv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.water_comp_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.water_comp_dgv.ShowCellErrors = False
        Me.water_comp_dgv.Size = New System.Drawing.Size(615, 44)
        Me.water_comp_dgv.TabIndex = 67
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn1.HeaderText = "Cl"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "SO4"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn3.HeaderText = "HCO3"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ToolTipText = "Input your values"
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn4.HeaderText = "CO3"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "NO3"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 40
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Na"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 40
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Mg"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 40
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Ca"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 40
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn9.HeaderText = "K"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 40
        '
        'Column19
        '
        Me.Column19.HeaderText = "Mn"
        Me.Column19.MinimumWidth = 6
        Me.Column19.Name = "Column19"
        Me.Column19.Width = 40
        '
        'Column20
        '
        Me.Column20.HeaderText = "Fe"
        Me.Column20.MinimumWidth = 6
        Me.Column20.Name = "Column20"
        Me.Column20.Width = 40
        '
        'Column21
        '
        Me.Column21.HeaderText = "B"
        Me.Column21.MinimumWidth = 6
        Me.Column21.Name = "Column21"
        Me.Column21.Width = 40
        '
        'Column22
        '
        Me.Column22.HeaderText = "Mo"
        Me.Column22.MinimumWidth = 6
        Me.Column22.Name = "Column22"
        Me.Column22.Width = 40
        '
        'Column23
        '
        Me.Column23.HeaderText = "Cu"
        Me.Column23.MinimumWidth = 6
        Me.Column23.Name = "Column23"
        Me.Column23.Width = 40
        '
        'Column24
        '
        Me.Column24.HeaderText = "Zn"
        Me.Column24.MinimumWidth = 6
        Me.Column24.Name = "Column24"
        Me.Column24.Width = 40
        '
        'Button4c
        '
        Me.Button4c.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4c.ForeColor = System.Drawing.Color.Red
        Me.Button4c.Location = New System.Drawing.Point(845, 495)
        Me.Button4c.Name = "Button4c"
        Me.Button4c.Size = New System.Drawing.Size(38, 41)
        Me.Button4c.TabIndex = 65
        Me.Button4c.Text = "↺"
        Me.Button4c.UseVisualStyleBackColor = True
        '
        'PictureBox1c
        '
        Me.PictureBox1c.Image = CType(resources.GetObject("PictureBox1c.Image"), System.Drawing.Image)
        Me.PictureBox1c.Location = New System.Drawing.Point(883, 37)
        Me.PictureBox1c.Name = "PictureBox1c"
        Me.PictureBox1c.Size = New System.Drawing.Size(79, 103)
        Me.PictureBox1c.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1c.TabIndex = 64
        Me.PictureBox1c.TabStop = False
        '
        'Label2c
        '
        Me.Label2c.AutoSize = True
        Me.Label2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2c.Location = New System.Drawing.Point(359, 26)
        Me.Label2c.Name = "Label2c"
        Me.Label2c.Size = New System.Drawing.Size(333, 24)
        Me.Label2c.TabIndex = 63
        Me.Label2c.Text = "Calculation of fertigation program II" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Button3c
        '
        Me.Button3c.BackColor = System.Drawing.Color.Green
        Me.Button3c.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3c.ForeColor = System.Drawing.Color.Yellow
        Me.Button3c.Location = New System.Drawing.Point(919, 495)
        Me.Button3c.Name = "Button3c"
        Me.Button3c.Size = New System.Drawing.Size(40, 41)
        Me.Button3c.TabIndex = 62
        Me.Button3c.Text = "▶"
        Me.Button3c.UseVisualStyleBackColor = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem1})
        Me.MenuStrip2.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(971, 24)
        Me.MenuStrip2.TabIndex = 82
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'InfoToolStripMenuItem1
        '
        Me.InfoToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.InfoToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.InfoToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9})
        Me.InfoToolStripMenuItem1.Name = "InfoToolStripMenuItem1"
        Me.InfoToolStripMenuItem1.Size = New System.Drawing.Size(40, 20)
        Me.InfoToolStripMenuItem1.Text = "Info"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem6.Text = "1"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem7.Text = "2"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem8.Text = "3"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem9.Text = "4"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.PictureBox4)
        Me.TabPage3.Controls.Add(Me.PictureBox5)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.PictureBox6c)
        Me.TabPage3.Controls.Add(Me.Label10c)
        Me.TabPage3.Controls.Add(Me.PictureBox5c)
        Me.TabPage3.Controls.Add(Me.PictureBox4c)
        Me.TabPage3.Controls.Add(Me.PictureBox2c)
        Me.TabPage3.Controls.Add(Me.Label9c)
        Me.TabPage3.Controls.Add(Me.Label8c)
        Me.TabPage3.Controls.Add(Me.Label3c)
        Me.TabPage3.Controls.Add(Me.button_p)
        Me.TabPage3.Controls.Add(Me.output_dgv)
        Me.TabPage3.Controls.Add(Me.Button1c)
        Me.TabPage3.Controls.Add(Me.MenuStrip3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(977, 557)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(15, 151)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(947, 2)
        Me.Label10.TabIndex = 91
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Red
        Me.Button7.Location = New System.Drawing.Point(15, 497)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(55, 46)
        Me.Button7.TabIndex = 90
        Me.Button7.Text = "⫷"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(862, 502)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(38, 41)
        Me.Button1.TabIndex = 89
        Me.Button1.Text = "↺"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox4.Image = My.Resources.Resources.combi_logo
        Me.PictureBox4.Location = New System.Drawing.Point(15, 37)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(251, 103)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 88
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(883, 37)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(79, 103)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 87
        Me.PictureBox5.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(403, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(333, 24)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Calculation of fertigation program II" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PictureBox6c
        '
        Me.PictureBox6c.BackColor = System.Drawing.Color.Yellow
        Me.PictureBox6c.Location = New System.Drawing.Point(523, 504)
        Me.PictureBox6c.Name = "PictureBox6c"
        Me.PictureBox6c.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox6c.TabIndex = 84
        Me.PictureBox6c.TabStop = False
        '
        'Label10c
        '
        Me.Label10c.AutoSize = True
        Me.Label10c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10c.Location = New System.Drawing.Point(555, 504)
        Me.Label10c.Name = "Label10c"
        Me.Label10c.Size = New System.Drawing.Size(82, 15)
        Me.Label10c.TabIndex = 83
        Me.Label10c.Text = "Dilution factor"
        '
        'PictureBox5c
        '
        Me.PictureBox5c.BackColor = System.Drawing.Color.LightBlue
        Me.PictureBox5c.Location = New System.Drawing.Point(119, 504)
        Me.PictureBox5c.Name = "PictureBox5c"
        Me.PictureBox5c.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox5c.TabIndex = 82
        Me.PictureBox5c.TabStop = False
        '
        'PictureBox4c
        '
        Me.PictureBox4c.BackColor = System.Drawing.Color.LightSalmon
        Me.PictureBox4c.Location = New System.Drawing.Point(239, 504)
        Me.PictureBox4c.Name = "PictureBox4c"
        Me.PictureBox4c.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox4c.TabIndex = 81
        Me.PictureBox4c.TabStop = False
        '
        'PictureBox2c
        '
        Me.PictureBox2c.BackColor = System.Drawing.Color.LightGreen
        Me.PictureBox2c.Location = New System.Drawing.Point(381, 504)
        Me.PictureBox2c.Name = "PictureBox2c"
        Me.PictureBox2c.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox2c.TabIndex = 80
        Me.PictureBox2c.TabStop = False
        '
        'Label9c
        '
        Me.Label9c.AutoSize = True
        Me.Label9c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9c.Location = New System.Drawing.Point(413, 504)
        Me.Label9c.Name = "Label9c"
        Me.Label9c.Size = New System.Drawing.Size(82, 15)
        Me.Label9c.TabIndex = 79
        Me.Label9c.Text = "Dilution factor"
        '
        'Label8c
        '
        Me.Label8c.AutoSize = True
        Me.Label8c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8c.Location = New System.Drawing.Point(271, 504)
        Me.Label8c.Name = "Label8c"
        Me.Label8c.Size = New System.Drawing.Size(82, 15)
        Me.Label8c.TabIndex = 78
        Me.Label8c.Text = "Dilution factor"
        '
        'Label3c
        '
        Me.Label3c.AutoSize = True
        Me.Label3c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3c.Location = New System.Drawing.Point(151, 504)
        Me.Label3c.Name = "Label3c"
        Me.Label3c.Size = New System.Drawing.Size(82, 15)
        Me.Label3c.TabIndex = 77
        Me.Label3c.Text = "Dilution factor"
        '
        'button_p
        '
        Me.button_p.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_p.ForeColor = System.Drawing.Color.Red
        Me.button_p.Location = New System.Drawing.Point(829, 156)
        Me.button_p.Name = "button_p"
        Me.button_p.Size = New System.Drawing.Size(132, 23)
        Me.button_p.TabIndex = 74
        Me.button_p.Text = "Print"
        Me.button_p.UseVisualStyleBackColor = True
        '
        'output_dgv
        '
        Me.output_dgv.AllowUserToDeleteRows = False
        Me.output_dgv.AllowUserToResizeColumns = False
        Me.output_dgv.BackgroundColor = System.Drawing.Color.White
        Me.output_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.output_dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fertilizer0, Me.Rate_fertilizer0, Me.Column4, Me.Column3, Me.Fertilizer1, Me.Rate_fertilizer1, Me.Fertilizer2, Me.Rate_fertilizer2, Me.Fertilizer3, Me.Rate_fertilizer3, Me.Column1, Me.Column2, Me.Column12, Me.Column13, Me.cost, Me.Column14, Me.Column16, Me.Column18})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.output_dgv.DefaultCellStyle = DataGridViewCellStyle16
        Me.output_dgv.Location = New System.Drawing.Point(13, 185)
        Me.output_dgv.Name = "output_dgv"
        Me.output_dgv.ReadOnly = True
        Me.output_dgv.RowHeadersVisible = False
        Me.output_dgv.RowHeadersWidth = 51
        Me.output_dgv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.output_dgv.Size = New System.Drawing.Size(948, 303)
        Me.output_dgv.TabIndex = 73
        '
        'Fertilizer0
        '
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer0.DefaultCellStyle = DataGridViewCellStyle17
        Me.Fertilizer0.HeaderText = "Acid"
        Me.Fertilizer0.MinimumWidth = 6
        Me.Fertilizer0.Name = "Fertilizer0"
        Me.Fertilizer0.ReadOnly = True
        Me.Fertilizer0.Width = 72
        '
        'Rate_fertilizer0
        '
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate_fertilizer0.DefaultCellStyle = DataGridViewCellStyle18
        Me.Rate_fertilizer0.HeaderText = "Rate (L/m3)"
        Me.Rate_fertilizer0.MinimumWidth = 6
        Me.Rate_fertilizer0.Name = "Rate_fertilizer0"
        Me.Rate_fertilizer0.ReadOnly = True
        Me.Rate_fertilizer0.Width = 45
        '
        'Column4
        '
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column4.HeaderText = "Fertilizer"
        Me.Column4.MinimumWidth = 6
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 72
        '
        'Column3
        '
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column3.HeaderText = "Rate (kg/m3)"
        Me.Column3.MinimumWidth = 6
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 45
        '
        'Fertilizer1
        '
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer1.DefaultCellStyle = DataGridViewCellStyle21
        Me.Fertilizer1.HeaderText = "Fertilizer"
        Me.Fertilizer1.MinimumWidth = 6
        Me.Fertilizer1.Name = "Fertilizer1"
        Me.Fertilizer1.ReadOnly = True
        Me.Fertilizer1.Width = 72
        '
        'Rate_fertilizer1
        '
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate_fertilizer1.DefaultCellStyle = DataGridViewCellStyle22
        Me.Rate_fertilizer1.HeaderText = "Rate (kg/m3)"
        Me.Rate_fertilizer1.MinimumWidth = 6
        Me.Rate_fertilizer1.Name = "Rate_fertilizer1"
        Me.Rate_fertilizer1.ReadOnly = True
        Me.Rate_fertilizer1.Width = 45
        '
        'Fertilizer2
        '
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer2.DefaultCellStyle = DataGridViewCellStyle23
        Me.Fertilizer2.HeaderText = "Fertilizer"
        Me.Fertilizer2.MinimumWidth = 6
        Me.Fertilizer2.Name = "Fertilizer2"
        Me.Fertilizer2.ReadOnly = True
        Me.Fertilizer2.Width = 72
        '
        'Rate_fertilizer2
        '
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate_fertilizer2.DefaultCellStyle = DataGridViewCellStyle24
        Me.Rate_fertilizer2.HeaderText = "Rate (kg/m3)"
        Me.Rate_fertilizer2.MinimumWidth = 6
        Me.Rate_fertilizer2.Name = "Rate_fertilizer2"
        Me.Rate_fertilizer2.ReadOnly = True
        Me.Rate_fertilizer2.Width = 45
        '
        'Fertilizer3
        '
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer3.DefaultCellStyle = DataGridViewCellStyle25
        Me.Fertilizer3.HeaderText = "Fertilizer"
        Me.Fertilizer3.MinimumWidth = 6
        Me.Fertilizer3.Name = "Fertilizer3"
        Me.Fertilizer3.ReadOnly = True
        Me.Fertilizer3.Width = 72
        '
        'Rate_fertilizer3
        '
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate_fertilizer3.DefaultCellStyle = DataGridViewCellStyle26
        Me.Rate_fertilizer3.HeaderText = "Rate (kg/m3)"
        Me.Rate_fertilizer3.MinimumWidth = 6
        Me.Rate_fertilizer3.Name = "Rate_fertilizer3"
        Me.Rate_fertilizer3.ReadOnly = True
        Me.Rate_fertilizer3.Width = 45
        '
        'Column1
        '
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle27
        Me.Column1.HeaderText = "Fertilizer"
        Me.Column1.MinimumWidth = 6
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 72
        '
        'Column2
        '
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle28
        Me.Column2.HeaderText = "Rate (kg/m3)"
        Me.Column2.MinimumWidth = 6
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 45
        '
        'Column12
        '
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle29
        Me.Column12.HeaderText = "Fertilizer"
        Me.Column12.MinimumWidth = 6
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 72
        '
        'Column13
        '
        Me.Column13.HeaderText = "Rate (kg/m3)"
        Me.Column13.MinimumWidth = 6
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 45
        '
        'cost
        '
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cost.DefaultCellStyle = DataGridViewCellStyle30
        Me.cost.HeaderText = "Cost ($/ha)"
        Me.cost.MinimumWidth = 6
        Me.cost.Name = "cost"
        Me.cost.ReadOnly = True
        Me.cost.Width = 45
        '
        'Column14
        '
        Me.Column14.HeaderText = "EC dS/m"
        Me.Column14.MinimumWidth = 6
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 45
        '
        'Column16
        '
        Me.Column16.HeaderText = "Precip"
        Me.Column16.MinimumWidth = 6
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Width = 40
        '
        'Column18
        '
        Me.Column18.HeaderText = "Column18"
        Me.Column18.MinimumWidth = 6
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Visible = False
        Me.Column18.Width = 125
        '
        'Button1c
        '
        Me.Button1c.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1c.Location = New System.Drawing.Point(906, 499)
        Me.Button1c.Name = "Button1c"
        Me.Button1c.Size = New System.Drawing.Size(55, 46)
        Me.Button1c.TabIndex = 72
        Me.Button1c.Text = "⫸"
        Me.Button1c.UseVisualStyleBackColor = False
        '
        'MenuStrip3
        '
        Me.MenuStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem2})
        Me.MenuStrip3.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip3.Name = "MenuStrip3"
        Me.MenuStrip3.Size = New System.Drawing.Size(977, 24)
        Me.MenuStrip3.TabIndex = 92
        Me.MenuStrip3.Text = "MenuStrip3"
        '
        'InfoToolStripMenuItem2
        '
        Me.InfoToolStripMenuItem2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.InfoToolStripMenuItem2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.InfoToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13})
        Me.InfoToolStripMenuItem2.Name = "InfoToolStripMenuItem2"
        Me.InfoToolStripMenuItem2.Size = New System.Drawing.Size(40, 20)
        Me.InfoToolStripMenuItem2.Text = "Info"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem10.Text = "1"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem11.Text = "2"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem12.Text = "3"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem13.Text = "4"
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.Padding = New System.Windows.Forms.Padding(1)
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn19.HeaderText = "Yield kg/ha"
        Me.DataGridViewTextBoxColumn19.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'N_rate
        '
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_rate.DefaultCellStyle = DataGridViewCellStyle32
        Me.N_rate.HeaderText = "N kg/ha"
        Me.N_rate.MinimumWidth = 6
        Me.N_rate.Name = "N_rate"
        Me.N_rate.ReadOnly = True
        Me.N_rate.Width = 50
        '
        'P_rate
        '
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_rate.DefaultCellStyle = DataGridViewCellStyle33
        Me.P_rate.HeaderText = "P  kg/ha"
        Me.P_rate.MinimumWidth = 6
        Me.P_rate.Name = "P_rate"
        Me.P_rate.ReadOnly = True
        Me.P_rate.Width = 50
        '
        'K_rate
        '
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_rate.DefaultCellStyle = DataGridViewCellStyle34
        Me.K_rate.HeaderText = "K   kg/ha"
        Me.K_rate.MinimumWidth = 6
        Me.K_rate.Name = "K_rate"
        Me.K_rate.ReadOnly = True
        Me.K_rate.Width = 50
        '
        'NPK_dgv
        '
        Me.NPK_dgv.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.NPK_dgv.CausesValidation = False
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NPK_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.NPK_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.NPK_dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28})
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.NullValue = Nothing
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NPK_dgv.DefaultCellStyle = DataGridViewCellStyle36
        Me.NPK_dgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.NPK_dgv.Location = New System.Drawing.Point(13, 163)
        Me.NPK_dgv.Name = "NPK_dgv"
        Me.NPK_dgv.RowHeadersVisible = False
        Me.NPK_dgv.RowHeadersWidth = 51
        Me.NPK_dgv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NPK_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.NPK_dgv.ShowCellErrors = False
        Me.NPK_dgv.Size = New System.Drawing.Size(365, 60)
        Me.NPK_dgv.TabIndex = 83
        '
        'DataGridViewTextBoxColumn24
        '
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn24.HeaderText = "Crop"
        Me.DataGridViewTextBoxColumn24.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Width = 120
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Yield kg/ha"
        Me.DataGridViewTextBoxColumn25.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Width = 60
        '
        'DataGridViewTextBoxColumn26
        '
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn26.HeaderText = "N kg/ha"
        Me.DataGridViewTextBoxColumn26.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ToolTipText = "Input your values"
        Me.DataGridViewTextBoxColumn26.Width = 60
        '
        'DataGridViewTextBoxColumn27
        '
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn27.HeaderText = "P kg/ha"
        Me.DataGridViewTextBoxColumn27.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Width = 60
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "K kg/ha"
        Me.DataGridViewTextBoxColumn28.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Width = 60
        '
        'all_forms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 621)
        Me.Controls.Add(Me.TabControl1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "all_forms"
        Me.Text = "FertiliCalc-Fertigate 1.0"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrgMat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Crop_info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.K_soil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_soil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.price_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dilution_factor_nad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.irrigation_nad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.water_comp_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1c, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip3.ResumeLayout(False)
        Me.MenuStrip3.PerformLayout()
        CType(Me.NPK_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
