Namespace Global.StoreApp2425
Partial Class PurchaseRiceReturn
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.invDat = New System.Windows.Forms.DateTimePicker
        Me.Label48 = New System.Windows.Forms.Label
        Me.inv = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.cin = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.fss = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.bMob = New System.Windows.Forms.TextBox
        Me.gstNo = New System.Windows.Forms.ComboBox
        Me.code = New System.Windows.Forms.ComboBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.state = New System.Windows.Forms.ComboBox
        Me.saveDocu = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.saveMaster = New System.Windows.Forms.Button
        Me.cDELETE = New System.Windows.Forms.Button
        Me.updat = New System.Windows.Forms.Button
        Me.creaSunCr = New System.Windows.Forms.Button
        Me.cdat = New System.Windows.Forms.DateTimePicker
        Me.pur_gb1 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.costRate = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.tblAmt = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.hsn = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.uni = New System.Windows.Forms.ComboBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label42 = New System.Windows.Forms.Label
        Me.IGSTamt = New System.Windows.Forms.TextBox
        Me.IGSTrat = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.CGSTamt = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.SGSTamt = New System.Windows.Forms.TextBox
        Me.CGSTrat = New System.Windows.Forms.TextBox
        Me.ttax = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.SGSTrat = New System.Windows.Forms.TextBox
        Me.TyNa = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.dis = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.amt = New System.Windows.Forms.TextBox
        Me.rat = New System.Windows.Forms.TextBox
        Me.net = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.comm = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.qt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.delete_item = New System.Windows.Forms.Button
        Me.bsave_1 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.cAdd = New System.Windows.Forms.TextBox
        Me.crem = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.vno = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cBuy = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.upMemo = New System.Windows.Forms.Button
        Me.downMemo = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.tno = New System.Windows.Forms.ComboBox
        Me.cNo = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.insu = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.fri = New System.Windows.Forms.TextBox
        Me.fAmt = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.newPrint = New System.Windows.Forms.Button
        Me.cnew = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.comm1 = New System.Windows.Forms.ComboBox
        Me.totType = New System.Windows.Forms.Button
        Me.totPeri = New System.Windows.Forms.Button
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.totSeller = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.Button2 = New System.Windows.Forms.Button
        Me.finalS = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.viewPO = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.po_no = New System.Windows.Forms.ComboBox
        Me.post_gb = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.checkPost = New System.Windows.Forms.Button
        Me.yetQ = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.delePost = New System.Windows.Forms.Button
        Me.sit = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.posQ = New System.Windows.Forms.TextBox
        Me.showPost = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.comm2 = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.savePost = New System.Windows.Forms.Button
        Me.other_loca = New System.Windows.Forms.Button
        Me.bag = New System.Windows.Forms.TextBox
        Me.rd22 = New System.Windows.Forms.RadioButton
        Me.rd33 = New System.Windows.Forms.RadioButton
        Me.rd11 = New System.Windows.Forms.RadioButton
        Me.print = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.showAll = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.SAVE = New System.Windows.Forms.Button
        Me.exp_excel = New System.Windows.Forms.Button
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.totQ = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.clForm = New System.Windows.Forms.Button
        Me.new_inv = New System.Windows.Forms.Button
        Me.totA = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.dgSum = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Label4 = New System.Windows.Forms.Label
        Me.Lcost = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.tds = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.tcs = New System.Windows.Forms.TextBox
        Me.Panel11.SuspendLayout()
        Me.pur_gb1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.post_gb.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.invDat)
        Me.Panel11.Controls.Add(Me.Label48)
        Me.Panel11.Controls.Add(Me.inv)
        Me.Panel11.Controls.Add(Me.Label40)
        Me.Panel11.Controls.Add(Me.cin)
        Me.Panel11.Controls.Add(Me.Label22)
        Me.Panel11.Controls.Add(Me.fss)
        Me.Panel11.Controls.Add(Me.Label34)
        Me.Panel11.Controls.Add(Me.bMob)
        Me.Panel11.Controls.Add(Me.gstNo)
        Me.Panel11.Controls.Add(Me.code)
        Me.Panel11.Controls.Add(Me.Label67)
        Me.Panel11.Controls.Add(Me.Label58)
        Me.Panel11.Controls.Add(Me.Label33)
        Me.Panel11.Controls.Add(Me.state)
        Me.Panel11.Controls.Add(Me.saveDocu)
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Controls.Add(Me.saveMaster)
        Me.Panel11.Controls.Add(Me.cDELETE)
        Me.Panel11.Controls.Add(Me.updat)
        Me.Panel11.Controls.Add(Me.creaSunCr)
        Me.Panel11.Controls.Add(Me.cdat)
        Me.Panel11.Controls.Add(Me.pur_gb1)
        Me.Panel11.Controls.Add(Me.Label15)
        Me.Panel11.Controls.Add(Me.cAdd)
        Me.Panel11.Controls.Add(Me.crem)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Controls.Add(Me.vno)
        Me.Panel11.Controls.Add(Me.Label25)
        Me.Panel11.Controls.Add(Me.cBuy)
        Me.Panel11.Controls.Add(Me.Label9)
        Me.Panel11.Controls.Add(Me.upMemo)
        Me.Panel11.Controls.Add(Me.downMemo)
        Me.Panel11.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.tno)
        Me.Panel11.Controls.Add(Me.cNo)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Location = New System.Drawing.Point(0, 29)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1302, 319)
        Me.Panel11.TabIndex = 1430
        '
        'invDat
        '
        Me.invDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.invDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.invDat.Location = New System.Drawing.Point(463, 37)
        Me.invDat.Name = "invDat"
        Me.invDat.Size = New System.Drawing.Size(139, 20)
        Me.invDat.TabIndex = 6021
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(366, 39)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(95, 16)
        Me.Label48.TabIndex = 6020
        Me.Label48.Text = "Invoice Date :"
        '
        'inv
        '
        Me.inv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inv.Location = New System.Drawing.Point(463, 10)
        Me.inv.Name = "inv"
        Me.inv.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.inv.Size = New System.Drawing.Size(139, 21)
        Me.inv.TabIndex = 6019
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(407, 135)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(50, 15)
        Me.Label40.TabIndex = 6018
        Me.Label40.Text = "CIN No.:"
        '
        'cin
        '
        Me.cin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cin.Location = New System.Drawing.Point(463, 133)
        Me.cin.Name = "cin"
        Me.cin.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.cin.Size = New System.Drawing.Size(139, 21)
        Me.cin.TabIndex = 6017
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(618, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(92, 15)
        Me.Label22.TabIndex = 6016
        Me.Label22.Text = "FSSAID Lic.No.:"
        '
        'fss
        '
        Me.fss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fss.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fss.Location = New System.Drawing.Point(715, 133)
        Me.fss.Name = "fss"
        Me.fss.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.fss.Size = New System.Drawing.Size(153, 21)
        Me.fss.TabIndex = 6015
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(393, 69)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 15)
        Me.Label34.TabIndex = 5051
        Me.Label34.Text = "Phone No.:"
        '
        'bMob
        '
        Me.bMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bMob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bMob.Location = New System.Drawing.Point(463, 66)
        Me.bMob.Name = "bMob"
        Me.bMob.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.bMob.Size = New System.Drawing.Size(139, 21)
        Me.bMob.TabIndex = 5050
        '
        'gstNo
        '
        Me.gstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gstNo.FormatString = "N0"
        Me.gstNo.FormattingEnabled = True
        Me.gstNo.Location = New System.Drawing.Point(123, 130)
        Me.gstNo.Name = "gstNo"
        Me.gstNo.Size = New System.Drawing.Size(233, 23)
        Me.gstNo.TabIndex = 5049
        '
        'code
        '
        Me.code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.code.FormatString = "N0"
        Me.code.FormattingEnabled = True
        Me.code.Location = New System.Drawing.Point(646, 100)
        Me.code.Name = "code"
        Me.code.Size = New System.Drawing.Size(51, 23)
        Me.code.TabIndex = 5048
        Me.code.Text = "19"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(604, 104)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(39, 15)
        Me.Label67.TabIndex = 5047
        Me.Label67.Text = "Code:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(378, 102)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(79, 15)
        Me.Label58.TabIndex = 5046
        Me.Label58.Text = "State Name :"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(18, 133)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(102, 15)
        Me.Label33.TabIndex = 5045
        Me.Label33.Text = "Party GSTIN/UIN :"
        '
        'state
        '
        Me.state.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.state.FormatString = "N0"
        Me.state.FormattingEnabled = True
        Me.state.Location = New System.Drawing.Point(463, 99)
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(139, 23)
        Me.state.TabIndex = 5044
        Me.state.Text = "West Bengal"
        '
        'saveDocu
        '
        Me.saveDocu.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.saveDocu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveDocu.Location = New System.Drawing.Point(1157, 24)
        Me.saveDocu.Name = "saveDocu"
        Me.saveDocu.Size = New System.Drawing.Size(132, 55)
        Me.saveDocu.TabIndex = 5040
        Me.saveDocu.Text = "Save/Display Scan Invoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "JPG files (*.jpg)|*.jpg"
        Me.saveDocu.UseVisualStyleBackColor = False
        Me.saveDocu.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(379, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 16)
        Me.Label1.TabIndex = 5020
        Me.Label1.Text = "Invoice No.:"
        '
        'saveMaster
        '
        Me.saveMaster.BackColor = System.Drawing.Color.Lime
        Me.saveMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveMaster.Location = New System.Drawing.Point(900, 23)
        Me.saveMaster.Name = "saveMaster"
        Me.saveMaster.Size = New System.Drawing.Size(100, 56)
        Me.saveMaster.TabIndex = 116
        Me.saveMaster.Text = "Save Master"
        Me.saveMaster.UseVisualStyleBackColor = False
        '
        'cDELETE
        '
        Me.cDELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cDELETE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cDELETE.Location = New System.Drawing.Point(900, 95)
        Me.cDELETE.Name = "cDELETE"
        Me.cDELETE.Size = New System.Drawing.Size(100, 45)
        Me.cDELETE.TabIndex = 43
        Me.cDELETE.Text = "Delete"
        Me.cDELETE.UseVisualStyleBackColor = False
        '
        'updat
        '
        Me.updat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.updat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updat.Location = New System.Drawing.Point(1016, 24)
        Me.updat.Name = "updat"
        Me.updat.Size = New System.Drawing.Size(105, 55)
        Me.updat.TabIndex = 3013
        Me.updat.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Except Supplier Name"
        Me.updat.UseVisualStyleBackColor = False
        '
        'creaSunCr
        '
        Me.creaSunCr.BackColor = System.Drawing.Color.Lime
        Me.creaSunCr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.creaSunCr.Location = New System.Drawing.Point(229, 37)
        Me.creaSunCr.Name = "creaSunCr"
        Me.creaSunCr.Size = New System.Drawing.Size(127, 29)
        Me.creaSunCr.TabIndex = 2380
        Me.creaSunCr.Text = "Create Supplier"
        Me.creaSunCr.UseVisualStyleBackColor = False
        Me.creaSunCr.Visible = False
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(123, 41)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(95, 20)
        Me.cdat.TabIndex = 102
        '
        'pur_gb1
        '
        Me.pur_gb1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pur_gb1.Controls.Add(Me.Label29)
        Me.pur_gb1.Controls.Add(Me.costRate)
        Me.pur_gb1.Controls.Add(Me.Label37)
        Me.pur_gb1.Controls.Add(Me.tblAmt)
        Me.pur_gb1.Controls.Add(Me.Label32)
        Me.pur_gb1.Controls.Add(Me.hsn)
        Me.pur_gb1.Controls.Add(Me.Label30)
        Me.pur_gb1.Controls.Add(Me.uni)
        Me.pur_gb1.Controls.Add(Me.Panel4)
        Me.pur_gb1.Controls.Add(Me.TyNa)
        Me.pur_gb1.Controls.Add(Me.Label47)
        Me.pur_gb1.Controls.Add(Me.dis)
        Me.pur_gb1.Controls.Add(Me.Button4)
        Me.pur_gb1.Controls.Add(Me.amt)
        Me.pur_gb1.Controls.Add(Me.rat)
        Me.pur_gb1.Controls.Add(Me.net)
        Me.pur_gb1.Controls.Add(Me.Label23)
        Me.pur_gb1.Controls.Add(Me.Label14)
        Me.pur_gb1.Controls.Add(Me.comm)
        Me.pur_gb1.Controls.Add(Me.Label38)
        Me.pur_gb1.Controls.Add(Me.Label19)
        Me.pur_gb1.Controls.Add(Me.qt)
        Me.pur_gb1.Controls.Add(Me.Label5)
        Me.pur_gb1.Controls.Add(Me.Label6)
        Me.pur_gb1.Controls.Add(Me.delete_item)
        Me.pur_gb1.Controls.Add(Me.bsave_1)
        Me.pur_gb1.Location = New System.Drawing.Point(3, 162)
        Me.pur_gb1.Name = "pur_gb1"
        Me.pur_gb1.Size = New System.Drawing.Size(1288, 152)
        Me.pur_gb1.TabIndex = 1444
        Me.pur_gb1.TabStop = False
        Me.pur_gb1.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(470, 73)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(113, 16)
        Me.Label29.TabIndex = 6016
        Me.Label29.Text = "Item Cost Rate:"
        Me.Label29.Visible = False
        '
        'costRate
        '
        Me.costRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.costRate.ForeColor = System.Drawing.Color.Red
        Me.costRate.Location = New System.Drawing.Point(584, 71)
        Me.costRate.Name = "costRate"
        Me.costRate.Size = New System.Drawing.Size(100, 22)
        Me.costRate.TabIndex = 6015
        Me.costRate.Text = "0"
        Me.costRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.costRate.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(870, 13)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(92, 16)
        Me.Label37.TabIndex = 6014
        Me.Label37.Text = "Taxable Amt."
        '
        'tblAmt
        '
        Me.tblAmt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblAmt.Location = New System.Drawing.Point(873, 36)
        Me.tblAmt.Name = "tblAmt"
        Me.tblAmt.Size = New System.Drawing.Size(86, 22)
        Me.tblAmt.TabIndex = 308
        Me.tblAmt.Text = "0"
        Me.tblAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 71)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(78, 15)
        Me.Label32.TabIndex = 6012
        Me.Label32.Text = "HSN /ACS :"
        '
        'hsn
        '
        Me.hsn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hsn.Location = New System.Drawing.Point(88, 69)
        Me.hsn.Name = "hsn"
        Me.hsn.Size = New System.Drawing.Size(87, 21)
        Me.hsn.TabIndex = 6011
        Me.hsn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(407, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 15)
        Me.Label30.TabIndex = 6004
        Me.Label30.Text = "Store in"
        '
        'uni
        '
        Me.uni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uni.FormatString = "N0"
        Me.uni.FormattingEnabled = True
        Me.uni.Location = New System.Drawing.Point(296, 34)
        Me.uni.Name = "uni"
        Me.uni.Size = New System.Drawing.Size(68, 23)
        Me.uni.Sorted = True
        Me.uni.TabIndex = 302
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.IGSTamt)
        Me.Panel4.Controls.Add(Me.IGSTrat)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.CGSTamt)
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.SGSTamt)
        Me.Panel4.Controls.Add(Me.CGSTrat)
        Me.Panel4.Controls.Add(Me.ttax)
        Me.Panel4.Controls.Add(Me.Label62)
        Me.Panel4.Controls.Add(Me.Label63)
        Me.Panel4.Controls.Add(Me.SGSTrat)
        Me.Panel4.Location = New System.Drawing.Point(993, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(170, 152)
        Me.Panel4.TabIndex = 310
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(6, 87)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(33, 15)
        Me.Label42.TabIndex = 5123
        Me.Label42.Text = "IGST"
        '
        'IGSTamt
        '
        Me.IGSTamt.BackColor = System.Drawing.Color.White
        Me.IGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGSTamt.Location = New System.Drawing.Point(99, 85)
        Me.IGSTamt.Name = "IGSTamt"
        Me.IGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.IGSTamt.TabIndex = 315
        Me.IGSTamt.Text = "0"
        '
        'IGSTrat
        '
        Me.IGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGSTrat.Location = New System.Drawing.Point(48, 85)
        Me.IGSTrat.Name = "IGSTrat"
        Me.IGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTrat.Size = New System.Drawing.Size(39, 20)
        Me.IGSTrat.TabIndex = 312
        Me.IGSTrat.Text = "0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(29, 123)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 15)
        Me.Label36.TabIndex = 5119
        Me.Label36.Text = "Total Tax="
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(6, 56)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 15)
        Me.Label39.TabIndex = 5116
        Me.Label39.Text = "SGST"
        '
        'CGSTamt
        '
        Me.CGSTamt.BackColor = System.Drawing.Color.White
        Me.CGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CGSTamt.Location = New System.Drawing.Point(99, 24)
        Me.CGSTamt.Name = "CGSTamt"
        Me.CGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.CGSTamt.TabIndex = 313
        Me.CGSTamt.Text = "0"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(41, 5)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(58, 15)
        Me.Label41.TabIndex = 5114
        Me.Label41.Text = "Rate in %"
        '
        'SGSTamt
        '
        Me.SGSTamt.BackColor = System.Drawing.Color.White
        Me.SGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SGSTamt.Location = New System.Drawing.Point(99, 54)
        Me.SGSTamt.Name = "SGSTamt"
        Me.SGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.SGSTamt.TabIndex = 314
        Me.SGSTamt.Text = "0"
        '
        'CGSTrat
        '
        Me.CGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CGSTrat.Location = New System.Drawing.Point(48, 24)
        Me.CGSTrat.Name = "CGSTrat"
        Me.CGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTrat.Size = New System.Drawing.Size(41, 20)
        Me.CGSTrat.TabIndex = 310
        Me.CGSTrat.Text = "0"
        '
        'ttax
        '
        Me.ttax.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ttax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ttax.Location = New System.Drawing.Point(97, 120)
        Me.ttax.Name = "ttax"
        Me.ttax.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ttax.Size = New System.Drawing.Size(66, 20)
        Me.ttax.TabIndex = 5120
        Me.ttax.Text = "0"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(117, 4)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(36, 15)
        Me.Label62.TabIndex = 5115
        Me.Label62.Text = "Amt :"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(6, 26)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(38, 15)
        Me.Label63.TabIndex = 5113
        Me.Label63.Text = "CGST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SGSTrat
        '
        Me.SGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SGSTrat.Location = New System.Drawing.Point(48, 54)
        Me.SGSTrat.Name = "SGSTrat"
        Me.SGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SGSTrat.Size = New System.Drawing.Size(39, 20)
        Me.SGSTrat.TabIndex = 311
        Me.SGSTrat.Text = "0"
        '
        'TyNa
        '
        Me.TyNa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TyNa.FormatString = "N0"
        Me.TyNa.FormattingEnabled = True
        Me.TyNa.Location = New System.Drawing.Point(370, 35)
        Me.TyNa.Name = "TyNa"
        Me.TyNa.Size = New System.Drawing.Size(119, 23)
        Me.TyNa.TabIndex = 302
        Me.TyNa.Text = "GODOWN"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(675, 13)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(57, 16)
        Me.Label47.TabIndex = 3020
        Me.Label47.Text = "Amount"
        '
        'dis
        '
        Me.dis.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dis.Location = New System.Drawing.Point(798, 35)
        Me.dis.Name = "dis"
        Me.dis.Size = New System.Drawing.Size(61, 22)
        Me.dis.TabIndex = 307
        Me.dis.Text = "0"
        Me.dis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(22, 95)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(148, 26)
        Me.Button4.TabIndex = 2384
        Me.Button4.Text = "New Item && Location" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button4.UseVisualStyleBackColor = False
        '
        'amt
        '
        Me.amt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt.Location = New System.Drawing.Point(664, 36)
        Me.amt.Name = "amt"
        Me.amt.Size = New System.Drawing.Size(86, 22)
        Me.amt.TabIndex = 305
        Me.amt.Text = "0"
        Me.amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat
        '
        Me.rat.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat.Location = New System.Drawing.Point(584, 36)
        Me.rat.Name = "rat"
        Me.rat.Size = New System.Drawing.Size(71, 22)
        Me.rat.TabIndex = 304
        Me.rat.Text = "0"
        Me.rat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'net
        '
        Me.net.BackColor = System.Drawing.Color.White
        Me.net.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.net.Location = New System.Drawing.Point(1180, 31)
        Me.net.Name = "net"
        Me.net.Size = New System.Drawing.Size(88, 22)
        Me.net.TabIndex = 316
        Me.net.Text = "0"
        Me.net.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(1183, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 16)
        Me.Label23.TabIndex = 1427
        Me.Label23.Text = "Net Amount"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(589, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 16)
        Me.Label14.TabIndex = 1421
        Me.Label14.Text = "Rate/Unit"
        '
        'comm
        '
        Me.comm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comm.FormatString = "N0"
        Me.comm.FormattingEnabled = True
        Me.comm.Location = New System.Drawing.Point(10, 34)
        Me.comm.Name = "comm"
        Me.comm.Size = New System.Drawing.Size(279, 21)
        Me.comm.TabIndex = 301
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(29, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(77, 15)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "Item Name"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(797, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 16)
        Me.Label19.TabIndex = 1425
        Me.Label19.Text = "Discount"
        '
        'qt
        '
        Me.qt.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt.Location = New System.Drawing.Point(502, 36)
        Me.qt.Name = "qt"
        Me.qt.Size = New System.Drawing.Size(69, 22)
        Me.qt.TabIndex = 303
        Me.qt.Text = "0"
        Me.qt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(314, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 16)
        Me.Label5.TabIndex = 1417
        Me.Label5.Text = "Unit"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(506, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 16)
        Me.Label6.TabIndex = 1418
        Me.Label6.Text = "Quantity"
        '
        'delete_item
        '
        Me.delete_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.delete_item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delete_item.Location = New System.Drawing.Point(1178, 100)
        Me.delete_item.Name = "delete_item"
        Me.delete_item.Size = New System.Drawing.Size(90, 30)
        Me.delete_item.TabIndex = 56
        Me.delete_item.Text = " Delete Item"
        Me.delete_item.UseVisualStyleBackColor = False
        '
        'bsave_1
        '
        Me.bsave_1.BackColor = System.Drawing.Color.Lime
        Me.bsave_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bsave_1.Location = New System.Drawing.Point(1178, 64)
        Me.bsave_1.Name = "bsave_1"
        Me.bsave_1.Size = New System.Drawing.Size(95, 30)
        Me.bsave_1.TabIndex = 317
        Me.bsave_1.Text = "Save Item"
        Me.bsave_1.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(643, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 15)
        Me.Label15.TabIndex = 1453
        Me.Label15.Text = "Vehicle No."
        '
        'cAdd
        '
        Me.cAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cAdd.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cAdd.Location = New System.Drawing.Point(123, 101)
        Me.cAdd.Multiline = True
        Me.cAdd.Name = "cAdd"
        Me.cAdd.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.cAdd.Size = New System.Drawing.Size(230, 23)
        Me.cAdd.TabIndex = 106
        '
        'crem
        '
        Me.crem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crem.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crem.Location = New System.Drawing.Point(715, 43)
        Me.crem.Multiline = True
        Me.crem.Name = "crem"
        Me.crem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.crem.Size = New System.Drawing.Size(144, 60)
        Me.crem.TabIndex = 112
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(651, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 16)
        Me.Label10.TabIndex = 1421
        Me.Label10.Text = "Remark:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(54, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 16)
        Me.Label8.TabIndex = 1441
        Me.Label8.Text = "Address :"
        '
        'vno
        '
        Me.vno.Enabled = False
        Me.vno.FormattingEnabled = True
        Me.vno.Location = New System.Drawing.Point(1221, 99)
        Me.vno.Name = "vno"
        Me.vno.Size = New System.Drawing.Size(61, 21)
        Me.vno.TabIndex = 1773
        Me.vno.Text = "0"
        Me.vno.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(1130, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 16)
        Me.Label25.TabIndex = 1774
        Me.Label25.Text = "Voucher No."
        Me.Label25.Visible = False
        '
        'cBuy
        '
        Me.cBuy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cBuy.FormatString = "N0"
        Me.cBuy.FormattingEnabled = True
        Me.cBuy.Location = New System.Drawing.Point(123, 71)
        Me.cBuy.Name = "cBuy"
        Me.cBuy.Size = New System.Drawing.Size(230, 23)
        Me.cBuy.TabIndex = 104
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 20)
        Me.Label9.TabIndex = 1440
        Me.Label9.Text = "Supplier Name :"
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(256, 8)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1412
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(229, 8)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 1411
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 16)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "P.Return Date :"
        '
        'tno
        '
        Me.tno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tno.FormatString = "N0"
        Me.tno.FormattingEnabled = True
        Me.tno.Location = New System.Drawing.Point(715, 13)
        Me.tno.Name = "tno"
        Me.tno.Size = New System.Drawing.Size(144, 23)
        Me.tno.TabIndex = 108
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(121, 9)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(97, 24)
        Me.cNo.TabIndex = 100
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(27, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "P.Return No:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(1106, 386)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 16)
        Me.Label18.TabIndex = 6014
        Me.Label18.Text = "Insurrance"
        '
        'insu
        '
        Me.insu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.insu.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insu.Location = New System.Drawing.Point(1185, 383)
        Me.insu.Name = "insu"
        Me.insu.Size = New System.Drawing.Size(93, 22)
        Me.insu.TabIndex = 5010
        Me.insu.Text = "0"
        Me.insu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.insu.WordWrap = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(1125, 357)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(53, 16)
        Me.Label49.TabIndex = 3022
        Me.Label49.Text = "Freight"
        '
        'fri
        '
        Me.fri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fri.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fri.Location = New System.Drawing.Point(1185, 356)
        Me.fri.Name = "fri"
        Me.fri.Size = New System.Drawing.Size(94, 22)
        Me.fri.TabIndex = 5000
        Me.fri.Text = "0"
        Me.fri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fAmt
        '
        Me.fAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fAmt.Location = New System.Drawing.Point(1185, 472)
        Me.fAmt.Name = "fAmt"
        Me.fAmt.Size = New System.Drawing.Size(93, 22)
        Me.fAmt.TabIndex = 5020
        Me.fAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.Button10)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.newPrint)
        Me.Panel3.Controls.Add(Me.cnew)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.comm1)
        Me.Panel3.Controls.Add(Me.totType)
        Me.Panel3.Controls.Add(Me.totPeri)
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.totSeller)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Location = New System.Drawing.Point(10, 354)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(988, 98)
        Me.Panel3.TabIndex = 2348
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Cyan
        Me.Button10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(741, 9)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(94, 39)
        Me.Button10.TabIndex = 6081
        Me.Button10.Text = "GST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HSNwise Input Tax"
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Yellow
        Me.Button9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(741, 51)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(94, 39)
        Me.Button9.TabIndex = 6078
        Me.Button9.Text = "Display " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TCS Report"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'newPrint
        '
        Me.newPrint.BackColor = System.Drawing.Color.Cyan
        Me.newPrint.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.newPrint.Location = New System.Drawing.Point(862, 52)
        Me.newPrint.Name = "newPrint"
        Me.newPrint.Size = New System.Drawing.Size(100, 38)
        Me.newPrint.TabIndex = 6077
        Me.newPrint.Text = "Print Supplier Ledger"
        Me.newPrint.UseVisualStyleBackColor = False
        Me.newPrint.Visible = False
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Yellow
        Me.cnew.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnew.Location = New System.Drawing.Point(112, 18)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(95, 26)
        Me.cnew.TabIndex = 246
        Me.cnew.Text = "New Receipt"
        Me.cnew.UseVisualStyleBackColor = False
        Me.cnew.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Cyan
        Me.Button8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(862, 5)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(97, 39)
        Me.Button8.TabIndex = 6076
        Me.Button8.Text = "GST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Input Tax"
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Cyan
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(637, 9)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(95, 39)
        Me.Button7.TabIndex = 1425
        Me.Button7.Text = "Print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Item Summ."
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(4, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 15)
        Me.Label27.TabIndex = 1424
        Me.Label27.Text = "For Reports:"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Cyan
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(429, 9)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(95, 39)
        Me.Button5.TabIndex = 1423
        Me.Button5.Text = "Print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vender Based"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(14, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 15)
        Me.Label17.TabIndex = 1421
        Me.Label17.Text = "Item Name : "
        '
        'comm1
        '
        Me.comm1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comm1.FormatString = "N0"
        Me.comm1.FormattingEnabled = True
        Me.comm1.Location = New System.Drawing.Point(92, 67)
        Me.comm1.Name = "comm1"
        Me.comm1.Size = New System.Drawing.Size(310, 21)
        Me.comm1.TabIndex = 1422
        '
        'totType
        '
        Me.totType.BackColor = System.Drawing.Color.Yellow
        Me.totType.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totType.Location = New System.Drawing.Point(430, 53)
        Me.totType.Name = "totType"
        Me.totType.Size = New System.Drawing.Size(94, 41)
        Me.totType.TabIndex = 432
        Me.totType.Text = "Display " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Item Based"
        Me.totType.UseVisualStyleBackColor = False
        '
        'totPeri
        '
        Me.totPeri.BackColor = System.Drawing.Color.Yellow
        Me.totPeri.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totPeri.Location = New System.Drawing.Point(637, 53)
        Me.totPeri.Name = "totPeri"
        Me.totPeri.Size = New System.Drawing.Size(95, 39)
        Me.totPeri.TabIndex = 433
        Me.totPeri.Text = "Display " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ALL"
        Me.totPeri.UseVisualStyleBackColor = False
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(307, 38)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(95, 20)
        Me.dp2.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(232, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Start Date:"
        '
        'totSeller
        '
        Me.totSeller.BackColor = System.Drawing.Color.Yellow
        Me.totSeller.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totSeller.Location = New System.Drawing.Point(534, 53)
        Me.totSeller.Name = "totSeller"
        Me.totSeller.Size = New System.Drawing.Size(94, 39)
        Me.totSeller.TabIndex = 431
        Me.totSeller.Text = "Display " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vender Based"
        Me.totSeller.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(237, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(307, 9)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(95, 20)
        Me.dp1.TabIndex = 9
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Cyan
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(534, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 39)
        Me.Button2.TabIndex = 1393
        Me.Button2.Text = "Print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All Purchase"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'finalS
        '
        Me.finalS.BackColor = System.Drawing.Color.Lime
        Me.finalS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finalS.Location = New System.Drawing.Point(1188, 535)
        Me.finalS.Name = "finalS"
        Me.finalS.Size = New System.Drawing.Size(94, 44)
        Me.finalS.TabIndex = 5030
        Me.finalS.Text = "Finalize " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Memo"
        Me.finalS.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(1044, 473)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(135, 19)
        Me.Label45.TabIndex = 3016
        Me.Label45.Text = "Grand Amount ::"
        '
        'viewPO
        '
        Me.viewPO.BackColor = System.Drawing.Color.Yellow
        Me.viewPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.viewPO.Location = New System.Drawing.Point(448, 588)
        Me.viewPO.Name = "viewPO"
        Me.viewPO.Size = New System.Drawing.Size(67, 60)
        Me.viewPO.TabIndex = 5043
        Me.viewPO.Text = "View " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PO No."
        Me.viewPO.UseVisualStyleBackColor = False
        Me.viewPO.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(445, 535)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 16)
        Me.Label28.TabIndex = 5042
        Me.Label28.Text = "PO No:"
        Me.Label28.Visible = False
        '
        'po_no
        '
        Me.po_no.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.po_no.FormatString = "N0"
        Me.po_no.FormattingEnabled = True
        Me.po_no.Location = New System.Drawing.Point(448, 558)
        Me.po_no.Name = "po_no"
        Me.po_no.Size = New System.Drawing.Size(67, 24)
        Me.po_no.TabIndex = 114
        Me.po_no.Visible = False
        '
        'post_gb
        '
        Me.post_gb.BackColor = System.Drawing.Color.Cyan
        Me.post_gb.Controls.Add(Me.Button6)
        Me.post_gb.Controls.Add(Me.checkPost)
        Me.post_gb.Controls.Add(Me.yetQ)
        Me.post_gb.Controls.Add(Me.Label26)
        Me.post_gb.Controls.Add(Me.dg2)
        Me.post_gb.Controls.Add(Me.delePost)
        Me.post_gb.Controls.Add(Me.sit)
        Me.post_gb.Controls.Add(Me.Label3)
        Me.post_gb.Controls.Add(Me.posQ)
        Me.post_gb.Controls.Add(Me.showPost)
        Me.post_gb.Controls.Add(Me.Label35)
        Me.post_gb.Controls.Add(Me.comm2)
        Me.post_gb.Controls.Add(Me.Label24)
        Me.post_gb.Controls.Add(Me.savePost)
        Me.post_gb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.post_gb.Location = New System.Drawing.Point(257, 538)
        Me.post_gb.Name = "post_gb"
        Me.post_gb.Size = New System.Drawing.Size(155, 59)
        Me.post_gb.TabIndex = 5039
        Me.post_gb.TabStop = False
        Me.post_gb.Text = "For Posting"
        Me.post_gb.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Yellow
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(633, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(154, 24)
        Me.Button6.TabIndex = 5027
        Me.Button6.Text = "Sum of Selected Trans."
        Me.Button6.UseVisualStyleBackColor = False
        '
        'checkPost
        '
        Me.checkPost.BackColor = System.Drawing.Color.Yellow
        Me.checkPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkPost.ForeColor = System.Drawing.Color.Black
        Me.checkPost.Location = New System.Drawing.Point(234, 47)
        Me.checkPost.Name = "checkPost"
        Me.checkPost.Size = New System.Drawing.Size(108, 69)
        Me.checkPost.TabIndex = 5026
        Me.checkPost.Text = "Check, yet not posted of the Purchase"
        Me.checkPost.UseVisualStyleBackColor = False
        '
        'yetQ
        '
        Me.yetQ.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.yetQ.Location = New System.Drawing.Point(104, 44)
        Me.yetQ.Name = "yetQ"
        Me.yetQ.Size = New System.Drawing.Size(111, 22)
        Me.yetQ.TabIndex = 5025
        Me.yetQ.Text = "0"
        Me.yetQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 47)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(99, 15)
        Me.Label26.TabIndex = 5024
        Me.Label26.Text = "Yet not Posted"
        '
        'dg2
        '
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(348, 29)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(439, 146)
        Me.dg2.TabIndex = 5023
        '
        'delePost
        '
        Me.delePost.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.delePost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delePost.Location = New System.Drawing.Point(104, 137)
        Me.delePost.Name = "delePost"
        Me.delePost.Size = New System.Drawing.Size(87, 38)
        Me.delePost.TabIndex = 5022
        Me.delePost.Text = " Delete Posting"
        Me.delePost.UseVisualStyleBackColor = False
        '
        'sit
        '
        Me.sit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sit.FormatString = "N0"
        Me.sit.FormattingEnabled = True
        Me.sit.Location = New System.Drawing.Point(104, 108)
        Me.sit.Name = "sit"
        Me.sit.Size = New System.Drawing.Size(113, 23)
        Me.sit.TabIndex = 5020
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 5021
        Me.Label3.Text = "To Site"
        '
        'posQ
        '
        Me.posQ.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.posQ.Location = New System.Drawing.Point(104, 76)
        Me.posQ.Name = "posQ"
        Me.posQ.Size = New System.Drawing.Size(111, 22)
        Me.posQ.TabIndex = 304
        Me.posQ.Text = "0"
        Me.posQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'showPost
        '
        Me.showPost.BackColor = System.Drawing.Color.Yellow
        Me.showPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.showPost.ForeColor = System.Drawing.Color.Black
        Me.showPost.Location = New System.Drawing.Point(25, 137)
        Me.showPost.Name = "showPost"
        Me.showPost.Size = New System.Drawing.Size(74, 38)
        Me.showPost.TabIndex = 205
        Me.showPost.Text = "Show" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Posting"
        Me.showPost.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(15, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 15)
        Me.Label35.TabIndex = 70
        Me.Label35.Text = "Items"
        '
        'comm2
        '
        Me.comm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comm2.FormattingEnabled = True
        Me.comm2.Location = New System.Drawing.Point(104, 15)
        Me.comm2.Name = "comm2"
        Me.comm2.Size = New System.Drawing.Size(238, 21)
        Me.comm2.TabIndex = 71
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 79)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 15)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Posting Qty"
        '
        'savePost
        '
        Me.savePost.BackColor = System.Drawing.Color.Lime
        Me.savePost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.savePost.Location = New System.Drawing.Point(234, 138)
        Me.savePost.Name = "savePost"
        Me.savePost.Size = New System.Drawing.Size(108, 37)
        Me.savePost.TabIndex = 59
        Me.savePost.Text = "Save Posting"
        Me.savePost.UseVisualStyleBackColor = False
        '
        'other_loca
        '
        Me.other_loca.BackColor = System.Drawing.Color.Yellow
        Me.other_loca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.other_loca.ForeColor = System.Drawing.Color.Black
        Me.other_loca.Location = New System.Drawing.Point(143, 545)
        Me.other_loca.Name = "other_loca"
        Me.other_loca.Size = New System.Drawing.Size(95, 43)
        Me.other_loca.TabIndex = 6005
        Me.other_loca.Text = "Other Location"
        Me.other_loca.UseVisualStyleBackColor = False
        Me.other_loca.Visible = False
        '
        'bag
        '
        Me.bag.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bag.Location = New System.Drawing.Point(570, 541)
        Me.bag.Name = "bag"
        Me.bag.Size = New System.Drawing.Size(107, 22)
        Me.bag.TabIndex = 301
        Me.bag.Text = "1"
        Me.bag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.bag.Visible = False
        Me.bag.WordWrap = False
        '
        'rd22
        '
        Me.rd22.AutoSize = True
        Me.rd22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd22.Location = New System.Drawing.Point(210, 635)
        Me.rd22.Name = "rd22"
        Me.rd22.Size = New System.Drawing.Size(101, 19)
        Me.rd22.TabIndex = 2385
        Me.rd22.Text = "NEFT/RTGS"
        Me.rd22.UseVisualStyleBackColor = True
        Me.rd22.Visible = False
        '
        'rd33
        '
        Me.rd33.AutoSize = True
        Me.rd33.Checked = True
        Me.rd33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd33.Location = New System.Drawing.Point(60, 608)
        Me.rd33.Name = "rd33"
        Me.rd33.Size = New System.Drawing.Size(63, 19)
        Me.rd33.TabIndex = 2371
        Me.rd33.TabStop = True
        Me.rd33.Text = "Credit"
        Me.rd33.UseVisualStyleBackColor = True
        Me.rd33.Visible = False
        '
        'rd11
        '
        Me.rd11.AutoSize = True
        Me.rd11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd11.Location = New System.Drawing.Point(134, 635)
        Me.rd11.Name = "rd11"
        Me.rd11.Size = New System.Drawing.Size(57, 19)
        Me.rd11.TabIndex = 2369
        Me.rd11.Text = "Cash"
        Me.rd11.UseVisualStyleBackColor = True
        Me.rd11.Visible = False
        '
        'print
        '
        Me.print.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.print.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.print.Location = New System.Drawing.Point(882, 638)
        Me.print.Name = "print"
        Me.print.Size = New System.Drawing.Size(90, 47)
        Me.print.TabIndex = 322
        Me.print.Text = "Print Memo."
        Me.print.UseVisualStyleBackColor = False
        Me.print.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(694, 577)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox1.Size = New System.Drawing.Size(66, 20)
        Me.TextBox1.TabIndex = 5120
        Me.TextBox1.Text = "0"
        Me.TextBox1.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(576, 588)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 15)
        Me.Label44.TabIndex = 5119
        Me.Label44.Text = "Total Tax="
        Me.Label44.Visible = False
        '
        'showAll
        '
        Me.showAll.BackColor = System.Drawing.Color.Cyan
        Me.showAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.showAll.Location = New System.Drawing.Point(625, 623)
        Me.showAll.Name = "showAll"
        Me.showAll.Size = New System.Drawing.Size(131, 26)
        Me.showAll.TabIndex = 2374
        Me.showAll.Text = "Show ALL Ledgers"
        Me.showAll.UseVisualStyleBackColor = False
        Me.showAll.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(747, 548)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 23)
        Me.Button3.TabIndex = 2381
        Me.Button3.Text = "Check Ledger"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Cyan
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(747, 519)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 26)
        Me.Button1.TabIndex = 2379
        Me.Button1.Text = "Load Ledgers"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.Controls.Add(Me.SAVE)
        Me.Panel6.Location = New System.Drawing.Point(779, 557)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(183, 89)
        Me.Panel6.TabIndex = 1431
        Me.Panel6.Visible = False
        '
        'SAVE
        '
        Me.SAVE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SAVE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SAVE.Location = New System.Drawing.Point(12, 20)
        Me.SAVE.Name = "SAVE"
        Me.SAVE.Size = New System.Drawing.Size(88, 59)
        Me.SAVE.TabIndex = 109
        Me.SAVE.Text = "Save Memo"
        Me.SAVE.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Black
        Me.exp_excel.Location = New System.Drawing.Point(695, 461)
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
        Me.dg1.Location = New System.Drawing.Point(10, 487)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(991, 210)
        Me.dg1.TabIndex = 1432
        '
        'totQ
        '
        Me.totQ.Enabled = False
        Me.totQ.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totQ.Location = New System.Drawing.Point(1074, 610)
        Me.totQ.Name = "totQ"
        Me.totQ.Size = New System.Drawing.Size(82, 22)
        Me.totQ.TabIndex = 1442
        Me.totQ.Text = "0"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(309, 464)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(118, 13)
        Me.Label54.TabIndex = 1434
        Me.Label54.Text = "No. of  Items listed:"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(427, 463)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1435
        Me.co.Text = "count"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1006, 611)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 16)
        Me.Label11.TabIndex = 1440
        Me.Label11.Text = "Quantity="
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1010, 642)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 16)
        Me.Label12.TabIndex = 1439
        Me.Label12.Text = "Amount="
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1010, 581)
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
        Me.Panel1.Controls.Add(Me.clForm)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1302, 34)
        Me.Panel1.TabIndex = 1429
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(351, -1)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(211, 24)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "Return Purchase Item"
        '
        'clForm
        '
        Me.clForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clForm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clForm.Location = New System.Drawing.Point(1008, 1)
        Me.clForm.Margin = New System.Windows.Forms.Padding(4)
        Me.clForm.Name = "clForm"
        Me.clForm.Size = New System.Drawing.Size(64, 27)
        Me.clForm.TabIndex = 1311
        Me.clForm.Text = "Close"
        Me.clForm.UseVisualStyleBackColor = False
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(936, 0)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(64, 28)
        Me.new_inv.TabIndex = 37
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'totA
        '
        Me.totA.Enabled = False
        Me.totA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totA.Location = New System.Drawing.Point(1073, 638)
        Me.totA.Name = "totA"
        Me.totA.Size = New System.Drawing.Size(87, 22)
        Me.totA.TabIndex = 1437
        Me.totA.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(4, 464)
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
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(829, 461)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 1446
        Me.dgSum.Text = "Sum of Selected Item"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1097, 504)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 6016
        Me.Label4.Text = "Labour Cost"
        '
        'Lcost
        '
        Me.Lcost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lcost.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lcost.Location = New System.Drawing.Point(1186, 500)
        Me.Lcost.Name = "Lcost"
        Me.Lcost.Size = New System.Drawing.Size(93, 22)
        Me.Lcost.TabIndex = 5021
        Me.Lcost.Text = "0"
        Me.Lcost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Lcost.WordWrap = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(1142, 444)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(34, 16)
        Me.Label43.TabIndex = 6022
        Me.Label43.Text = "TDS"
        '
        'tds
        '
        Me.tds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tds.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tds.Location = New System.Drawing.Point(1185, 441)
        Me.tds.Name = "tds"
        Me.tds.Size = New System.Drawing.Size(93, 22)
        Me.tds.TabIndex = 5012
        Me.tds.Text = "0"
        Me.tds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tds.WordWrap = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(1142, 418)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(34, 16)
        Me.Label46.TabIndex = 6019
        Me.Label46.Text = "TCS"
        '
        'tcs
        '
        Me.tcs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tcs.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcs.Location = New System.Drawing.Point(1185, 414)
        Me.tcs.Name = "tcs"
        Me.tcs.Size = New System.Drawing.Size(94, 22)
        Me.tcs.TabIndex = 5011
        Me.tcs.Text = "0"
        Me.tcs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PurchaseRiceReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1302, 749)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.tds)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.tcs)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lcost)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.print)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.rd33)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.other_loca)
        Me.Controls.Add(Me.insu)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.fri)
        Me.Controls.Add(Me.rd22)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.totQ)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.rd11)
        Me.Controls.Add(Me.post_gb)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.fAmt)
        Me.Controls.Add(Me.viewPO)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.po_no)
        Me.Controls.Add(Me.bag)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.showAll)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.finalS)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.totA)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.dg1)
        Me.Name = "PurchaseRiceReturn"
        Me.Text = "Return Purchase Item"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.pur_gb1.ResumeLayout(False)
        Me.pur_gb1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.post_gb.ResumeLayout(False)
        Me.post_gb.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
