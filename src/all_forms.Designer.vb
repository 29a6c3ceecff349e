Partial Class all_forms
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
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
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nno3_nad = New System.Windows.Forms.NumericUpDown()
        Me.P_method_cb = New System.Windows.Forms.ComboBox()
        Me.soil_type_num_cb = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CEC_nad = New System.Windows.Forms.NumericUpDown()
        Me.climate_clb = New System.Windows.Forms.CheckedListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ph_nad = New System.Windows.Forms.NumericUpDown()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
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
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Check_burn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.K_soil = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.P_soil = New System.Windows.Forms.NumericUpDown()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboBox_fertilizers = New System.Windows.Forms.ComboBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2b = New System.Windows.Forms.PictureBox()
        Me.Button4b = New System.Windows.Forms.Button()
        Me.Option_NPK = New System.Windows.Forms.CheckBox()
        Me.Label2b = New System.Windows.Forms.Label()
        Me.Label1b = New System.Windows.Forms.Label()
        Me.Button3b = New System.Windows.Forms.Button()
        Me.fert_info = New System.Windows.Forms.DataGridView()
        Me.Fertilizer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.N_fert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_fert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K_fert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ca_fert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mg_fert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.S_fert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.check_incorporate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.listbox_selectedb = New System.Windows.Forms.ListBox()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.Crop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.N_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.InfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.n_loss_pc = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dgv6 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button5b = New System.Windows.Forms.Button()
        Me.Label3b = New System.Windows.Forms.Label()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.P_bal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K_bal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ca_bal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mg_bal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.S_bal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_result = New System.Windows.Forms.DataGridView()
        Me.Cropx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fertilizer0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate_fertilizer0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fertilizer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate_fertilizer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fertilizer2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate_fertilizer2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fertilizer3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate_fertilizer3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1b = New System.Windows.Forms.Button()
        Me.MenuStrip3 = New System.Windows.Forms.MenuStrip()
        Me.InfoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.nno3_nad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEC_nad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ph_nad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrgMat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Crop_info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.K_soil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_soil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fert_info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.n_loss_pc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_result, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(3, 4)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(822, 564)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.nno3_nad)
        Me.TabPage1.Controls.Add(Me.P_method_cb)
        Me.TabPage1.Controls.Add(Me.soil_type_num_cb)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.PictureBox6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.CEC_nad)
        Me.TabPage1.Controls.Add(Me.climate_clb)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ph_nad)
        Me.TabPage1.Controls.Add(Me.ListBox3)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.ListBox2)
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
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.MenuStrip1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(814, 538)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(719, 258)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "mg N-NO3/L"
        '
        'nno3_nad
        '
        Me.nno3_nad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nno3_nad.Location = New System.Drawing.Point(631, 252)
        Me.nno3_nad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.nno3_nad.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nno3_nad.Name = "nno3_nad"
        Me.nno3_nad.Size = New System.Drawing.Size(82, 20)
        Me.nno3_nad.TabIndex = 66
        '
        'P_method_cb
        '
        Me.P_method_cb.FormattingEnabled = True
        Me.P_method_cb.Items.AddRange(New Object() {"Olsen", "Ammonium lactate", "Mehlich III", "Bray" & Global.Microsoft.VisualBasic.ChrW(9), "Ammonium acetate + EDTA" & Global.Microsoft.VisualBasic.ChrW(9), "Calcium lactate" & Global.Microsoft.VisualBasic.ChrW(9), "Calcium lactate acetate" & Global.Microsoft.VisualBasic.ChrW(9), "Paper strip" & Global.Microsoft.VisualBasic.ChrW(9), "Acid ammonium acetate" & Global.Microsoft.VisualBasic.ChrW(9), "H2O" & Global.Microsoft.VisualBasic.ChrW(9), "saturated water" & Global.Microsoft.VisualBasic.ChrW(9), "Ca Cl2" & Global.Microsoft.VisualBasic.ChrW(9)})
        Me.P_method_cb.Location = New System.Drawing.Point(228, 392)
        Me.P_method_cb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.P_method_cb.Name = "P_method_cb"
        Me.P_method_cb.Size = New System.Drawing.Size(76, 21)
        Me.P_method_cb.TabIndex = 65
        '
        'soil_type_num_cb
        '
        Me.soil_type_num_cb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.soil_type_num_cb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.soil_type_num_cb.FormattingEnabled = True
        Me.soil_type_num_cb.Location = New System.Drawing.Point(631, 305)
        Me.soil_type_num_cb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.soil_type_num_cb.Name = "soil_type_num_cb"
        Me.soil_type_num_cb.Size = New System.Drawing.Size(179, 21)
        Me.soil_type_num_cb.TabIndex = 64
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(7, 151)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 62
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(644, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 15)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "pH"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(410, 383)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 15)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "pH"
        Me.ToolTip1.SetToolTip(Me.Label13, " ")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(644, 286)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 15)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "pH"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(730, 39)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(77, 105)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 57
        Me.PictureBox6.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(26, 483)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 15)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "CEC (meq/kg) (?)"
        '
        'CEC_nad
        '
        Me.CEC_nad.DecimalPlaces = 1
        Me.CEC_nad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEC_nad.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.CEC_nad.Location = New System.Drawing.Point(312, 477)
        Me.CEC_nad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CEC_nad.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.CEC_nad.Name = "CEC_nad"
        Me.CEC_nad.Size = New System.Drawing.Size(60, 21)
        Me.CEC_nad.TabIndex = 55
        '
        'climate_clb
        '
        Me.climate_clb.CheckOnClick = True
        Me.climate_clb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.climate_clb.FormattingEnabled = True
        Me.climate_clb.Items.AddRange(New Object() {"Irrigated/Humid", "Rainfed/Arid"})
        Me.climate_clb.Location = New System.Drawing.Point(631, 203)
        Me.climate_clb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.climate_clb.Name = "climate_clb"
        Me.climate_clb.Size = New System.Drawing.Size(179, 36)
        Me.climate_clb.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(264, 513)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 15)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "pH"
        '
        'ph_nad
        '
        Me.ph_nad.DecimalPlaces = 1
        Me.ph_nad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ph_nad.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ph_nad.Location = New System.Drawing.Point(312, 506)
        Me.ph_nad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ph_nad.Name = "ph_nad"
        Me.ph_nad.Size = New System.Drawing.Size(60, 21)
        Me.ph_nad.TabIndex = 51
        '
        'ListBox3
        '
        Me.ListBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 15
        Me.ListBox3.Location = New System.Drawing.Point(165, 151)
        Me.ListBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(218, 19)
        Me.ListBox3.TabIndex = 48
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(713, 487)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(42, 42)
        Me.Button4.TabIndex = 45
        Me.Button4.Text = "↺"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox2.Image = My.Resources.Resources.combi_logo
        Me.PictureBox2.Location = New System.Drawing.Point(7, 39)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(237, 105)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 44
        Me.PictureBox2.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel1.Location = New System.Drawing.Point(4, 14)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(124, 19)
        Me.LinkLabel1.TabIndex = 43
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.cropadvice.example/agronomy"
        Me.LinkLabel1.UseCompatibleTextRendering = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(596, 67)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(38, 4)
        Me.ListBox2.TabIndex = 40
        Me.ListBox2.Visible = False
        '
        'strat
        '
        Me.strat.CheckOnClick = True
        Me.strat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strat.FormattingEnabled = True
        Me.strat.Items.AddRange(New Object() {"Sufficiency strategy (minimum fertilizer)", "Build-up & maintenance (reduced fertilizer)", "Build-up & maintenance (maximum yield)", "Maintenance (if soil analysis not available)"})
        Me.strat.Location = New System.Drawing.Point(412, 409)
        Me.strat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.strat.Name = "strat"
        Me.strat.Size = New System.Drawing.Size(398, 68)
        Me.strat.TabIndex = 39
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 451)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 15)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Soil organic matter % (?)"
        '
        'OrgMat
        '
        Me.OrgMat.DecimalPlaces = 1
        Me.OrgMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrgMat.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.OrgMat.Location = New System.Drawing.Point(312, 448)
        Me.OrgMat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.OrgMat.Name = "OrgMat"
        Me.OrgMat.Size = New System.Drawing.Size(60, 21)
        Me.OrgMat.TabIndex = 37
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(657, 358)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(63, 19)
        Me.CheckBox1.TabIndex = 36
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Crop_info.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Crop_info.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Crop_info.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Crop_in_rot, Me.Yield, Me.CV_yield, Me.HI, Me.residues, Me.N, Me.P, Me.K, Me.Column7, Me.Check_burn})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Crop_info.DefaultCellStyle = DataGridViewCellStyle2
        Me.Crop_info.Location = New System.Drawing.Point(7, 184)
        Me.Crop_info.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Crop_info.Name = "Crop_info"
        Me.Crop_info.RowHeadersVisible = False
        Me.Crop_info.RowHeadersWidth = 51
        Me.Crop_info.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Crop_info.Size = New System.Drawing.Size(618, 193)
        Me.Crop_info.TabIndex = 35
        '
        'Crop_in_rot
        '
        Me.Crop_in_rot.DataPropertyName = "listbox2.items"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Crop_in_rot.DefaultCellStyle = DataGridViewCellStyle3
        Me.Crop_in_rot.HeaderText = "Crop"
        Me.Crop_in_rot.MinimumWidth = 6
        Me.Crop_in_rot.Name = "Crop_in_rot"
        Me.Crop_in_rot.Width = 115
        '
        'Yield
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Yield.DefaultCellStyle = DataGridViewCellStyle4
        Me.Yield.HeaderText = "Yield (kg/ha)"
        Me.Yield.MinimumWidth = 6
        Me.Yield.Name = "Yield"
        Me.Yield.ToolTipText = "Input your values"
        Me.Yield.Width = 70
        '
        'CV_yield
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CV_yield.DefaultCellStyle = DataGridViewCellStyle5
        Me.CV_yield.HeaderText = "CV yield (%)"
        Me.CV_yield.MinimumWidth = 6
        Me.CV_yield.Name = "CV_yield"
        Me.CV_yield.ToolTipText = "Coefficient of Variation"
        Me.CV_yield.Width = 55
        '
        'HI
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HI.DefaultCellStyle = DataGridViewCellStyle6
        Me.HI.HeaderText = "Harvest Index (%)"
        Me.HI.MinimumWidth = 6
        Me.HI.Name = "HI"
        Me.HI.ToolTipText = "Typical values are shown"
        Me.HI.Width = 55
        '
        'residues
        '
        Me.residues.HeaderText = "% residues left in field (?)"
        Me.residues.MinimumWidth = 6
        Me.residues.Name = "residues"
        Me.residues.ToolTipText = "For fruit trees with drip irrigation assume 0"
        Me.residues.Width = 60
        '
        'N
        '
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
        'Column7
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column7.HeaderText = "m3/ha"
        Me.Column7.MinimumWidth = 6
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 50
        '
        'Check_burn
        '
        Me.Check_burn.HeaderText = "Burning residues"
        Me.Check_burn.MinimumWidth = 6
        Me.Check_burn.Name = "Check_burn"
        Me.Check_burn.Width = 60
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(26, 422)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 15)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "K in soil (Amm. acet.) mg/kg (?)"
        '
        'K_soil
        '
        Me.K_soil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_soil.Location = New System.Drawing.Point(312, 420)
        Me.K_soil.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.K_soil.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.K_soil.Name = "K_soil"
        Me.K_soil.Size = New System.Drawing.Size(60, 21)
        Me.K_soil.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 392)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 15)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "P in soil (Olsen) mg/kg (?)"
        '
        'P_soil
        '
        Me.P_soil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_soil.Location = New System.Drawing.Point(312, 390)
        Me.P_soil.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.P_soil.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.P_soil.Name = "P_soil"
        Me.P_soil.Size = New System.Drawing.Size(60, 21)
        Me.P_soil.TabIndex = 30
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(764, 487)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(42, 42)
        Me.Button2.TabIndex = 29
        Me.Button2.Text = "▶"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(190, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(355, 24)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Calculation of fertilizer requirements I"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(134, 150)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 30)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "+"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 4)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(808, 24)
        Me.MenuStrip1.TabIndex = 63
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.InfoToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem6, Me.ToolStripSeparator1})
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
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem6.Text = "4"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(77, 6)
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.ComboBox_fertilizers)
        Me.TabPage2.Controls.Add(Me.LinkLabel3)
        Me.TabPage2.Controls.Add(Me.PictureBox5)
        Me.TabPage2.Controls.Add(Me.PictureBox2b)
        Me.TabPage2.Controls.Add(Me.Button4b)
        Me.TabPage2.Controls.Add(Me.Option_NPK)
        Me.TabPage2.Controls.Add(Me.Label2b)
        Me.TabPage2.Controls.Add(Me.Label1b)
        Me.TabPage2.Controls.Add(Me.Button3b)
        Me.TabPage2.Controls.Add(Me.fert_info)
        Me.TabPage2.Controls.Add(Me.listbox_selectedb)
        Me.TabPage2.Controls.Add(Me.dgv1)
        Me.TabPage2.Controls.Add(Me.MenuStrip2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Size = New System.Drawing.Size(814, 538)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'ComboBox_fertilizers
        '
        Me.ComboBox_fertilizers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox_fertilizers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox_fertilizers.FormattingEnabled = True
        Me.ComboBox_fertilizers.Location = New System.Drawing.Point(23, 301)
        Me.ComboBox_fertilizers.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBox_fertilizers.Name = "ComboBox_fertilizers"
        Me.ComboBox_fertilizers.Size = New System.Drawing.Size(231, 21)
        Me.ComboBox_fertilizers.TabIndex = 59
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkArea = New System.Windows.Forms.LinkArea(0, 34)
        Me.LinkLabel3.Location = New System.Drawing.Point(51, 19)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(124, 19)
        Me.LinkLabel3.TabIndex = 57
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "www.cropadvice.example/agronomy"
        Me.LinkLabel3.UseCompatibleTextRendering = True
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(730, 39)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(77, 105)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 56
        Me.PictureBox5.TabStop = False
        '
        'PictureBox2b
        '
        Me.PictureBox2b.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox2b.Image = My.Resources.Resources.combi_logo
        Me.PictureBox2b.Location = New System.Drawing.Point(7, 39)
        Me.PictureBox2b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox2b.Name = "PictureBox2b"
        Me.PictureBox2b.Size = New System.Drawing.Size(237, 105)
        Me.PictureBox2b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2b.TabIndex = 39
        Me.PictureBox2b.TabStop = False
        '
        'Button4b
        '
        Me.Button4b.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4b.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4b.ForeColor = System.Drawing.Color.Black
        Me.Button4b.Location = New System.Drawing.Point(474, 479)
        Me.Button4b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4b.Name = "Button4b"
        Me.Button4b.Size = New System.Drawing.Size(42, 42)
        Me.Button4b.TabIndex = 38
        Me.Button4b.Text = "↺"
        Me.Button4b.UseVisualStyleBackColor = False
        '
        'Option_NPK
        '
        Me.Option_NPK.AutoSize = True
        Me.Option_NPK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option_NPK.Location = New System.Drawing.Point(51, 468)
        Me.Option_NPK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Option_NPK.Name = "Option_NPK"
        Me.Option_NPK.Size = New System.Drawing.Size(312, 19)
        Me.Option_NPK.TabIndex = 37
        Me.Option_NPK.Text = "Search the best NPK product for a  single application"
        Me.Option_NPK.UseVisualStyleBackColor = True
        '
        'Label2b
        '
        Me.Label2b.AutoSize = True
        Me.Label2b.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2b.Location = New System.Drawing.Point(281, 19)
        Me.Label2b.Name = "Label2b"
        Me.Label2b.Size = New System.Drawing.Size(360, 24)
        Me.Label2b.TabIndex = 35
        Me.Label2b.Text = "Calculation of fertilizer requirements II" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label1b
        '
        Me.Label1b.AutoSize = True
        Me.Label1b.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1b.Location = New System.Drawing.Point(313, 130)
        Me.Label1b.Name = "Label1b"
        Me.Label1b.Size = New System.Drawing.Size(154, 18)
        Me.Label1b.TabIndex = 34
        Me.Label1b.Text = "Fertilizer requirements"
        '
        'Button3b
        '
        Me.Button3b.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button3b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3b.ForeColor = System.Drawing.Color.Black
        Me.Button3b.Location = New System.Drawing.Point(534, 479)
        Me.Button3b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3b.Name = "Button3b"
        Me.Button3b.Size = New System.Drawing.Size(273, 42)
        Me.Button3b.TabIndex = 32
        Me.Button3b.Text = "Calculate fertilizer rates if ready"
        Me.ToolTip1.SetToolTip(Me.Button3b, "xxx")
        Me.Button3b.UseVisualStyleBackColor = False
        '
        'fert_info
        '
        Me.fert_info.AllowUserToAddRows = False
        Me.fert_info.AllowUserToDeleteRows = False
        Me.fert_info.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.fert_info.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.fert_info.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.fert_info.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fertilizer, Me.price, Me.N_fert, Me.P_fert, Me.K_fert, Me.Ca_fert, Me.Mg_fert, Me.S_fert, Me.check_incorporate})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fert_info.DefaultCellStyle = DataGridViewCellStyle9
        Me.fert_info.Location = New System.Drawing.Point(23, 330)
        Me.fert_info.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fert_info.Name = "fert_info"
        Me.fert_info.RowHeadersVisible = False
        Me.fert_info.RowHeadersWidth = 51
        Me.fert_info.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fert_info.Size = New System.Drawing.Size(784, 137)
        Me.fert_info.TabIndex = 31
        '
        'Fertilizer
        '
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer.DefaultCellStyle = DataGridViewCellStyle10
        Me.Fertilizer.HeaderText = "Fertilizer"
        Me.Fertilizer.MinimumWidth = 6
        Me.Fertilizer.Name = "Fertilizer"
        Me.Fertilizer.Width = 230
        '
        'price
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.price.DefaultCellStyle = DataGridViewCellStyle11
        Me.price.HeaderText = "Price ($/kg)"
        Me.price.MinimumWidth = 6
        Me.price.Name = "price"
        Me.price.ToolTipText = "The values shown here are just examples"
        Me.price.Width = 70
        '
        'N_fert
        '
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_fert.DefaultCellStyle = DataGridViewCellStyle12
        Me.N_fert.HeaderText = "N % ?"
        Me.N_fert.MinimumWidth = 6
        Me.N_fert.Name = "N_fert"
        Me.N_fert.ToolTipText = "Available year 1"
        Me.N_fert.Width = 65
        '
        'P_fert
        '
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_fert.DefaultCellStyle = DataGridViewCellStyle13
        Me.P_fert.HeaderText = "P %"
        Me.P_fert.MinimumWidth = 6
        Me.P_fert.Name = "P_fert"
        Me.P_fert.Width = 65
        '
        'K_fert
        '
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_fert.DefaultCellStyle = DataGridViewCellStyle14
        Me.K_fert.HeaderText = "K %"
        Me.K_fert.MinimumWidth = 6
        Me.K_fert.Name = "K_fert"
        Me.K_fert.Width = 65
        '
        'Ca_fert
        '
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ca_fert.DefaultCellStyle = DataGridViewCellStyle15
        Me.Ca_fert.HeaderText = "Ca %"
        Me.Ca_fert.MinimumWidth = 6
        Me.Ca_fert.Name = "Ca_fert"
        Me.Ca_fert.Width = 65
        '
        'Mg_fert
        '
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mg_fert.DefaultCellStyle = DataGridViewCellStyle16
        Me.Mg_fert.HeaderText = "Mg %"
        Me.Mg_fert.MinimumWidth = 6
        Me.Mg_fert.Name = "Mg_fert"
        Me.Mg_fert.Width = 65
        '
        'S_fert
        '
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S_fert.DefaultCellStyle = DataGridViewCellStyle17
        Me.S_fert.HeaderText = "S %"
        Me.S_fert.MinimumWidth = 6
        Me.S_fert.Name = "S_fert"
        Me.S_fert.Width = 65
        '
        'check_incorporate
        '
        Me.check_incorporate.HeaderText = "Incorporated"
        Me.check_incorporate.MinimumWidth = 6
        Me.check_incorporate.Name = "check_incorporate"
        Me.check_incorporate.Width = 90
        '
        'listbox_selectedb
        '
        Me.listbox_selectedb.FormattingEnabled = True
        Me.listbox_selectedb.Location = New System.Drawing.Point(654, 0)
        Me.listbox_selectedb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.listbox_selectedb.Name = "listbox_selectedb"
        Me.listbox_selectedb.Size = New System.Drawing.Size(34, 4)
        Me.listbox_selectedb.TabIndex = 30
        Me.listbox_selectedb.Visible = False
        '
        'dgv1
        '
        Me.dgv1.AllowUserToDeleteRows = False
        Me.dgv1.AllowUserToResizeColumns = False
        Me.dgv1.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Crop, Me.DataGridViewTextBoxColumn1, Me.N_rate, Me.P_rate, Me.K_rate, Me.Column1, Me.Column2})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv1.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgv1.Location = New System.Drawing.Point(316, 152)
        Me.dgv1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.ReadOnly = True
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.RowHeadersWidth = 51
        Me.dgv1.RowTemplate.ReadOnly = True
        Me.dgv1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv1.Size = New System.Drawing.Size(491, 172)
        Me.dgv1.TabIndex = 26
        '
        'Crop
        '
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(1)
        Me.Crop.DefaultCellStyle = DataGridViewCellStyle20
        Me.Crop.DividerWidth = 1
        Me.Crop.HeaderText = "Crop"
        Me.Crop.MinimumWidth = 6
        Me.Crop.Name = "Crop"
        Me.Crop.ReadOnly = True
        Me.Crop.Width = 150
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.Padding = New System.Windows.Forms.Padding(1)
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn1.HeaderText = "Yield (kg/ha)"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 65
        '
        'N_rate
        '
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_rate.DefaultCellStyle = DataGridViewCellStyle22
        Me.N_rate.HeaderText = "kg N/ha"
        Me.N_rate.MinimumWidth = 6
        Me.N_rate.Name = "N_rate"
        Me.N_rate.ReadOnly = True
        Me.N_rate.Width = 55
        '
        'P_rate
        '
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_rate.DefaultCellStyle = DataGridViewCellStyle23
        Me.P_rate.HeaderText = "kg P/ha"
        Me.P_rate.MinimumWidth = 6
        Me.P_rate.Name = "P_rate"
        Me.P_rate.ReadOnly = True
        Me.P_rate.Width = 55
        '
        'K_rate
        '
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_rate.DefaultCellStyle = DataGridViewCellStyle24
        Me.K_rate.HeaderText = "kg K/ha"
        Me.K_rate.MinimumWidth = 6
        Me.K_rate.Name = "K_rate"
        Me.K_rate.ReadOnly = True
        Me.K_rate.Width = 55
        '
        'Column1
        '
        Me.Column1.HeaderText = "kg P2O5/ha"
        Me.Column1.MinimumWidth = 6
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 55
        '
        'Column2
        '
        Me.Column2.HeaderText = "kg K2O/ha"
        Me.Column2.MinimumWidth = 6
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 55
        '
        'MenuStrip2
        '
        Me.MenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem1})
        Me.MenuStrip2.Location = New System.Drawing.Point(3, 4)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip2.Size = New System.Drawing.Size(808, 24)
        Me.MenuStrip2.TabIndex = 60
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'InfoToolStripMenuItem1
        '
        Me.InfoToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.InfoToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.InfoToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9})
        Me.InfoToolStripMenuItem1.Name = "InfoToolStripMenuItem1"
        Me.InfoToolStripMenuItem1.Size = New System.Drawing.Size(40, 20)
        Me.InfoToolStripMenuItem1.Text = "Info"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem5.Text = "1"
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
        Me.TabPage3.Controls.Add(Me.LinkLabel2)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.n_loss_pc)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Controls.Add(Me.PictureBox4)
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.dgv6)
        Me.TabPage3.Controls.Add(Me.dgv4)
        Me.TabPage3.Controls.Add(Me.Button5b)
        Me.TabPage3.Controls.Add(Me.Label3b)
        Me.TabPage3.Controls.Add(Me.dgv2)
        Me.TabPage3.Controls.Add(Me.DataGridView_result)
        Me.TabPage3.Controls.Add(Me.Button1b)
        Me.TabPage3.Controls.Add(Me.MenuStrip3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(814, 538)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Fertilizer results"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkArea = New System.Windows.Forms.LinkArea(0, 34)
        Me.LinkLabel2.Location = New System.Drawing.Point(28, 6)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(124, 19)
        Me.LinkLabel2.TabIndex = 60
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "www.cropadvice.example/agronomy"
        Me.LinkLabel2.UseCompatibleTextRendering = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(427, 298)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 15)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "N losses"
        '
        'n_loss_pc
        '
        Me.n_loss_pc.AllowUserToDeleteRows = False
        Me.n_loss_pc.AllowUserToResizeColumns = False
        Me.n_loss_pc.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.n_loss_pc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.n_loss_pc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.n_loss_pc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.n_loss_pc.DefaultCellStyle = DataGridViewCellStyle26
        Me.n_loss_pc.Location = New System.Drawing.Point(430, 317)
        Me.n_loss_pc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.n_loss_pc.Name = "n_loss_pc"
        Me.n_loss_pc.ReadOnly = True
        Me.n_loss_pc.RowHeadersVisible = False
        Me.n_loss_pc.RowHeadersWidth = 51
        Me.n_loss_pc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.n_loss_pc.Size = New System.Drawing.Size(51, 112)
        Me.n_loss_pc.TabIndex = 58
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "%"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(639, 399)
        Me.Button8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(160, 30)
        Me.Button8.TabIndex = 57
        Me.Button8.Text = "Try more fertilizers"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox3.Image = My.Resources.Resources.combi_logo
        Me.PictureBox3.Location = New System.Drawing.Point(7, 39)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(237, 105)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 56
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(722, 39)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(77, 105)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 55
        Me.PictureBox4.TabStop = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(639, 479)
        Me.Button7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(42, 42)
        Me.Button7.TabIndex = 53
        Me.Button7.Text = "↺"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(248, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(365, 24)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Calculation of fertilizer requirements III" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(504, 298)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 15)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Acidification"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(175, 295)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 15)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "N losses kg/ha"
        '
        'dgv6
        '
        Me.dgv6.AllowUserToDeleteRows = False
        Me.dgv6.AllowUserToResizeColumns = False
        Me.dgv6.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dgv6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10})
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv6.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgv6.Location = New System.Drawing.Point(490, 317)
        Me.dgv6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgv6.Name = "dgv6"
        Me.dgv6.ReadOnly = True
        Me.dgv6.RowHeadersVisible = False
        Me.dgv6.RowHeadersWidth = 51
        Me.dgv6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv6.Size = New System.Drawing.Size(117, 112)
        Me.dgv6.TabIndex = 49
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "CO3Ca kg/ha"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 125
        '
        'dgv4
        '
        Me.dgv4.AllowUserToAddRows = False
        Me.dgv4.AllowUserToDeleteRows = False
        Me.dgv4.AllowUserToResizeColumns = False
        Me.dgv4.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgv4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv4.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgv4.Location = New System.Drawing.Point(7, 317)
        Me.dgv4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgv4.Name = "dgv4"
        Me.dgv4.ReadOnly = True
        Me.dgv4.RowHeadersVisible = False
        Me.dgv4.RowHeadersWidth = 51
        Me.dgv4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv4.Size = New System.Drawing.Size(414, 112)
        Me.dgv4.TabIndex = 48
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn2.DividerWidth = 1
        Me.DataGridViewTextBoxColumn2.HeaderText = "Crop"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 130
        '
        'Column3
        '
        Me.Column3.HeaderText = "Volatilization"
        Me.Column3.MinimumWidth = 6
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 70
        '
        'Column4
        '
        Me.Column4.HeaderText = "Denitrification"
        Me.Column4.MinimumWidth = 6
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 75
        '
        'Column5
        '
        Me.Column5.HeaderText = "Leaching"
        Me.Column5.MinimumWidth = 6
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 70
        '
        'Column6
        '
        Me.Column6.HeaderText = "Total"
        Me.Column6.MinimumWidth = 6
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 70
        '
        'Button5b
        '
        Me.Button5b.BackColor = System.Drawing.Color.Yellow
        Me.Button5b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5b.ForeColor = System.Drawing.Color.Black
        Me.Button5b.Location = New System.Drawing.Point(640, 317)
        Me.Button5b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5b.Name = "Button5b"
        Me.Button5b.Size = New System.Drawing.Size(160, 30)
        Me.Button5b.TabIndex = 47
        Me.Button5b.Text = "Show results file"
        Me.Button5b.UseVisualStyleBackColor = False
        '
        'Label3b
        '
        Me.Label3b.AutoSize = True
        Me.Label3b.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3b.Location = New System.Drawing.Point(96, 444)
        Me.Label3b.Name = "Label3b"
        Me.Label3b.Size = New System.Drawing.Size(226, 15)
        Me.Label3b.TabIndex = 46
        Me.Label3b.Text = "Rotation balance Excess (+) or Deficit (-)"
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.AllowUserToResizeColumns = False
        Me.dgv2.AllowUserToResizeRows = False
        Me.dgv2.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.P_bal, Me.K_bal, Me.Ca_bal, Me.Mg_bal, Me.S_bal})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv2.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgv2.Location = New System.Drawing.Point(8, 463)
        Me.dgv2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.ReadOnly = True
        Me.dgv2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.RowHeadersWidth = 51
        Me.dgv2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgv2.Size = New System.Drawing.Size(404, 46)
        Me.dgv2.TabIndex = 45
        '
        'P_bal
        '
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_bal.DefaultCellStyle = DataGridViewCellStyle34
        Me.P_bal.HeaderText = "P (kg/ha/year)"
        Me.P_bal.MinimumWidth = 6
        Me.P_bal.Name = "P_bal"
        Me.P_bal.ReadOnly = True
        Me.P_bal.Width = 80
        '
        'K_bal
        '
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_bal.DefaultCellStyle = DataGridViewCellStyle35
        Me.K_bal.HeaderText = "K (kg/ha/year)"
        Me.K_bal.MinimumWidth = 6
        Me.K_bal.Name = "K_bal"
        Me.K_bal.ReadOnly = True
        Me.K_bal.Width = 80
        '
        'Ca_bal
        '
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ca_bal.DefaultCellStyle = DataGridViewCellStyle36
        Me.Ca_bal.HeaderText = "Ca (kg/ha/year)"
        Me.Ca_bal.MinimumWidth = 6
        Me.Ca_bal.Name = "Ca_bal"
        Me.Ca_bal.ReadOnly = True
        Me.Ca_bal.Width = 80
        '
        'Mg_bal
        '
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mg_bal.DefaultCellStyle = DataGridViewCellStyle37
        Me.Mg_bal.HeaderText = "Mg (kg/ha/year)"
        Me.Mg_bal.MinimumWidth = 6
        Me.Mg_bal.Name = "Mg_bal"
        Me.Mg_bal.ReadOnly = True
        Me.Mg_bal.Width = 80
        '
        'S_bal
        '
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S_bal.DefaultCellStyle = DataGridViewCellStyle38
        Me.S_bal.HeaderText = "S (kg/ha/year)"
        Me.S_bal.MinimumWidth = 6
        Me.S_bal.Name = "S_bal"
        Me.S_bal.ReadOnly = True
        Me.S_bal.Width = 80
        '
        'DataGridView_result
        '
        Me.DataGridView_result.AllowUserToAddRows = False
        Me.DataGridView_result.AllowUserToDeleteRows = False
        Me.DataGridView_result.AllowUserToResizeColumns = False
        Me.DataGridView_result.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_result.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridView_result.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_result.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cropx, Me.Fertilizer0, Me.Rate_fertilizer0, Me.Fertilizer1, Me.Rate_fertilizer1, Me.Fertilizer2, Me.Rate_fertilizer2, Me.Fertilizer3, Me.Rate_fertilizer3, Me.cost})
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_result.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridView_result.Location = New System.Drawing.Point(7, 152)
        Me.DataGridView_result.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DataGridView_result.Name = "DataGridView_result"
        Me.DataGridView_result.ReadOnly = True
        Me.DataGridView_result.RowHeadersVisible = False
        Me.DataGridView_result.RowHeadersWidth = 51
        Me.DataGridView_result.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView_result.Size = New System.Drawing.Size(793, 125)
        Me.DataGridView_result.TabIndex = 44
        '
        'Cropx
        '
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cropx.DefaultCellStyle = DataGridViewCellStyle41
        Me.Cropx.DividerWidth = 1
        Me.Cropx.HeaderText = "Crop"
        Me.Cropx.MinimumWidth = 6
        Me.Cropx.Name = "Cropx"
        Me.Cropx.ReadOnly = True
        Me.Cropx.Width = 130
        '
        'Fertilizer0
        '
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer0.DefaultCellStyle = DataGridViewCellStyle42
        Me.Fertilizer0.HeaderText = "Fertilizer"
        Me.Fertilizer0.MinimumWidth = 6
        Me.Fertilizer0.Name = "Fertilizer0"
        Me.Fertilizer0.ReadOnly = True
        Me.Fertilizer0.Width = 110
        '
        'Rate_fertilizer0
        '
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate_fertilizer0.DefaultCellStyle = DataGridViewCellStyle43
        Me.Rate_fertilizer0.HeaderText = "Rate (kg/ha)"
        Me.Rate_fertilizer0.MinimumWidth = 6
        Me.Rate_fertilizer0.Name = "Rate_fertilizer0"
        Me.Rate_fertilizer0.ReadOnly = True
        Me.Rate_fertilizer0.Width = 40
        '
        'Fertilizer1
        '
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer1.DefaultCellStyle = DataGridViewCellStyle44
        Me.Fertilizer1.HeaderText = "Fertilizer"
        Me.Fertilizer1.MinimumWidth = 6
        Me.Fertilizer1.Name = "Fertilizer1"
        Me.Fertilizer1.ReadOnly = True
        Me.Fertilizer1.Width = 110
        '
        'Rate_fertilizer1
        '
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate_fertilizer1.DefaultCellStyle = DataGridViewCellStyle45
        Me.Rate_fertilizer1.HeaderText = "Rate (kg/ha)"
        Me.Rate_fertilizer1.MinimumWidth = 6
        Me.Rate_fertilizer1.Name = "Rate_fertilizer1"
        Me.Rate_fertilizer1.ReadOnly = True
        Me.Rate_fertilizer1.Width = 40
        '
        'Fertilizer2
        '
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer2.DefaultCellStyle = DataGridViewCellStyle46
        Me.Fertilizer2.HeaderText = "Fertilizer"
        Me.Fertilizer2.MinimumWidth = 6
        Me.Fertilizer2.Name = "Fertilizer2"
        Me.Fertilizer2.ReadOnly = True
        Me.Fertilizer2.Width = 110
        '
        'Rate_fertilizer2
        '
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate_fertilizer2.DefaultCellStyle = DataGridViewCellStyle47
        Me.Rate_fertilizer2.HeaderText = "Rate (kg/ha)"
        Me.Rate_fertilizer2.MinimumWidth = 6
        Me.Rate_fertilizer2.Name = "Rate_fertilizer2"
        Me.Rate_fertilizer2.ReadOnly = True
        Me.Rate_fertilizer2.Width = 40
        '
        'Fertilizer3
        '
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fertilizer3.DefaultCellStyle = DataGridViewCellStyle48
        Me.Fertilizer3.HeaderText = "Fertilizer"
        Me.Fertilizer3.MinimumWidth = 6
        Me.Fertilizer3.Name = "Fertilizer3"
        Me.Fertilizer3.ReadOnly = True
        Me.Fertilizer3.Width = 110
        '
        'Rate_fertilizer3
        '
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate_fertilizer3.DefaultCellStyle = DataGridViewCellStyle49
        Me.Rate_fertilizer3.HeaderText = "Rate (kg/ha)"
        Me.Rate_fertilizer3.MinimumWidth = 6
        Me.Rate_fertilizer3.Name = "Rate_fertilizer3"
        Me.Rate_fertilizer3.ReadOnly = True
        Me.Rate_fertilizer3.Width = 45
        '
        'cost
        '
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cost.DefaultCellStyle = DataGridViewCellStyle50
        Me.cost.HeaderText = "Cost ($/ha)"
        Me.cost.MinimumWidth = 6
        Me.cost.Name = "cost"
        Me.cost.ReadOnly = True
        Me.cost.Width = 55
        '
        'Button1b
        '
        Me.Button1b.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1b.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1b.Location = New System.Drawing.Point(721, 454)
        Me.Button1b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1b.Name = "Button1b"
        Me.Button1b.Size = New System.Drawing.Size(78, 67)
        Me.Button1b.TabIndex = 43
        Me.Button1b.Text = "⫸"
        Me.Button1b.UseVisualStyleBackColor = False
        '
        'MenuStrip3
        '
        Me.MenuStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem2})
        Me.MenuStrip3.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip3.Name = "MenuStrip3"
        Me.MenuStrip3.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip3.Size = New System.Drawing.Size(814, 24)
        Me.MenuStrip3.TabIndex = 61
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
        'all_forms
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(831, 570)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "all_forms"
        Me.Text = "FertiliCalc 3"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.nno3_nad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEC_nad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ph_nad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrgMat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Crop_info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.K_soil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_soil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fert_info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.n_loss_pc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_result, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip3.ResumeLayout(False)
        Me.MenuStrip3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
