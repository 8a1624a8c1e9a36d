Namespace Global.StoreApp2425
Partial Class LedgerEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpL = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.blimit = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.legNam = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.dlic = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.rema = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.bmc = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.fss = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cin = New System.Windows.Forms.TextBox()
        Me.legTy = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.rou = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.climit = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.email = New System.Windows.Forms.TextBox()
        Me.gstNo = New System.Windows.Forms.ComboBox()
        Me.code = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.state = New System.Windows.Forms.ComboBox()
        Me.can = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.crt = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Mob = New System.Windows.Forms.TextBox()
        Me.buyerSet = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Pan = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.lna = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.opDat = New System.Windows.Forms.DateTimePicker()
        Me.grpBased = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.vty = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.vdat = New System.Windows.Forms.DateTimePicker()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.lb1 = New System.Windows.Forms.ListBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.vno = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ladd = New System.Windows.Forms.ComboBox()
        Me.sho = New System.Windows.Forms.Button()
        Me.DealerCreate = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.opCr = New System.Windows.Forms.TextBox()
        Me.remove = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.print = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.makEmpty = New System.Windows.Forms.Button()
        Me.crea = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.idno = New System.Windows.Forms.ComboBox()
        Me.leg = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Aadhaar = New System.Windows.Forms.ComboBox()
        Me.updat = New System.Windows.Forms.Button()
        Me.gjghj = New System.Windows.Forms.Label()
        Me.opDr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.remov = New System.Windows.Forms.Button()
        Me.creat = New System.Windows.Forms.Button()
        Me.grp = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.grpBal = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rIn = New System.Windows.Forms.RadioButton()
        Me.rAs = New System.Windows.Forms.RadioButton()
        Me.rEx = New System.Windows.Forms.RadioButton()
        Me.rLi = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.showall = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.legL = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rPur = New System.Windows.Forms.RadioButton()
        Me.rSal = New System.Windows.Forms.RadioButton()
        Me.rRec = New System.Windows.Forms.RadioButton()
        Me.rJou = New System.Windows.Forms.RadioButton()
        Me.rPay = New System.Windows.Forms.RadioButton()
        Me.rCon = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rOth = New System.Windows.Forms.RadioButton()
        Me.rCre = New System.Windows.Forms.RadioButton()
        Me.rChe = New System.Windows.Forms.RadioButton()
        Me.rCas = New System.Windows.Forms.RadioButton()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.coL = New System.Windows.Forms.Label()
        Me.co = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.co2 = New System.Windows.Forms.Label()
        Me.co1 = New System.Windows.Forms.Label()
        Me.totc = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.totD = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.inv = New System.Windows.Forms.ComboBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.bil = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpL
        '
        Me.grpL.FormattingEnabled = True
        Me.grpL.Location = New System.Drawing.Point(124, 466)
        Me.grpL.Name = "grpL"
        Me.grpL.ScrollAlwaysVisible = True
        Me.grpL.Size = New System.Drawing.Size(97, 30)
        Me.grpL.TabIndex = 0
        Me.grpL.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1370, 38)
        Me.Panel1.TabIndex = 146
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(966, 8)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 29)
        Me.Button1.TabIndex = 334
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(385, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 31)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Ledger Entry"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(1063, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 27)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.PowderBlue
        Me.GroupBox1.Controls.Add(Me.Button17)
        Me.GroupBox1.Controls.Add(Me.blimit)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.legNam)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.dlic)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.rema)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.bmc)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.fss)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.cin)
        Me.GroupBox1.Controls.Add(Me.legTy)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.rou)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.climit)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.email)
        Me.GroupBox1.Controls.Add(Me.gstNo)
        Me.GroupBox1.Controls.Add(Me.code)
        Me.GroupBox1.Controls.Add(Me.Label67)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.state)
        Me.GroupBox1.Controls.Add(Me.can)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.crt)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Mob)
        Me.GroupBox1.Controls.Add(Me.buyerSet)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Pan)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.lna)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.opDat)
        Me.GroupBox1.Controls.Add(Me.grpBased)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.ladd)
        Me.GroupBox1.Controls.Add(Me.sho)
        Me.GroupBox1.Controls.Add(Me.DealerCreate)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.opCr)
        Me.GroupBox1.Controls.Add(Me.remove)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.makEmpty)
        Me.GroupBox1.Controls.Add(Me.crea)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.idno)
        Me.GroupBox1.Controls.Add(Me.leg)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Aadhaar)
        Me.GroupBox1.Controls.Add(Me.updat)
        Me.GroupBox1.Controls.Add(Me.gjghj)
        Me.GroupBox1.Controls.Add(Me.opDr)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.remov)
        Me.GroupBox1.Controls.Add(Me.creat)
        Me.GroupBox1.Controls.Add(Me.grp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1358, 344)
        Me.GroupBox1.TabIndex = 147
        Me.GroupBox1.TabStop = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Yellow
        Me.Button17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(560, 3)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(64, 31)
        Me.Button17.TabIndex = 8055
        Me.Button17.Text = "Show"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'blimit
        '
        Me.blimit.Enabled = False
        Me.blimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blimit.ForeColor = System.Drawing.Color.Red
        Me.blimit.Location = New System.Drawing.Point(148, 247)
        Me.blimit.Name = "blimit"
        Me.blimit.Size = New System.Drawing.Size(67, 20)
        Me.blimit.TabIndex = 8053
        Me.blimit.Text = "0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(19, 248)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(125, 15)
        Me.Label36.TabIndex = 8054
        Me.Label36.Text = "Bill Limit for Debtors:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(326, 278)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(83, 15)
        Me.Label35.TabIndex = 8049
        Me.Label35.Text = "Ledger Name"
        '
        'legNam
        '
        Me.legNam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.legNam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legNam.Location = New System.Drawing.Point(410, 276)
        Me.legNam.Name = "legNam"
        Me.legNam.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.legNam.Size = New System.Drawing.Size(264, 20)
        Me.legNam.TabIndex = 8048
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(58, 277)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(87, 15)
        Me.Label34.TabIndex = 8046
        Me.Label34.Text = "D.License No.:"
        '
        'dlic
        '
        Me.dlic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dlic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dlic.Location = New System.Drawing.Point(149, 275)
        Me.dlic.Name = "dlic"
        Me.dlic.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.dlic.Size = New System.Drawing.Size(169, 21)
        Me.dlic.TabIndex = 8045
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(39, 119)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 15)
        Me.Label32.TabIndex = 8044
        Me.Label32.Text = "OB Debit Amt.:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(373, 235)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 32)
        Me.Label21.TabIndex = 1788
        Me.Label21.Text = "Bank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Details :"
        '
        'rema
        '
        Me.rema.Location = New System.Drawing.Point(432, 234)
        Me.rema.Multiline = True
        Me.rema.Name = "rema"
        Me.rema.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rema.Size = New System.Drawing.Size(231, 33)
        Me.rema.TabIndex = 161
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(289, 195)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(113, 17)
        Me.Label31.TabIndex = 8043
        Me.Label31.Text = "Farmer's BMC:"
        '
        'bmc
        '
        Me.bmc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bmc.FormatString = "N0"
        Me.bmc.FormattingEnabled = True
        Me.bmc.Location = New System.Drawing.Point(404, 192)
        Me.bmc.Name = "bmc"
        Me.bmc.Size = New System.Drawing.Size(136, 23)
        Me.bmc.TabIndex = 8042
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(544, 203)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(92, 15)
        Me.Label30.TabIndex = 8041
        Me.Label30.Text = "FSSAID Lic.No.:"
        '
        'fss
        '
        Me.fss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fss.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fss.Location = New System.Drawing.Point(640, 198)
        Me.fss.Name = "fss"
        Me.fss.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.fss.Size = New System.Drawing.Size(177, 21)
        Me.fss.TabIndex = 8040
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(584, 172)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(50, 15)
        Me.Label40.TabIndex = 8039
        Me.Label40.Text = "CIN No.:"
        '
        'cin
        '
        Me.cin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cin.Location = New System.Drawing.Point(640, 170)
        Me.cin.Name = "cin"
        Me.cin.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.cin.Size = New System.Drawing.Size(178, 21)
        Me.cin.TabIndex = 8038
        '
        'legTy
        '
        Me.legTy.FormattingEnabled = True
        Me.legTy.Location = New System.Drawing.Point(378, 78)
        Me.legTy.Name = "legTy"
        Me.legTy.Size = New System.Drawing.Size(177, 21)
        Me.legTy.TabIndex = 2005
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(280, 79)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 15)
        Me.Label29.TabIndex = 8037
        Me.Label29.Text = "Ledger Type :"
        '
        'rou
        '
        Me.rou.FormattingEnabled = True
        Me.rou.Location = New System.Drawing.Point(139, 37)
        Me.rou.Name = "rou"
        Me.rou.Size = New System.Drawing.Size(120, 21)
        Me.rou.TabIndex = 8036
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(37, 41)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 15)
        Me.Label28.TabIndex = 8035
        Me.Label28.Text = "Route Name :"
        '
        'climit
        '
        Me.climit.Enabled = False
        Me.climit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.climit.ForeColor = System.Drawing.Color.Red
        Me.climit.Location = New System.Drawing.Point(149, 172)
        Me.climit.Name = "climit"
        Me.climit.Size = New System.Drawing.Size(67, 20)
        Me.climit.TabIndex = 2055
        Me.climit.Text = "0"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(7, 173)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(139, 15)
        Me.Label27.TabIndex = 8033
        Me.Label27.Text = "Credit Limit for Debtors:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(589, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 15)
        Me.Label26.TabIndex = 8032
        Me.Label26.Text = "Email:"
        '
        'email
        '
        Me.email.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.email.Location = New System.Drawing.Point(640, 54)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(177, 20)
        Me.email.TabIndex = 2025
        '
        'gstNo
        '
        Me.gstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gstNo.FormatString = "N0"
        Me.gstNo.FormattingEnabled = True
        Me.gstNo.Location = New System.Drawing.Point(378, 163)
        Me.gstNo.Name = "gstNo"
        Me.gstNo.Size = New System.Drawing.Size(177, 23)
        Me.gstNo.TabIndex = 2020
        '
        'code
        '
        Me.code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.code.FormatString = "N0"
        Me.code.FormattingEnabled = True
        Me.code.Location = New System.Drawing.Point(777, 141)
        Me.code.Name = "code"
        Me.code.Size = New System.Drawing.Size(41, 23)
        Me.code.TabIndex = 8029
        Me.code.Text = "19"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(738, 145)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(36, 15)
        Me.Label67.TabIndex = 8028
        Me.Label67.Text = "Code"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(596, 145)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(40, 15)
        Me.Label58.TabIndex = 8027
        Me.Label58.Text = "State:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(310, 166)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 15)
        Me.Label16.TabIndex = 8026
        Me.Label16.Text = "GSTIN/UIN :"
        '
        'state
        '
        Me.state.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.state.FormatString = "N0"
        Me.state.FormattingEnabled = True
        Me.state.Location = New System.Drawing.Point(641, 141)
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(97, 23)
        Me.state.TabIndex = 8025
        Me.state.Text = "West Bengal"
        '
        'can
        '
        Me.can.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.can.Location = New System.Drawing.Point(289, 219)
        Me.can.Name = "can"
        Me.can.Size = New System.Drawing.Size(67, 20)
        Me.can.TabIndex = 2050
        Me.can.Text = "0"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(220, 220)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(69, 16)
        Me.Label57.TabIndex = 8022
        Me.Label57.Text = "Milk CAN:"
        '
        'crt
        '
        Me.crt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crt.Location = New System.Drawing.Point(148, 219)
        Me.crt.Name = "crt"
        Me.crt.Size = New System.Drawing.Size(67, 20)
        Me.crt.TabIndex = 2045
        Me.crt.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(94, 220)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 16)
        Me.Label23.TabIndex = 8021
        Me.Label23.Text = "CRATE"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(592, 117)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 15)
        Me.Label22.TabIndex = 1793
        Me.Label22.Text = "Mobile"
        '
        'Mob
        '
        Me.Mob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Mob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mob.Location = New System.Drawing.Point(641, 114)
        Me.Mob.Name = "Mob"
        Me.Mob.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Mob.Size = New System.Drawing.Size(177, 21)
        Me.Mob.TabIndex = 2035
        '
        'buyerSet
        '
        Me.buyerSet.BackColor = System.Drawing.Color.Lime
        Me.buyerSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buyerSet.Location = New System.Drawing.Point(707, 7)
        Me.buyerSet.Name = "buyerSet"
        Me.buyerSet.Size = New System.Drawing.Size(111, 38)
        Me.buyerSet.TabIndex = 1791
        Me.buyerSet.Text = "Setting for Buyer"
        Me.buyerSet.UseVisualStyleBackColor = False
        Me.buyerSet.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(592, 86)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 15)
        Me.Label12.TabIndex = 1790
        Me.Label12.Text = "PAN :"
        '
        'Pan
        '
        Me.Pan.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pan.Location = New System.Drawing.Point(640, 85)
        Me.Pan.Name = "Pan"
        Me.Pan.Size = New System.Drawing.Size(177, 20)
        Me.Pan.TabIndex = 2030
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Yellow
        Me.Button11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(680, 297)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(138, 37)
        Me.Button11.TabIndex = 1786
        Me.Button11.Text = "Head-Based Ledger Balance"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Yellow
        Me.Button10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(680, 261)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(138, 27)
        Me.Button10.TabIndex = 1785
        Me.Button10.Text = "Head-Based Ledger"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'lna
        '
        Me.lna.FormattingEnabled = True
        Me.lna.Location = New System.Drawing.Point(377, 105)
        Me.lna.Name = "lna"
        Me.lna.Size = New System.Drawing.Size(177, 21)
        Me.lna.TabIndex = 2010
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(274, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 15)
        Me.Label8.TabIndex = 1783
        Me.Label8.Text = "Head Ledger.:"
        '
        'opDat
        '
        Me.opDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.opDat.Location = New System.Drawing.Point(139, 91)
        Me.opDat.Name = "opDat"
        Me.opDat.Size = New System.Drawing.Size(120, 20)
        Me.opDat.TabIndex = 1781
        Me.opDat.Value = New Date(2023, 4, 1, 0, 0, 0, 0)
        '
        'grpBased
        '
        Me.grpBased.BackColor = System.Drawing.Color.Yellow
        Me.grpBased.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBased.Location = New System.Drawing.Point(680, 231)
        Me.grpBased.Name = "grpBased"
        Me.grpBased.Size = New System.Drawing.Size(138, 27)
        Me.grpBased.TabIndex = 1779
        Me.grpBased.Text = "Group-Based Ledger"
        Me.grpBased.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGreen
        Me.Panel4.Controls.Add(Me.Button8)
        Me.Panel4.Controls.Add(Me.vty)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.vdat)
        Me.Panel4.Controls.Add(Me.Button6)
        Me.Panel4.Controls.Add(Me.lb1)
        Me.Panel4.Controls.Add(Me.Button5)
        Me.Panel4.Controls.Add(Me.vno)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Location = New System.Drawing.Point(833, 20)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(400, 225)
        Me.Panel4.TabIndex = 1778
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(223, 78)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(171, 40)
        Me.Button8.TabIndex = 1781
        Me.Button8.Text = "Update Voucher Type of Selected Voucher No."
        Me.Button8.UseVisualStyleBackColor = False
        '
        'vty
        '
        Me.vty.FormattingEnabled = True
        Me.vty.Items.AddRange(New Object() {"Payment", "Receipt", "Journal", "Contra", "Sale Journal", "Sale", "Purchase Journal", "Purchase"})
        Me.vty.Location = New System.Drawing.Point(111, 79)
        Me.vty.Name = "vty"
        Me.vty.Size = New System.Drawing.Size(95, 21)
        Me.vty.TabIndex = 1780
        Me.vty.Text = "Sale"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 16)
        Me.Label24.TabIndex = 1781
        Me.Label24.Text = "Voucher Type:"
        '
        'vdat
        '
        Me.vdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.vdat.Location = New System.Drawing.Point(111, 10)
        Me.vdat.Name = "vdat"
        Me.vdat.Size = New System.Drawing.Size(94, 20)
        Me.vdat.TabIndex = 10
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Red
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Transparent
        Me.Button6.Location = New System.Drawing.Point(49, 178)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(161, 41)
        Me.Button6.TabIndex = 1779
        Me.Button6.Text = "Remove Unused Voucher"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'lb1
        '
        Me.lb1.FormattingEnabled = True
        Me.lb1.Location = New System.Drawing.Point(223, 124)
        Me.lb1.Name = "lb1"
        Me.lb1.ScrollAlwaysVisible = True
        Me.lb1.Size = New System.Drawing.Size(171, 95)
        Me.lb1.TabIndex = 1778
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(53, 129)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(157, 37)
        Me.Button5.TabIndex = 1777
        Me.Button5.Text = "Display Ledger Having Same Voucher No"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'vno
        '
        Me.vno.FormattingEnabled = True
        Me.vno.Location = New System.Drawing.Point(111, 47)
        Me.vno.Name = "vno"
        Me.vno.Size = New System.Drawing.Size(94, 21)
        Me.vno.TabIndex = 1775
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(223, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(171, 35)
        Me.Button2.TabIndex = 1551
        Me.Button2.Text = "Remove Voucher by Date"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(14, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(93, 15)
        Me.Label19.TabIndex = 1549
        Me.Label19.Text = "Voucher Date"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(22, 47)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 16)
        Me.Label20.TabIndex = 1776
        Me.Label20.Text = "Voucher No."
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(223, 40)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(171, 35)
        Me.Button4.TabIndex = 1551
        Me.Button4.Text = "Remove Voucher by VNo"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'ladd
        '
        Me.ladd.FormattingEnabled = True
        Me.ladd.Location = New System.Drawing.Point(378, 51)
        Me.ladd.Name = "ladd"
        Me.ladd.Size = New System.Drawing.Size(177, 21)
        Me.ladd.TabIndex = 2000
        '
        'sho
        '
        Me.sho.BackColor = System.Drawing.Color.Yellow
        Me.sho.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sho.Location = New System.Drawing.Point(272, 304)
        Me.sho.Name = "sho"
        Me.sho.Size = New System.Drawing.Size(126, 31)
        Me.sho.TabIndex = 1547
        Me.sho.Text = "Show All Ledger"
        Me.sho.UseVisualStyleBackColor = False
        '
        'DealerCreate
        '
        Me.DealerCreate.BackColor = System.Drawing.Color.Lime
        Me.DealerCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DealerCreate.Location = New System.Drawing.Point(1239, 25)
        Me.DealerCreate.Name = "DealerCreate"
        Me.DealerCreate.Size = New System.Drawing.Size(102, 95)
        Me.DealerCreate.TabIndex = 1546
        Me.DealerCreate.Text = "Create Dealer &&  Commodity Ledger"
        Me.DealerCreate.UseVisualStyleBackColor = False
        Me.DealerCreate.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(72, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 15)
        Me.Label11.TabIndex = 162
        Me.Label11.Text = "OB Date:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(35, 146)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 15)
        Me.Label17.TabIndex = 1545
        Me.Label17.Text = "OB Credit Amt.:"
        '
        'opCr
        '
        Me.opCr.Location = New System.Drawing.Point(139, 144)
        Me.opCr.Name = "opCr"
        Me.opCr.Size = New System.Drawing.Size(77, 20)
        Me.opCr.TabIndex = 2040
        Me.opCr.Text = "0"
        '
        'remove
        '
        Me.remove.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.remove.Location = New System.Drawing.Point(1250, 211)
        Me.remove.Name = "remove"
        Me.remove.Size = New System.Drawing.Size(75, 51)
        Me.remove.TabIndex = 1543
        Me.remove.Text = "Remove Table"
        Me.remove.UseVisualStyleBackColor = False
        Me.remove.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.print)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Location = New System.Drawing.Point(833, 251)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(400, 68)
        Me.Panel3.TabIndex = 1542
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(281, 6)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(68, 51)
        Me.Button9.TabIndex = 1783
        Me.Button9.Text = "Update Openning Date"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(80, 9)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(75, 20)
        Me.dp1.TabIndex = 1782
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(80, 37)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(75, 20)
        Me.dp2.TabIndex = 10
        '
        'print
        '
        Me.print.BackColor = System.Drawing.Color.Cyan
        Me.print.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.print.Location = New System.Drawing.Point(176, 6)
        Me.print.Name = "print"
        Me.print.Size = New System.Drawing.Size(99, 51)
        Me.print.TabIndex = 1541
        Me.print.Text = "Print Ledger Account"
        Me.print.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(6, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 77
        Me.Label9.Text = "Start Date:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(11, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "End Date:"
        '
        'makEmpty
        '
        Me.makEmpty.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.makEmpty.Location = New System.Drawing.Point(1250, 154)
        Me.makEmpty.Name = "makEmpty"
        Me.makEmpty.Size = New System.Drawing.Size(75, 51)
        Me.makEmpty.TabIndex = 1540
        Me.makEmpty.Text = "Make empty Table"
        Me.makEmpty.UseVisualStyleBackColor = False
        Me.makEmpty.Visible = False
        '
        'crea
        '
        Me.crea.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.crea.Location = New System.Drawing.Point(1250, 268)
        Me.crea.Name = "crea"
        Me.crea.Size = New System.Drawing.Size(75, 51)
        Me.crea.TabIndex = 1539
        Me.crea.Text = "Create Table"
        Me.crea.UseVisualStyleBackColor = False
        Me.crea.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(535, 312)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 13)
        Me.Label15.TabIndex = 1538
        Me.Label15.Text = "Ledger ID"
        '
        'idno
        '
        Me.idno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idno.FormattingEnabled = True
        Me.idno.Location = New System.Drawing.Point(617, 309)
        Me.idno.Name = "idno"
        Me.idno.Size = New System.Drawing.Size(57, 21)
        Me.idno.TabIndex = 1537
        '
        'leg
        '
        Me.leg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.leg.FormattingEnabled = True
        Me.leg.Location = New System.Drawing.Point(139, 7)
        Me.leg.Name = "leg"
        Me.leg.Size = New System.Drawing.Size(415, 24)
        Me.leg.TabIndex = 151
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(32, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 150
        Me.Label6.Text = "Ledger Name :"
        '
        'Aadhaar
        '
        Me.Aadhaar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aadhaar.FormattingEnabled = True
        Me.Aadhaar.Items.AddRange(New Object() {"Current", "Loans", "Capital", "(Net Profit Transferred)", "(As per Cash Book & as Certified)", "(Balance as per Last Year)"})
        Me.Aadhaar.Location = New System.Drawing.Point(377, 134)
        Me.Aadhaar.Name = "Aadhaar"
        Me.Aadhaar.Size = New System.Drawing.Size(177, 23)
        Me.Aadhaar.TabIndex = 2015
        '
        'updat
        '
        Me.updat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.updat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updat.Location = New System.Drawing.Point(150, 304)
        Me.updat.Name = "updat"
        Me.updat.Size = New System.Drawing.Size(113, 32)
        Me.updat.TabIndex = 2065
        Me.updat.Text = "Update Ledger"
        Me.updat.UseVisualStyleBackColor = False
        Me.updat.Visible = False
        '
        'gjghj
        '
        Me.gjghj.AutoSize = True
        Me.gjghj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gjghj.Location = New System.Drawing.Point(286, 138)
        Me.gjghj.Name = "gjghj"
        Me.gjghj.Size = New System.Drawing.Size(90, 15)
        Me.gjghj.TabIndex = 169
        Me.gjghj.Text = "Aadhaar No.:"
        '
        'opDr
        '
        Me.opDr.Location = New System.Drawing.Point(139, 117)
        Me.opDr.Name = "opDr"
        Me.opDr.Size = New System.Drawing.Size(76, 20)
        Me.opDr.TabIndex = 165
        Me.opDr.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(307, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 15)
        Me.Label4.TabIndex = 160
        Me.Label4.Text = "Address :"
        '
        'remov
        '
        Me.remov.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.remov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remov.Location = New System.Drawing.Point(410, 303)
        Me.remov.Name = "remov"
        Me.remov.Size = New System.Drawing.Size(115, 32)
        Me.remov.TabIndex = 155
        Me.remov.Text = "Delete Ledger"
        Me.remov.UseVisualStyleBackColor = False
        Me.remov.Visible = False
        '
        'creat
        '
        Me.creat.BackColor = System.Drawing.Color.Lime
        Me.creat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.creat.Location = New System.Drawing.Point(15, 300)
        Me.creat.Name = "creat"
        Me.creat.Size = New System.Drawing.Size(111, 38)
        Me.creat.TabIndex = 2060
        Me.creat.Text = "Save Ledger"
        Me.creat.UseVisualStyleBackColor = False
        '
        'grp
        '
        Me.grp.FormattingEnabled = True
        Me.grp.Location = New System.Drawing.Point(139, 64)
        Me.grp.Name = "grp"
        Me.grp.Size = New System.Drawing.Size(120, 21)
        Me.grp.TabIndex = 151
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(37, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 15)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "Group Name :"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(1159, 438)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(68, 51)
        Me.Button7.TabIndex = 1779
        Me.Button7.Text = "Update Ledger For" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "New Openning Date and Debit Credit 0"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'grpBal
        '
        Me.grpBal.BackColor = System.Drawing.Color.Yellow
        Me.grpBal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBal.Location = New System.Drawing.Point(808, 446)
        Me.grpBal.Name = "grpBal"
        Me.grpBal.Size = New System.Drawing.Size(138, 37)
        Me.grpBal.TabIndex = 1780
        Me.grpBal.Text = "Group-Based Ledger Balance"
        Me.grpBal.UseVisualStyleBackColor = False
        Me.grpBal.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Cyan
        Me.Panel2.Controls.Add(Me.rIn)
        Me.Panel2.Controls.Add(Me.rAs)
        Me.Panel2.Controls.Add(Me.rEx)
        Me.Panel2.Controls.Add(Me.rLi)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(1009, 466)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(117, 179)
        Me.Panel2.TabIndex = 157
        Me.Panel2.Visible = False
        '
        'rIn
        '
        Me.rIn.AutoSize = True
        Me.rIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rIn.Location = New System.Drawing.Point(10, 143)
        Me.rIn.Name = "rIn"
        Me.rIn.Size = New System.Drawing.Size(84, 20)
        Me.rIn.TabIndex = 160
        Me.rIn.TabStop = True
        Me.rIn.Text = "Incomes"
        Me.rIn.UseVisualStyleBackColor = True
        '
        'rAs
        '
        Me.rAs.AutoSize = True
        Me.rAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rAs.Location = New System.Drawing.Point(10, 69)
        Me.rAs.Name = "rAs"
        Me.rAs.Size = New System.Drawing.Size(73, 20)
        Me.rAs.TabIndex = 157
        Me.rAs.TabStop = True
        Me.rAs.Text = "Assets"
        Me.rAs.UseVisualStyleBackColor = True
        '
        'rEx
        '
        Me.rEx.AutoSize = True
        Me.rEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rEx.Location = New System.Drawing.Point(10, 105)
        Me.rEx.Name = "rEx"
        Me.rEx.Size = New System.Drawing.Size(94, 20)
        Me.rEx.TabIndex = 159
        Me.rEx.TabStop = True
        Me.rEx.Text = "Expenses"
        Me.rEx.UseVisualStyleBackColor = True
        '
        'rLi
        '
        Me.rLi.AutoSize = True
        Me.rLi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rLi.Location = New System.Drawing.Point(10, 36)
        Me.rLi.Name = "rLi"
        Me.rLi.Size = New System.Drawing.Size(93, 20)
        Me.rLi.TabIndex = 158
        Me.rLi.TabStop = True
        Me.rLi.Text = "Liabilities"
        Me.rLi.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 15)
        Me.Label10.TabIndex = 156
        Me.Label10.Text = "Ledger Nature:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(137, 518)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 15)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = "Name :"
        Me.Label3.Visible = False
        '
        'showall
        '
        Me.showall.BackColor = System.Drawing.Color.Yellow
        Me.showall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.showall.Location = New System.Drawing.Point(422, 446)
        Me.showall.Name = "showall"
        Me.showall.Size = New System.Drawing.Size(375, 28)
        Me.showall.TabIndex = 156
        Me.showall.Text = "Show All Ledgers and Groups"
        Me.showall.UseVisualStyleBackColor = False
        Me.showall.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(125, 446)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Groups :"
        Me.Label1.Visible = False
        '
        'legL
        '
        Me.legL.FormattingEnabled = True
        Me.legL.Location = New System.Drawing.Point(236, 466)
        Me.legL.Name = "legL"
        Me.legL.ScrollAlwaysVisible = True
        Me.legL.Size = New System.Drawing.Size(98, 43)
        Me.legL.TabIndex = 157
        Me.legL.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(233, 447)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 15)
        Me.Label7.TabIndex = 158
        Me.Label7.Text = "Ledgers :"
        Me.Label7.Visible = False
        '
        'rPur
        '
        Me.rPur.AutoSize = True
        Me.rPur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rPur.Location = New System.Drawing.Point(99, 93)
        Me.rPur.Name = "rPur"
        Me.rPur.Size = New System.Drawing.Size(91, 20)
        Me.rPur.TabIndex = 162
        Me.rPur.TabStop = True
        Me.rPur.Text = "Purchase"
        Me.rPur.UseVisualStyleBackColor = True
        '
        'rSal
        '
        Me.rSal.AutoSize = True
        Me.rSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rSal.Location = New System.Drawing.Point(10, 93)
        Me.rSal.Name = "rSal"
        Me.rSal.Size = New System.Drawing.Size(58, 20)
        Me.rSal.TabIndex = 161
        Me.rSal.TabStop = True
        Me.rSal.Text = "Sale"
        Me.rSal.UseVisualStyleBackColor = True
        '
        'rRec
        '
        Me.rRec.AutoSize = True
        Me.rRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rRec.Location = New System.Drawing.Point(98, 19)
        Me.rRec.Name = "rRec"
        Me.rRec.Size = New System.Drawing.Size(80, 20)
        Me.rRec.TabIndex = 160
        Me.rRec.TabStop = True
        Me.rRec.Text = "Receipt"
        Me.rRec.UseVisualStyleBackColor = True
        '
        'rJou
        '
        Me.rJou.AutoSize = True
        Me.rJou.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rJou.Location = New System.Drawing.Point(98, 58)
        Me.rJou.Name = "rJou"
        Me.rJou.Size = New System.Drawing.Size(77, 20)
        Me.rJou.TabIndex = 157
        Me.rJou.TabStop = True
        Me.rJou.Text = "Journal"
        Me.rJou.UseVisualStyleBackColor = True
        '
        'rPay
        '
        Me.rPay.AutoSize = True
        Me.rPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rPay.Location = New System.Drawing.Point(10, 19)
        Me.rPay.Name = "rPay"
        Me.rPay.Size = New System.Drawing.Size(86, 20)
        Me.rPay.TabIndex = 159
        Me.rPay.TabStop = True
        Me.rPay.Text = "Payment"
        Me.rPay.UseVisualStyleBackColor = True
        '
        'rCon
        '
        Me.rCon.AutoSize = True
        Me.rCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rCon.Location = New System.Drawing.Point(10, 58)
        Me.rCon.Name = "rCon"
        Me.rCon.Size = New System.Drawing.Size(71, 20)
        Me.rCon.TabIndex = 158
        Me.rCon.TabStop = True
        Me.rCon.Text = "Contra"
        Me.rCon.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Cyan
        Me.GroupBox2.Controls.Add(Me.rOth)
        Me.GroupBox2.Controls.Add(Me.rCre)
        Me.GroupBox2.Controls.Add(Me.rChe)
        Me.GroupBox2.Controls.Add(Me.rCas)
        Me.GroupBox2.Location = New System.Drawing.Point(637, 514)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(344, 49)
        Me.GroupBox2.TabIndex = 175
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Options"
        Me.GroupBox2.Visible = False
        '
        'rOth
        '
        Me.rOth.AutoSize = True
        Me.rOth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rOth.Location = New System.Drawing.Point(256, 17)
        Me.rOth.Name = "rOth"
        Me.rOth.Size = New System.Drawing.Size(71, 20)
        Me.rOth.TabIndex = 166
        Me.rOth.TabStop = True
        Me.rOth.Text = "Others"
        Me.rOth.UseVisualStyleBackColor = True
        '
        'rCre
        '
        Me.rCre.AutoSize = True
        Me.rCre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rCre.Location = New System.Drawing.Point(175, 17)
        Me.rCre.Name = "rCre"
        Me.rCre.Size = New System.Drawing.Size(67, 20)
        Me.rCre.TabIndex = 165
        Me.rCre.TabStop = True
        Me.rCre.Text = "Credit"
        Me.rCre.UseVisualStyleBackColor = True
        '
        'rChe
        '
        Me.rChe.AutoSize = True
        Me.rChe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rChe.Location = New System.Drawing.Point(81, 17)
        Me.rChe.Name = "rChe"
        Me.rChe.Size = New System.Drawing.Size(79, 20)
        Me.rChe.TabIndex = 163
        Me.rChe.TabStop = True
        Me.rChe.Text = "Cheque"
        Me.rChe.UseVisualStyleBackColor = True
        '
        'rCas
        '
        Me.rCas.AutoSize = True
        Me.rCas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rCas.Location = New System.Drawing.Point(14, 17)
        Me.rCas.Name = "rCas"
        Me.rCas.Size = New System.Drawing.Size(61, 20)
        Me.rCas.TabIndex = 164
        Me.rCas.TabStop = True
        Me.rCas.Text = "Cash"
        Me.rCas.UseVisualStyleBackColor = True
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(12, 425)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1228, 275)
        Me.dg1.TabIndex = 176
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.rPur)
        Me.GroupBox3.Controls.Add(Me.rPay)
        Me.GroupBox3.Controls.Add(Me.rSal)
        Me.GroupBox3.Controls.Add(Me.rCon)
        Me.GroupBox3.Controls.Add(Me.rRec)
        Me.GroupBox3.Controls.Add(Me.rJou)
        Me.GroupBox3.Location = New System.Drawing.Point(406, 485)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(195, 127)
        Me.GroupBox3.TabIndex = 177
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Voucher Type"
        Me.GroupBox3.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Cyan
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Location = New System.Drawing.Point(637, 578)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(344, 49)
        Me.GroupBox4.TabIndex = 176
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Voucher For"
        Me.GroupBox4.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(176, 17)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(121, 20)
        Me.RadioButton3.TabIndex = 163
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Multiple Items"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(43, 17)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(103, 20)
        Me.RadioButton4.TabIndex = 164
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Single Item"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'coL
        '
        Me.coL.AutoSize = True
        Me.coL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.coL.Location = New System.Drawing.Point(397, 405)
        Me.coL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.coL.Name = "coL"
        Me.coL.Size = New System.Drawing.Size(206, 14)
        Me.coL.TabIndex = 1478
        Me.coL.Text = "To Update or Delete Record Double  Click:"
        Me.coL.UseWaitCursor = True
        Me.coL.Visible = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(709, 403)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1477
        Me.co.Text = "count"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(611, 404)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(80, 13)
        Me.Label59.TabIndex = 1476
        Me.Label59.Text = "No. of Items:"
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(306, 449)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(28, 13)
        Me.co2.TabIndex = 175
        Me.co2.Text = "co2"
        Me.co2.Visible = False
        '
        'co1
        '
        Me.co1.AutoSize = True
        Me.co1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co1.ForeColor = System.Drawing.Color.Red
        Me.co1.Location = New System.Drawing.Point(193, 447)
        Me.co1.Name = "co1"
        Me.co1.Size = New System.Drawing.Size(28, 13)
        Me.co1.TabIndex = 174
        Me.co1.Text = "co1"
        Me.co1.Visible = False
        '
        'totc
        '
        Me.totc.AutoSize = True
        Me.totc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totc.ForeColor = System.Drawing.Color.Red
        Me.totc.Location = New System.Drawing.Point(714, 710)
        Me.totc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.totc.Name = "totc"
        Me.totc.Size = New System.Drawing.Size(15, 15)
        Me.totc.TabIndex = 1797
        Me.totc.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(623, 710)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 16)
        Me.Label18.TabIndex = 1796
        Me.Label18.Text = "Total Credit="
        '
        'totD
        '
        Me.totD.AutoSize = True
        Me.totD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totD.ForeColor = System.Drawing.Color.Red
        Me.totD.Location = New System.Drawing.Point(471, 711)
        Me.totD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.totD.Name = "totD"
        Me.totD.Size = New System.Drawing.Size(15, 15)
        Me.totD.TabIndex = 1795
        Me.totD.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(380, 711)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(84, 16)
        Me.Label25.TabIndex = 1794
        Me.Label25.Text = "Total Debit="
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgSum.Location = New System.Drawing.Point(972, 393)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 3015
        Me.dgSum.Text = "Sum of Selected Trans."
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.exp_excel.Location = New System.Drawing.Point(834, 393)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(131, 24)
        Me.exp_excel.TabIndex = 3014
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1266, 425)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 3017
        Me.Label13.Text = "Sale Inv."
        Me.Label13.Visible = False
        '
        'inv
        '
        Me.inv.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inv.FormattingEnabled = True
        Me.inv.Location = New System.Drawing.Point(1259, 445)
        Me.inv.Name = "inv"
        Me.inv.Size = New System.Drawing.Size(66, 21)
        Me.inv.TabIndex = 3016
        Me.inv.Visible = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Yellow
        Me.Button12.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(1259, 470)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(66, 31)
        Me.Button12.TabIndex = 3018
        Me.Button12.Text = "Show Inv."
        Me.Button12.UseVisualStyleBackColor = False
        Me.Button12.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Yellow
        Me.Button13.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(1259, 582)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(66, 31)
        Me.Button13.TabIndex = 3021
        Me.Button13.Text = "Show Bill"
        Me.Button13.UseVisualStyleBackColor = False
        Me.Button13.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(1266, 537)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(51, 13)
        Me.Label33.TabIndex = 3020
        Me.Label33.Text = "Pur. Bill"
        Me.Label33.Visible = False
        '
        'bil
        '
        Me.bil.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bil.FormattingEnabled = True
        Me.bil.Location = New System.Drawing.Point(1259, 557)
        Me.bil.Name = "bil"
        Me.bil.Size = New System.Drawing.Size(66, 21)
        Me.bil.TabIndex = 3019
        Me.bil.Visible = False
        '
        'LedgerEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 734)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.bil)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.inv)
        Me.Controls.Add(Me.showall)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.co1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grpL)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.legL)
        Me.Controls.Add(Me.totc)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.totD)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.grpBal)
        Me.Controls.Add(Me.coL)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "LedgerEntry"
        Me.Text = "Ledger Entry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
