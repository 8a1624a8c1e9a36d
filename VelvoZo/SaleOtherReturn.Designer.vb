Partial Class SaleOtherReturn
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.ToAmt = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.loc1 = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.toHead = New System.Windows.Forms.ComboBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.cdat1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cNo1 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.bAdd = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.dMob = New System.Windows.Forms.TextBox
        Me.rou = New System.Windows.Forms.ComboBox
        Me.dNam = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.tno = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.TotProAmt = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.rOff = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.fAmt = New System.Windows.Forms.TextBox
        Me.finalS = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.crem = New System.Windows.Forms.TextBox
        Me.updat = New System.Windows.Forms.Button
        Me.vno = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.bNam = New System.Windows.Forms.ComboBox
        Me.saveMaster = New System.Windows.Forms.Button
        Me.cDELETE = New System.Windows.Forms.Button
        Me.cdat = New System.Windows.Forms.DateTimePicker
        Me.pur_gb1 = New System.Windows.Forms.GroupBox
        Me.pro = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.stat = New System.Windows.Forms.ComboBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.action = New System.Windows.Forms.ComboBox
        Me.leaAmt = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.perC = New System.Windows.Forms.TextBox
        Me.pcLea = New System.Windows.Forms.TextBox
        Me.pcSam = New System.Windows.Forms.TextBox
        Me.pcFre = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.amt = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.proAmt = New System.Windows.Forms.TextBox
        Me.gtot = New System.Windows.Forms.TextBox
        Me.box = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.bas = New System.Windows.Forms.TextBox
        Me.crt = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pc = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.rat = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label40 = New System.Windows.Forms.Label
        Me.IGSTamt = New System.Windows.Forms.TextBox
        Me.IGSTrat = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.CGSTamt = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.SGSTamt = New System.Windows.Forms.TextBox
        Me.ttax = New System.Windows.Forms.TextBox
        Me.CGSTrat = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.SGSTrat = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.comm = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.mrp = New System.Windows.Forms.TextBox
        Me.hsn = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.delete_item = New System.Windows.Forms.Button
        Me.bsave_1 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.upMemo = New System.Windows.Forms.Button
        Me.downMemo = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.cNo = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.uni = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.lea = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.lna = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.comm1 = New System.Windows.Forms.ComboBox
        Me.totType = New System.Windows.Forms.Button
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.totSeller = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.cnew = New System.Windows.Forms.Button
        Me.exp_excel = New System.Windows.Forms.Button
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Tcrt = New System.Windows.Forms.TextBox
        Me.co = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.new_inv = New System.Windows.Forms.Button
        Me.Tamt = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.dgSum = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.co2 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.Label48 = New System.Windows.Forms.Label
        Me.Tpc = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Tgst = New System.Windows.Forms.TextBox
        Me.Panel11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pur_gb1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Button5)
        Me.Panel11.Controls.Add(Me.Label26)
        Me.Panel11.Controls.Add(Me.ToAmt)
        Me.Panel11.Controls.Add(Me.Label23)
        Me.Panel11.Controls.Add(Me.loc1)
        Me.Panel11.Controls.Add(Me.Label24)
        Me.Panel11.Controls.Add(Me.toHead)
        Me.Panel11.Controls.Add(Me.Button17)
        Me.Panel11.Controls.Add(Me.cdat1)
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Controls.Add(Me.cNo1)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.bAdd)
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Controls.Add(Me.dMob)
        Me.Panel11.Controls.Add(Me.rou)
        Me.Panel11.Controls.Add(Me.dNam)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.Label71)
        Me.Panel11.Controls.Add(Me.Label68)
        Me.Panel11.Controls.Add(Me.Label65)
        Me.Panel11.Controls.Add(Me.tno)
        Me.Panel11.Controls.Add(Me.Label33)
        Me.Panel11.Controls.Add(Me.Panel7)
        Me.Panel11.Controls.Add(Me.crem)
        Me.Panel11.Controls.Add(Me.updat)
        Me.Panel11.Controls.Add(Me.vno)
        Me.Panel11.Controls.Add(Me.Label25)
        Me.Panel11.Controls.Add(Me.bNam)
        Me.Panel11.Controls.Add(Me.saveMaster)
        Me.Panel11.Controls.Add(Me.cDELETE)
        Me.Panel11.Controls.Add(Me.cdat)
        Me.Panel11.Controls.Add(Me.pur_gb1)
        Me.Panel11.Controls.Add(Me.Label9)
        Me.Panel11.Controls.Add(Me.upMemo)
        Me.Panel11.Controls.Add(Me.downMemo)
        Me.Panel11.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.cNo)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Location = New System.Drawing.Point(0, 36)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1358, 305)
        Me.Panel11.TabIndex = 1430
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Lime
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(1268, 65)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(58, 50)
        Me.Button5.TabIndex = 10182
        Me.Button5.Text = "Save Ledger"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Enabled = False
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(1059, 103)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 16)
        Me.Label26.TabIndex = 10180
        Me.Label26.Text = "Ledger Amt."
        '
        'ToAmt
        '
        Me.ToAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToAmt.Location = New System.Drawing.Point(1160, 100)
        Me.ToAmt.Name = "ToAmt"
        Me.ToAmt.Size = New System.Drawing.Size(102, 22)
        Me.ToAmt.TabIndex = 10181
        Me.ToAmt.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(1058, 39)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(142, 15)
        Me.Label23.TabIndex = 9069
        Me.Label23.Text = "Amt.Transfer to Head"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'loc1
        '
        Me.loc1.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loc1.FormatString = "N0"
        Me.loc1.FormattingEnabled = True
        Me.loc1.Location = New System.Drawing.Point(696, 50)
        Me.loc1.Name = "loc1"
        Me.loc1.Size = New System.Drawing.Size(144, 20)
        Me.loc1.TabIndex = 10179
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(712, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(105, 15)
        Me.Label24.TabIndex = 10178
        Me.Label24.Text = "Return to Location"
        '
        'toHead
        '
        Me.toHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toHead.ForeColor = System.Drawing.Color.Red
        Me.toHead.FormatString = "N0"
        Me.toHead.FormattingEnabled = True
        Me.toHead.Location = New System.Drawing.Point(1059, 65)
        Me.toHead.Name = "toHead"
        Me.toHead.Size = New System.Drawing.Size(203, 23)
        Me.toHead.TabIndex = 9068
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Yellow
        Me.Button17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(184, 4)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(46, 31)
        Me.Button17.TabIndex = 9064
        Me.Button17.Text = "Show"
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        '
        'cdat1
        '
        Me.cdat1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat1.Location = New System.Drawing.Point(111, 48)
        Me.cdat1.Name = "cdat1"
        Me.cdat1.Size = New System.Drawing.Size(97, 21)
        Me.cdat1.TabIndex = 9061
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 15)
        Me.Label1.TabIndex = 9062
        Me.Label1.Text = "Invoice Date :"
        '
        'cNo1
        '
        Me.cNo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo1.FormatString = "N0"
        Me.cNo1.FormattingEnabled = True
        Me.cNo1.Location = New System.Drawing.Point(110, 8)
        Me.cNo1.Name = "cNo1"
        Me.cNo1.Size = New System.Drawing.Size(68, 23)
        Me.cNo1.TabIndex = 9063
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 15)
        Me.Label10.TabIndex = 9060
        Me.Label10.Text = "Invoice No. :"
        '
        'bAdd
        '
        Me.bAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bAdd.Enabled = False
        Me.bAdd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAdd.Location = New System.Drawing.Point(315, 115)
        Me.bAdd.Multiline = True
        Me.bAdd.Name = "bAdd"
        Me.bAdd.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.bAdd.Size = New System.Drawing.Size(142, 20)
        Me.bAdd.TabIndex = 9058
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(242, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 14)
        Me.Label8.TabIndex = 9059
        Me.Label8.Text = "Address :"
        '
        'dMob
        '
        Me.dMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dMob.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dMob.Location = New System.Drawing.Point(318, 60)
        Me.dMob.Name = "dMob"
        Me.dMob.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.dMob.Size = New System.Drawing.Size(138, 20)
        Me.dMob.TabIndex = 9049
        '
        'rou
        '
        Me.rou.Enabled = False
        Me.rou.FormattingEnabled = True
        Me.rou.Location = New System.Drawing.Point(112, 115)
        Me.rou.Name = "rou"
        Me.rou.Size = New System.Drawing.Size(113, 21)
        Me.rou.TabIndex = 9057
        '
        'dNam
        '
        Me.dNam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNam.FormatString = "N0"
        Me.dNam.FormattingEnabled = True
        Me.dNam.Location = New System.Drawing.Point(318, 33)
        Me.dNam.Name = "dNam"
        Me.dNam.Size = New System.Drawing.Size(138, 22)
        Me.dNam.TabIndex = 8003
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(14, 118)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(95, 15)
        Me.Label43.TabIndex = 9056
        Me.Label43.Text = "Route Name :"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(235, 64)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(80, 14)
        Me.Label71.TabIndex = 5042
        Me.Label71.Text = "Driver Mobile"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(235, 36)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(74, 14)
        Me.Label68.TabIndex = 5039
        Me.Label68.Text = "Driver Name"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(236, 11)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(103, 14)
        Me.Label65.TabIndex = 5037
        Me.Label65.Text = "Vehicle Number : "
        '
        'tno
        '
        Me.tno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tno.FormatString = "N0"
        Me.tno.FormattingEnabled = True
        Me.tno.Location = New System.Drawing.Point(345, 7)
        Me.tno.Name = "tno"
        Me.tno.Size = New System.Drawing.Size(111, 22)
        Me.tno.TabIndex = 106
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(479, 86)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(75, 14)
        Me.Label33.TabIndex = 5051
        Me.Label33.Text = "Return Note:"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.Controls.Add(Me.TotProAmt)
        Me.Panel7.Controls.Add(Me.Label70)
        Me.Panel7.Controls.Add(Me.rOff)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.Label28)
        Me.Panel7.Controls.Add(Me.fAmt)
        Me.Panel7.Controls.Add(Me.finalS)
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.Location = New System.Drawing.Point(1175, 145)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(178, 155)
        Me.Panel7.TabIndex = 9047
        '
        'TotProAmt
        '
        Me.TotProAmt.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotProAmt.Location = New System.Drawing.Point(106, 10)
        Me.TotProAmt.Name = "TotProAmt"
        Me.TotProAmt.Size = New System.Drawing.Size(64, 21)
        Me.TotProAmt.TabIndex = 8101
        Me.TotProAmt.Text = "0"
        Me.TotProAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(5, 13)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(96, 15)
        Me.Label70.TabIndex = 8102
        Me.Label70.Text = "Tot.Promo.Disc."
        '
        'rOff
        '
        Me.rOff.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rOff.Location = New System.Drawing.Point(131, 39)
        Me.rOff.Name = "rOff"
        Me.rOff.Size = New System.Drawing.Size(39, 21)
        Me.rOff.TabIndex = 870
        Me.rOff.Text = "0"
        Me.rOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Enabled = False
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(5, 75)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(62, 16)
        Me.Label32.TabIndex = 5120
        Me.Label32.Text = "Net Amt."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(68, 43)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(61, 15)
        Me.Label28.TabIndex = 5048
        Me.Label28.Text = "Round off"
        '
        'fAmt
        '
        Me.fAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fAmt.Location = New System.Drawing.Point(68, 71)
        Me.fAmt.Name = "fAmt"
        Me.fAmt.Size = New System.Drawing.Size(102, 22)
        Me.fAmt.TabIndex = 8090
        '
        'finalS
        '
        Me.finalS.BackColor = System.Drawing.Color.Lime
        Me.finalS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finalS.Location = New System.Drawing.Point(15, 101)
        Me.finalS.Name = "finalS"
        Me.finalS.Size = New System.Drawing.Size(76, 45)
        Me.finalS.TabIndex = 8100
        Me.finalS.Text = "Finalize" & Global.Microsoft.VisualBasic.ChrW(13) & "Return"
        Me.finalS.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(106, 101)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 43)
        Me.Button1.TabIndex = 5049
        Me.Button1.Text = "Print" & Global.Microsoft.VisualBasic.ChrW(13) & " Return"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'crem
        '
        Me.crem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crem.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crem.Location = New System.Drawing.Point(565, 86)
        Me.crem.Multiline = True
        Me.crem.Name = "crem"
        Me.crem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.crem.Size = New System.Drawing.Size(275, 53)
        Me.crem.TabIndex = 5050
        '
        'updat
        '
        Me.updat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.updat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updat.Location = New System.Drawing.Point(921, 54)
        Me.updat.Name = "updat"
        Me.updat.Size = New System.Drawing.Size(115, 34)
        Me.updat.TabIndex = 3013
        Me.updat.Text = "Update Return"
        Me.updat.UseVisualStyleBackColor = False
        '
        'vno
        '
        Me.vno.Enabled = False
        Me.vno.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vno.FormattingEnabled = True
        Me.vno.Location = New System.Drawing.Point(1281, 32)
        Me.vno.Name = "vno"
        Me.vno.Size = New System.Drawing.Size(64, 20)
        Me.vno.TabIndex = 1773
        Me.vno.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Enabled = False
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(1278, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 14)
        Me.Label25.TabIndex = 1774
        Me.Label25.Text = "Voucher No."
        '
        'bNam
        '
        Me.bNam.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNam.FormatString = "N0"
        Me.bNam.FormattingEnabled = True
        Me.bNam.Location = New System.Drawing.Point(113, 86)
        Me.bNam.Name = "bNam"
        Me.bNam.Size = New System.Drawing.Size(343, 23)
        Me.bNam.TabIndex = 5030
        '
        'saveMaster
        '
        Me.saveMaster.BackColor = System.Drawing.Color.Lime
        Me.saveMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveMaster.Location = New System.Drawing.Point(921, 12)
        Me.saveMaster.Name = "saveMaster"
        Me.saveMaster.Size = New System.Drawing.Size(115, 36)
        Me.saveMaster.TabIndex = 3014
        Me.saveMaster.Text = "Save Return"
        Me.saveMaster.UseVisualStyleBackColor = False
        '
        'cDELETE
        '
        Me.cDELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cDELETE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cDELETE.Location = New System.Drawing.Point(921, 99)
        Me.cDELETE.Name = "cDELETE"
        Me.cDELETE.Size = New System.Drawing.Size(115, 37)
        Me.cDELETE.TabIndex = 43
        Me.cDELETE.Text = "Delete Return"
        Me.cDELETE.UseVisualStyleBackColor = False
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(566, 50)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(111, 21)
        Me.cdat.TabIndex = 9
        '
        'pur_gb1
        '
        Me.pur_gb1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pur_gb1.Controls.Add(Me.pro)
        Me.pur_gb1.Controls.Add(Me.Label15)
        Me.pur_gb1.Controls.Add(Me.stat)
        Me.pur_gb1.Controls.Add(Me.Label59)
        Me.pur_gb1.Controls.Add(Me.Label22)
        Me.pur_gb1.Controls.Add(Me.action)
        Me.pur_gb1.Controls.Add(Me.leaAmt)
        Me.pur_gb1.Controls.Add(Me.Label64)
        Me.pur_gb1.Controls.Add(Me.Label61)
        Me.pur_gb1.Controls.Add(Me.Label56)
        Me.pur_gb1.Controls.Add(Me.perC)
        Me.pur_gb1.Controls.Add(Me.pcLea)
        Me.pur_gb1.Controls.Add(Me.pcSam)
        Me.pur_gb1.Controls.Add(Me.pcFre)
        Me.pur_gb1.Controls.Add(Me.Label37)
        Me.pur_gb1.Controls.Add(Me.Label35)
        Me.pur_gb1.Controls.Add(Me.Label34)
        Me.pur_gb1.Controls.Add(Me.amt)
        Me.pur_gb1.Controls.Add(Me.Label19)
        Me.pur_gb1.Controls.Add(Me.proAmt)
        Me.pur_gb1.Controls.Add(Me.gtot)
        Me.pur_gb1.Controls.Add(Me.box)
        Me.pur_gb1.Controls.Add(Me.Label57)
        Me.pur_gb1.Controls.Add(Me.Label45)
        Me.pur_gb1.Controls.Add(Me.bas)
        Me.pur_gb1.Controls.Add(Me.crt)
        Me.pur_gb1.Controls.Add(Me.Label4)
        Me.pur_gb1.Controls.Add(Me.pc)
        Me.pur_gb1.Controls.Add(Me.Label66)
        Me.pur_gb1.Controls.Add(Me.Label47)
        Me.pur_gb1.Controls.Add(Me.rat)
        Me.pur_gb1.Controls.Add(Me.Panel4)
        Me.pur_gb1.Controls.Add(Me.Label14)
        Me.pur_gb1.Controls.Add(Me.comm)
        Me.pur_gb1.Controls.Add(Me.Label38)
        Me.pur_gb1.Controls.Add(Me.mrp)
        Me.pur_gb1.Controls.Add(Me.hsn)
        Me.pur_gb1.Controls.Add(Me.Label5)
        Me.pur_gb1.Controls.Add(Me.Label6)
        Me.pur_gb1.Controls.Add(Me.delete_item)
        Me.pur_gb1.Controls.Add(Me.bsave_1)
        Me.pur_gb1.Location = New System.Drawing.Point(-1, 145)
        Me.pur_gb1.Name = "pur_gb1"
        Me.pur_gb1.Size = New System.Drawing.Size(1170, 155)
        Me.pur_gb1.TabIndex = 1444
        Me.pur_gb1.TabStop = False
        Me.pur_gb1.Visible = False
        '
        'pro
        '
        Me.pro.Enabled = False
        Me.pro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pro.Location = New System.Drawing.Point(448, 108)
        Me.pro.Name = "pro"
        Me.pro.Size = New System.Drawing.Size(50, 20)
        Me.pro.TabIndex = 9056
        Me.pro.Text = "0"
        Me.pro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(662, 71)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 15)
        Me.Label15.TabIndex = 9067
        Me.Label15.Text = "Return Status"
        '
        'stat
        '
        Me.stat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stat.ForeColor = System.Drawing.Color.Red
        Me.stat.FormatString = "N0"
        Me.stat.FormattingEnabled = True
        Me.stat.Items.AddRange(New Object() {"OK", "Damage", "Leakage", "Expired"})
        Me.stat.Location = New System.Drawing.Point(762, 66)
        Me.stat.Name = "stat"
        Me.stat.Size = New System.Drawing.Size(88, 23)
        Me.stat.TabIndex = 9066
        Me.stat.Text = "Damage"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(370, 103)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(76, 28)
        Me.Label59.TabIndex = 9057
        Me.Label59.Text = "Promo.Disc./" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Crate in Rs."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(772, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 15)
        Me.Label22.TabIndex = 9065
        Me.Label22.Text = "Action"
        '
        'action
        '
        Me.action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.action.ForeColor = System.Drawing.Color.Red
        Me.action.FormatString = "N0"
        Me.action.FormattingEnabled = True
        Me.action.Items.AddRange(New Object() {"Allowed", "Disallowed"})
        Me.action.Location = New System.Drawing.Point(771, 27)
        Me.action.Name = "action"
        Me.action.Size = New System.Drawing.Size(79, 23)
        Me.action.TabIndex = 9064
        Me.action.Text = "Allowed"
        '
        'leaAmt
        '
        Me.leaAmt.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.leaAmt.Location = New System.Drawing.Point(448, 70)
        Me.leaAmt.Name = "leaAmt"
        Me.leaAmt.Size = New System.Drawing.Size(61, 21)
        Me.leaAmt.TabIndex = 9060
        Me.leaAmt.Text = "0"
        Me.leaAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(521, 71)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(71, 16)
        Me.Label64.TabIndex = 9059
        Me.Label64.Text = "Disc. Amt."
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(374, 71)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(69, 16)
        Me.Label61.TabIndex = 9058
        Me.Label61.Text = "Less Amt."
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(14, 103)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(79, 15)
        Me.Label56.TabIndex = 9053
        Me.Label56.Text = "PC / Crate :"
        '
        'perC
        '
        Me.perC.Enabled = False
        Me.perC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.perC.Location = New System.Drawing.Point(17, 124)
        Me.perC.Name = "perC"
        Me.perC.Size = New System.Drawing.Size(64, 22)
        Me.perC.TabIndex = 9052
        Me.perC.Text = "0"
        Me.perC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pcLea
        '
        Me.pcLea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcLea.ForeColor = System.Drawing.Color.Black
        Me.pcLea.Location = New System.Drawing.Point(303, 115)
        Me.pcLea.Name = "pcLea"
        Me.pcLea.Size = New System.Drawing.Size(56, 20)
        Me.pcLea.TabIndex = 8096
        Me.pcLea.Text = "0"
        Me.pcLea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pcSam
        '
        Me.pcSam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcSam.ForeColor = System.Drawing.Color.Black
        Me.pcSam.Location = New System.Drawing.Point(303, 92)
        Me.pcSam.Name = "pcSam"
        Me.pcSam.Size = New System.Drawing.Size(56, 20)
        Me.pcSam.TabIndex = 8095
        Me.pcSam.Text = "0"
        Me.pcSam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pcFre
        '
        Me.pcFre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcFre.ForeColor = System.Drawing.Color.Black
        Me.pcFre.Location = New System.Drawing.Point(303, 69)
        Me.pcFre.Name = "pcFre"
        Me.pcFre.Size = New System.Drawing.Size(56, 20)
        Me.pcFre.TabIndex = 8094
        Me.pcFre.Text = "0"
        Me.pcFre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Enabled = False
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(122, 113)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(183, 15)
        Me.Label37.TabIndex = 8093
        Me.Label37.Text = "No of Leakage/Dispute PC :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Enabled = False
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(181, 91)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(124, 15)
        Me.Label35.TabIndex = 8092
        Me.Label35.Text = "No of Sample PC :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Enabled = False
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(199, 69)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(104, 15)
        Me.Label34.TabIndex = 8091
        Me.Label34.Text = "No of Free PC :"
        '
        'amt
        '
        Me.amt.BackColor = System.Drawing.Color.White
        Me.amt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt.Location = New System.Drawing.Point(599, 29)
        Me.amt.Name = "amt"
        Me.amt.Size = New System.Drawing.Size(66, 22)
        Me.amt.TabIndex = 8044
        Me.amt.Text = "0"
        Me.amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(601, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 16)
        Me.Label19.TabIndex = 8011
        Me.Label19.Text = "Amount"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'proAmt
        '
        Me.proAmt.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proAmt.Location = New System.Drawing.Point(597, 69)
        Me.proAmt.Name = "proAmt"
        Me.proAmt.Size = New System.Drawing.Size(61, 21)
        Me.proAmt.TabIndex = 9054
        Me.proAmt.Text = "0"
        Me.proAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gtot
        '
        Me.gtot.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gtot.Location = New System.Drawing.Point(1056, 58)
        Me.gtot.Name = "gtot"
        Me.gtot.Size = New System.Drawing.Size(108, 25)
        Me.gtot.TabIndex = 8067
        '
        'box
        '
        Me.box.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.box.Location = New System.Drawing.Point(316, 30)
        Me.box.Name = "box"
        Me.box.Size = New System.Drawing.Size(58, 20)
        Me.box.TabIndex = 8020
        Me.box.Text = "0"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(326, 7)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(33, 16)
        Me.Label57.TabIndex = 3117
        Me.Label57.Text = "Box"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(1061, 32)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(98, 16)
        Me.Label45.TabIndex = 3016
        Me.Label45.Text = "Amt. After Tax"
        '
        'bas
        '
        Me.bas.BackColor = System.Drawing.Color.White
        Me.bas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bas.Location = New System.Drawing.Point(676, 30)
        Me.bas.Name = "bas"
        Me.bas.Size = New System.Drawing.Size(80, 22)
        Me.bas.TabIndex = 8045
        Me.bas.Text = "0"
        Me.bas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'crt
        '
        Me.crt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crt.Location = New System.Drawing.Point(234, 30)
        Me.crt.Name = "crt"
        Me.crt.Size = New System.Drawing.Size(76, 20)
        Me.crt.TabIndex = 8010
        Me.crt.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(244, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 16)
        Me.Label4.TabIndex = 3115
        Me.Label4.Text = "CRATE"
        '
        'pc
        '
        Me.pc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pc.ForeColor = System.Drawing.Color.Red
        Me.pc.Location = New System.Drawing.Point(380, 31)
        Me.pc.Name = "pc"
        Me.pc.Size = New System.Drawing.Size(67, 20)
        Me.pc.TabIndex = 8030
        Me.pc.Text = "0"
        Me.pc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(397, 7)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(26, 16)
        Me.Label66.TabIndex = 3111
        Me.Label66.Text = "PC"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(681, 8)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(73, 16)
        Me.Label47.TabIndex = 3020
        Me.Label47.Text = "Final Amt."
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rat
        '
        Me.rat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat.Location = New System.Drawing.Point(521, 30)
        Me.rat.Name = "rat"
        Me.rat.Size = New System.Drawing.Size(65, 20)
        Me.rat.TabIndex = 8042
        Me.rat.Text = "0"
        Me.rat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.IGSTamt)
        Me.Panel4.Controls.Add(Me.IGSTrat)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.CGSTamt)
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.SGSTamt)
        Me.Panel4.Controls.Add(Me.ttax)
        Me.Panel4.Controls.Add(Me.CGSTrat)
        Me.Panel4.Controls.Add(Me.Label62)
        Me.Panel4.Controls.Add(Me.Label63)
        Me.Panel4.Controls.Add(Me.SGSTrat)
        Me.Panel4.Location = New System.Drawing.Point(856, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(181, 141)
        Me.Panel4.TabIndex = 8060
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 81)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(33, 15)
        Me.Label40.TabIndex = 8061
        Me.Label40.Text = "IGST"
        '
        'IGSTamt
        '
        Me.IGSTamt.BackColor = System.Drawing.Color.White
        Me.IGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGSTamt.Location = New System.Drawing.Point(93, 79)
        Me.IGSTamt.Name = "IGSTamt"
        Me.IGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.IGSTamt.TabIndex = 8065
        Me.IGSTamt.Text = "0"
        '
        'IGSTrat
        '
        Me.IGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGSTrat.Location = New System.Drawing.Point(46, 79)
        Me.IGSTrat.Name = "IGSTrat"
        Me.IGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTrat.Size = New System.Drawing.Size(39, 20)
        Me.IGSTrat.TabIndex = 8062
        Me.IGSTrat.Text = "0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(29, 114)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 15)
        Me.Label36.TabIndex = 5119
        Me.Label36.Text = "Total Tax="
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(4, 54)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 15)
        Me.Label39.TabIndex = 5116
        Me.Label39.Text = "SGST"
        '
        'CGSTamt
        '
        Me.CGSTamt.BackColor = System.Drawing.Color.White
        Me.CGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CGSTamt.Location = New System.Drawing.Point(93, 26)
        Me.CGSTamt.Name = "CGSTamt"
        Me.CGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.CGSTamt.TabIndex = 8063
        Me.CGSTamt.Text = "0"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(39, 7)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(58, 15)
        Me.Label41.TabIndex = 5114
        Me.Label41.Text = "Rate in %"
        '
        'SGSTamt
        '
        Me.SGSTamt.BackColor = System.Drawing.Color.White
        Me.SGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SGSTamt.Location = New System.Drawing.Point(93, 52)
        Me.SGSTamt.Name = "SGSTamt"
        Me.SGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.SGSTamt.TabIndex = 8064
        Me.SGSTamt.Text = "0"
        '
        'ttax
        '
        Me.ttax.BackColor = System.Drawing.Color.White
        Me.ttax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ttax.Location = New System.Drawing.Point(97, 111)
        Me.ttax.Name = "ttax"
        Me.ttax.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ttax.Size = New System.Drawing.Size(66, 20)
        Me.ttax.TabIndex = 8066
        Me.ttax.Text = "0"
        '
        'CGSTrat
        '
        Me.CGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CGSTrat.Location = New System.Drawing.Point(46, 26)
        Me.CGSTrat.Name = "CGSTrat"
        Me.CGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTrat.Size = New System.Drawing.Size(41, 20)
        Me.CGSTrat.TabIndex = 8060
        Me.CGSTrat.Text = "0"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(115, 6)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(36, 15)
        Me.Label62.TabIndex = 5115
        Me.Label62.Text = "Amt :"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(4, 28)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(38, 15)
        Me.Label63.TabIndex = 5113
        Me.Label63.Text = "CGST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SGSTrat
        '
        Me.SGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SGSTrat.Location = New System.Drawing.Point(46, 52)
        Me.SGSTrat.Name = "SGSTrat"
        Me.SGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SGSTrat.Size = New System.Drawing.Size(39, 20)
        Me.SGSTrat.TabIndex = 8061
        Me.SGSTrat.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(530, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 16)
        Me.Label14.TabIndex = 1421
        Me.Label14.Text = "Rate"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'comm
        '
        Me.comm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comm.FormatString = "N0"
        Me.comm.FormattingEnabled = True
        Me.comm.Location = New System.Drawing.Point(10, 29)
        Me.comm.Name = "comm"
        Me.comm.Size = New System.Drawing.Size(216, 22)
        Me.comm.TabIndex = 8000
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(14, 9)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 16)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "Product : "
        '
        'mrp
        '
        Me.mrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mrp.Location = New System.Drawing.Point(455, 30)
        Me.mrp.Name = "mrp"
        Me.mrp.Size = New System.Drawing.Size(61, 20)
        Me.mrp.TabIndex = 8040
        Me.mrp.Text = "0"
        Me.mrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'hsn
        '
        Me.hsn.Enabled = False
        Me.hsn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hsn.Location = New System.Drawing.Point(10, 78)
        Me.hsn.Name = "hsn"
        Me.hsn.Size = New System.Drawing.Size(93, 20)
        Me.hsn.TabIndex = 805
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 14)
        Me.Label5.TabIndex = 1417
        Me.Label5.Text = "HSN Code"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(468, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 16)
        Me.Label6.TabIndex = 1418
        Me.Label6.Text = "MRP"
        '
        'delete_item
        '
        Me.delete_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.delete_item.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delete_item.Location = New System.Drawing.Point(1107, 94)
        Me.delete_item.Name = "delete_item"
        Me.delete_item.Size = New System.Drawing.Size(57, 47)
        Me.delete_item.TabIndex = 8070
        Me.delete_item.Text = " Delete Item"
        Me.delete_item.UseVisualStyleBackColor = False
        '
        'bsave_1
        '
        Me.bsave_1.BackColor = System.Drawing.Color.Lime
        Me.bsave_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bsave_1.Location = New System.Drawing.Point(1043, 91)
        Me.bsave_1.Name = "bsave_1"
        Me.bsave_1.Size = New System.Drawing.Size(58, 50)
        Me.bsave_1.TabIndex = 8068
        Me.bsave_1.Text = "Save Item"
        Me.bsave_1.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(31, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 15)
        Me.Label9.TabIndex = 1440
        Me.Label9.Text = "Party Name :"
        '
        'upMemo
        '
        Me.upMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.upMemo.Location = New System.Drawing.Point(656, 16)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1412
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.downMemo.Location = New System.Drawing.Point(631, 16)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 1411
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(483, 54)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 15)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Return Date :"
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(566, 16)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(59, 23)
        Me.cNo.TabIndex = 100
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(468, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 15)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Sale Return No. :"
        '
        'uni
        '
        Me.uni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uni.FormatString = "N0"
        Me.uni.FormattingEnabled = True
        Me.uni.Location = New System.Drawing.Point(780, 415)
        Me.uni.Name = "uni"
        Me.uni.Size = New System.Drawing.Size(61, 23)
        Me.uni.Sorted = True
        Me.uni.TabIndex = 9061
        Me.uni.Visible = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(788, 396)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(41, 15)
        Me.Label69.TabIndex = 9062
        Me.Label69.Text = "Unit :"
        Me.Label69.Visible = False
        '
        'lea
        '
        Me.lea.Enabled = False
        Me.lea.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lea.Location = New System.Drawing.Point(489, 417)
        Me.lea.Name = "lea"
        Me.lea.Size = New System.Drawing.Size(63, 22)
        Me.lea.TabIndex = 9055
        Me.lea.Text = "0"
        Me.lea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lea.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(480, 388)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(77, 16)
        Me.Label60.TabIndex = 9054
        Me.Label60.Text = "Leakage %"
        Me.Label60.Visible = False
        '
        'lna
        '
        Me.lna.Enabled = False
        Me.lna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lna.FormatString = "N0"
        Me.lna.FormattingEnabled = True
        Me.lna.Location = New System.Drawing.Point(297, 395)
        Me.lna.Name = "lna"
        Me.lna.Size = New System.Drawing.Size(116, 23)
        Me.lna.TabIndex = 2376
        Me.lna.Text = "Cash"
        Me.lna.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Enabled = False
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(300, 376)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 15)
        Me.Label29.TabIndex = 2375
        Me.Label29.Text = "To  Ledgers :"
        Me.Label29.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Button12)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.comm1)
        Me.Panel3.Controls.Add(Me.totType)
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.totSeller)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Location = New System.Drawing.Point(948, 363)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(422, 138)
        Me.Panel3.TabIndex = 2348
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Cyan
        Me.Button12.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(353, 38)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(66, 61)
        Me.Button12.TabIndex = 8010
        Me.Button12.Text = "GST HSN-wise Reverse" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Sale Ret.)"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Cyan
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(285, 38)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(57, 61)
        Me.Button4.TabIndex = 8009
        Me.Button4.Text = "GST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reverse Tax" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Sale Ret.)"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(193, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(182, 27)
        Me.Button2.TabIndex = 6075
        Me.Button2.Text = "ALL Party Product Return"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Yellow
        Me.Button8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(193, 68)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 26)
        Me.Button8.TabIndex = 5052
        Me.Button8.Text = "Periodic"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(193, 38)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 26)
        Me.Button3.TabIndex = 5051
        Me.Button3.Text = "All Return"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(9, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 14)
        Me.Label17.TabIndex = 1421
        Me.Label17.Text = "Commodity : "
        '
        'comm1
        '
        Me.comm1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comm1.FormatString = "N0"
        Me.comm1.FormattingEnabled = True
        Me.comm1.Location = New System.Drawing.Point(12, 106)
        Me.comm1.Name = "comm1"
        Me.comm1.Size = New System.Drawing.Size(265, 22)
        Me.comm1.TabIndex = 1422
        '
        'totType
        '
        Me.totType.BackColor = System.Drawing.Color.Yellow
        Me.totType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totType.Location = New System.Drawing.Point(284, 103)
        Me.totType.Name = "totType"
        Me.totType.Size = New System.Drawing.Size(95, 27)
        Me.totType.TabIndex = 432
        Me.totType.Text = "Product Based"
        Me.totType.UseVisualStyleBackColor = False
        '
        'dp2
        '
        Me.dp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(92, 42)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(95, 20)
        Me.dp2.TabIndex = 10
        '
        'totSeller
        '
        Me.totSeller.BackColor = System.Drawing.Color.Yellow
        Me.totSeller.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totSeller.Location = New System.Drawing.Point(91, 70)
        Me.totSeller.Name = "totSeller"
        Me.totSeller.Size = New System.Drawing.Size(95, 24)
        Me.totSeller.TabIndex = 431
        Me.totSeller.Text = "Buyer Based"
        Me.totSeller.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(26, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 14)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Start Date:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(30, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 14)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(92, 10)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(95, 20)
        Me.dp1.TabIndex = 9
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Yellow
        Me.Button10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(672, 409)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(84, 25)
        Me.Button10.TabIndex = 5053
        Me.Button10.Text = "GST Based"
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Cyan
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(672, 378)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(84, 26)
        Me.Button6.TabIndex = 5047
        Me.Button6.Text = "GST Report"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Yellow
        Me.cnew.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnew.Location = New System.Drawing.Point(565, 4)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(83, 26)
        Me.cnew.TabIndex = 246
        Me.cnew.Text = "New Return"
        Me.cnew.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(1065, 508)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(131, 23)
        Me.exp_excel.TabIndex = 1436
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.UseWaitCursor = True
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(11, 363)
        Me.dg1.Name = "dg1"
        Me.dg1.RowHeadersWidth = 31
        Me.dg1.Size = New System.Drawing.Size(930, 139)
        Me.dg1.TabIndex = 1432
        '
        'Tcrt
        '
        Me.Tcrt.Enabled = False
        Me.Tcrt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tcrt.Location = New System.Drawing.Point(431, 680)
        Me.Tcrt.Name = "Tcrt"
        Me.Tcrt.Size = New System.Drawing.Size(67, 20)
        Me.Tcrt.TabIndex = 1442
        Me.Tcrt.Text = "0"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(107, 346)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(39, 13)
        Me.co.TabIndex = 1435
        Me.co.Text = "count"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(385, 681)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 14)
        Me.Label11.TabIndex = 1440
        Me.Label11.Text = "CRATE"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(294, 681)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 16)
        Me.Label13.TabIndex = 1438
        Me.Label13.Text = "TOTAL :"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Controls.Add(Me.cnew)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1370, 38)
        Me.Panel1.TabIndex = 1429
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(12, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(289, 25)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "Sale Return for Debit Note"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(991, 5)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 27)
        Me.Button9.TabIndex = 1311
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(921, 4)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(64, 28)
        Me.new_inv.TabIndex = 37
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'Tamt
        '
        Me.Tamt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tamt.Location = New System.Drawing.Point(873, 680)
        Me.Tamt.Name = "Tamt"
        Me.Tamt.Size = New System.Drawing.Size(93, 20)
        Me.Tamt.TabIndex = 1437
        Me.Tamt.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(199, 513)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(271, 15)
        Me.Label7.TabIndex = 1445
        Me.Label7.Text = "To Delete Entry Double Click on Any Cell of Row"
        Me.Label7.UseWaitCursor = True
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Location = New System.Drawing.Point(1199, 508)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 1446
        Me.dgSum.Text = "Sum of Selected Trans."
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(111, 514)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(39, 13)
        Me.co2.TabIndex = 5122
        Me.co2.Text = "count"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(14, 514)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(79, 13)
        Me.Label46.TabIndex = 5121
        Me.Label46.Text = "Return Items"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg2
        '
        Me.dg2.AllowUserToOrderColumns = True
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.dg2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dg2.BackgroundColor = System.Drawing.Color.Silver
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(10, 537)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(1348, 136)
        Me.dg2.TabIndex = 5120
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(14, 346)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(66, 13)
        Me.Label48.TabIndex = 5123
        Me.Label48.Text = "Sale Items"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tpc
        '
        Me.Tpc.Enabled = False
        Me.Tpc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tpc.Location = New System.Drawing.Point(536, 680)
        Me.Tpc.Name = "Tpc"
        Me.Tpc.Size = New System.Drawing.Size(67, 20)
        Me.Tpc.TabIndex = 5126
        Me.Tpc.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(508, 683)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 14)
        Me.Label3.TabIndex = 5127
        Me.Label3.Text = "PC"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(640, 682)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 14)
        Me.Label12.TabIndex = 5128
        Me.Label12.Text = "GST"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(777, 683)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 14)
        Me.Label18.TabIndex = 5129
        Me.Label18.Text = "Grand Amount.: "
        '
        'Tgst
        '
        Me.Tgst.Enabled = False
        Me.Tgst.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tgst.Location = New System.Drawing.Point(671, 680)
        Me.Tgst.Name = "Tgst"
        Me.Tgst.Size = New System.Drawing.Size(85, 20)
        Me.Tgst.TabIndex = 5130
        Me.Tgst.Text = "0"
        '
        'SaleOtherReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1370, 705)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.lea)
        Me.Controls.Add(Me.uni)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Tgst)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Tpc)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.lna)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.Tcrt)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Tamt)
        Me.Controls.Add(Me.dg1)
        Me.Name = "SaleOtherReturn"
        Me.Text = "Sale Return"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.pur_gb1.ResumeLayout(False)
        Me.pur_gb1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
