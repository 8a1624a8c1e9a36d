Partial Class SaleOthersAttaGST
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.rou = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.climit = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.excrt = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.excrtNote = New System.Windows.Forms.TextBox()
        Me.buyerSet = New System.Windows.Forms.Button()
        Me.dueCalc = New System.Windows.Forms.Button()
        Me.panPrint = New System.Windows.Forms.Panel()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.dAmt = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dCrt = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.dMob = New System.Windows.Forms.TextBox()
        Me.dNam = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tno = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lessFrei = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TotProAmt = New System.Windows.Forms.TextBox()
        Me.rOff = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.fAmt = New System.Windows.Forms.TextBox()
        Me.gstNo = New System.Windows.Forms.ComboBox()
        Me.code = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.updat = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.bNam = New System.Windows.Forms.ComboBox()
        Me.saveMaster = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.bMob = New System.Windows.Forms.TextBox()
        Me.cDELETE = New System.Windows.Forms.Button()
        Me.cdat = New System.Windows.Forms.DateTimePicker()
        Me.pur_gb1 = New System.Windows.Forms.GroupBox()
        Me.cb1 = New System.Windows.Forms.CheckBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.pcFrei = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.pcFreiAmt = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.perC = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.CBpc = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Epc = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Spc = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Scrt = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.lea = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.leaAmt = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.pro = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.proP = New System.Windows.Forms.TextBox()
        Me.promoCh = New System.Windows.Forms.CheckBox()
        Me.proAmt = New System.Windows.Forms.TextBox()
        Me.pcLea = New System.Windows.Forms.TextBox()
        Me.pcSam = New System.Windows.Forms.TextBox()
        Me.pcFre = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.amt = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.gtot = New System.Windows.Forms.TextBox()
        Me.vno = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.box = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.bas = New System.Windows.Forms.TextBox()
        Me.crt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pc = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.rat = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.IGSTamt = New System.Windows.Forms.TextBox()
        Me.IGSTrat = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CGSTamt = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.SGSTamt = New System.Windows.Forms.TextBox()
        Me.ttax = New System.Windows.Forms.TextBox()
        Me.CGSTrat = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.SGSTrat = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.comm = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.mrp = New System.Windows.Forms.TextBox()
        Me.hsn = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.delete_item = New System.Windows.Forms.Button()
        Me.bsave_1 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.bAdd = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.state = New System.Windows.Forms.ComboBox()
        Me.finalS = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.upMemo = New System.Windows.Forms.Button()
        Me.downMemo = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cNo = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.rd33 = New System.Windows.Forms.RadioButton()
        Me.rd22 = New System.Windows.Forms.RadioButton()
        Me.rd11 = New System.Windows.Forms.RadioButton()
        Me.sTy = New System.Windows.Forms.ComboBox()
        Me.lna = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.shipTo = New System.Windows.Forms.ComboBox()
        Me.crem = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.totPeri = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.rd2 = New System.Windows.Forms.RadioButton()
        Me.rd1 = New System.Windows.Forms.RadioButton()
        Me.bal = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.toBal = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Sal = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.comm1 = New System.Windows.Forms.ComboBox()
        Me.totType = New System.Windows.Forms.Button()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.totSeller = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.newPrint = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.BillSumm = New System.Windows.Forms.Button()
        Me.cnew = New System.Windows.Forms.Button()
        Me.lessRat = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.creaSunCr = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lnagrp = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.showAll = New System.Windows.Forms.Button()
        Me.tTy = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SAVE = New System.Windows.Forms.Button()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.Tcrt = New System.Windows.Forms.TextBox()
        Me.co = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.new_inv = New System.Windows.Forms.Button()
        Me.Tamt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.co2 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.PanelBankto = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.toBan = New System.Windows.Forms.ComboBox()
        Me.idno = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.toAcno = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.LA1 = New System.Windows.Forms.Label()
        Me.Tpc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Tgst = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.CreditPerCrate = New System.Windows.Forms.TextBox()
        Me.crVou = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.CreditPerPC = New System.Windows.Forms.TextBox()
        Me.pcVou = New System.Windows.Forms.TextBox()
        Me.Panel11.SuspendLayout()
        Me.panPrint.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pur_gb1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBankto.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.dAmt)
        Me.Panel11.Controls.Add(Me.Label30)
        Me.Panel11.Controls.Add(Me.dCrt)
        Me.Panel11.Controls.Add(Me.Label24)
        Me.Panel11.Controls.Add(Me.Panel8)
        Me.Panel11.Controls.Add(Me.Panel7)
        Me.Panel11.Controls.Add(Me.gstNo)
        Me.Panel11.Controls.Add(Me.code)
        Me.Panel11.Controls.Add(Me.Label67)
        Me.Panel11.Controls.Add(Me.updat)
        Me.Panel11.Controls.Add(Me.Label58)
        Me.Panel11.Controls.Add(Me.Button5)
        Me.Panel11.Controls.Add(Me.bNam)
        Me.Panel11.Controls.Add(Me.saveMaster)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.bMob)
        Me.Panel11.Controls.Add(Me.cDELETE)
        Me.Panel11.Controls.Add(Me.cdat)
        Me.Panel11.Controls.Add(Me.pur_gb1)
        Me.Panel11.Controls.Add(Me.Label15)
        Me.Panel11.Controls.Add(Me.bAdd)
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Controls.Add(Me.state)
        Me.Panel11.Controls.Add(Me.Label9)
        Me.Panel11.Controls.Add(Me.upMemo)
        Me.Panel11.Controls.Add(Me.downMemo)
        Me.Panel11.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.cNo)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.rou)
        Me.Panel11.Controls.Add(Me.Label42)
        Me.Panel11.Controls.Add(Me.climit)
        Me.Panel11.Controls.Add(Me.Label78)
        Me.Panel11.Controls.Add(Me.excrt)
        Me.Panel11.Controls.Add(Me.Label80)
        Me.Panel11.Controls.Add(Me.excrtNote)
        Me.Panel11.Controls.Add(Me.buyerSet)
        Me.Panel11.Controls.Add(Me.dueCalc)
        Me.Panel11.Controls.Add(Me.panPrint)
        Me.Panel11.Location = New System.Drawing.Point(0, 36)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1358, 372)
        Me.Panel11.TabIndex = 1430
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 148)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(41, 13)
        Me.Label43.TabIndex = 20001
        Me.Label43.Text = "Route :"
        '
        'rou
        '
        Me.rou.FormattingEnabled = True
        Me.rou.Location = New System.Drawing.Point(60, 145)
        Me.rou.Name = "rou"
        Me.rou.Size = New System.Drawing.Size(150, 21)
        Me.rou.TabIndex = 20002
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(225, 148)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(76, 13)
        Me.Label42.TabIndex = 20003
        Me.Label42.Text = "Credit Limit :"
        '
        'climit
        '
        Me.climit.Location = New System.Drawing.Point(305, 145)
        Me.climit.Name = "climit"
        Me.climit.Size = New System.Drawing.Size(75, 20)
        Me.climit.TabIndex = 20004
        Me.climit.Text = "0"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(395, 148)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(71, 13)
        Me.Label78.TabIndex = 20005
        Me.Label78.Text = "Extra Crate :"
        '
        'excrt
        '
        Me.excrt.Location = New System.Drawing.Point(470, 145)
        Me.excrt.Name = "excrt"
        Me.excrt.Size = New System.Drawing.Size(57, 20)
        Me.excrt.TabIndex = 20006
        Me.excrt.Text = "0"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(540, 148)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(96, 13)
        Me.Label80.TabIndex = 20007
        Me.Label80.Text = "Extra Crate Note :"
        '
        'excrtNote
        '
        Me.excrtNote.Location = New System.Drawing.Point(640, 145)
        Me.excrtNote.Name = "excrtNote"
        Me.excrtNote.Size = New System.Drawing.Size(200, 20)
        Me.excrtNote.TabIndex = 20008
        Me.excrtNote.Text = ""
        '
        'buyerSet
        '
        Me.buyerSet.BackColor = System.Drawing.Color.Cyan
        Me.buyerSet.Location = New System.Drawing.Point(566, 78)
        Me.buyerSet.Name = "buyerSet"
        Me.buyerSet.Size = New System.Drawing.Size(109, 23)
        Me.buyerSet.TabIndex = 20009
        Me.buyerSet.Text = "Buyer Setting"
        Me.buyerSet.UseVisualStyleBackColor = False
        '
        'dueCalc
        '
        Me.dueCalc.BackColor = System.Drawing.Color.Cyan
        Me.dueCalc.Location = New System.Drawing.Point(765, 106)
        Me.dueCalc.Name = "dueCalc"
        Me.dueCalc.Size = New System.Drawing.Size(110, 26)
        Me.dueCalc.TabIndex = 20010
        Me.dueCalc.Text = "Calculate Dues"
        Me.dueCalc.UseVisualStyleBackColor = False
        '
        'panPrint
        '
        Me.panPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panPrint.Controls.Add(Me.Button12)
        Me.panPrint.Controls.Add(Me.Button6)
        Me.panPrint.Location = New System.Drawing.Point(850, 140)
        Me.panPrint.Name = "panPrint"
        Me.panPrint.Size = New System.Drawing.Size(180, 33)
        Me.panPrint.TabIndex = 20011
        Me.panPrint.Visible = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Cyan
        Me.Button12.Location = New System.Drawing.Point(117, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 26)
        Me.Button12.TabIndex = 20012
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = False
        Me.Button12.Visible = False
        '
        'dAmt
        '
        Me.dAmt.Enabled = False
        Me.dAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dAmt.ForeColor = System.Drawing.Color.Red
        Me.dAmt.Location = New System.Drawing.Point(670, 111)
        Me.dAmt.Name = "dAmt"
        Me.dAmt.Size = New System.Drawing.Size(88, 20)
        Me.dAmt.TabIndex = 9052
        Me.dAmt.Text = "0"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(580, 112)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(86, 16)
        Me.Label30.TabIndex = 9051
        Me.Label30.Text = "Due Amount"
        '
        'dCrt
        '
        Me.dCrt.Enabled = False
        Me.dCrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dCrt.ForeColor = System.Drawing.Color.Red
        Me.dCrt.Location = New System.Drawing.Point(517, 110)
        Me.dCrt.Name = "dCrt"
        Me.dCrt.Size = New System.Drawing.Size(57, 20)
        Me.dCrt.TabIndex = 9050
        Me.dCrt.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(430, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 16)
        Me.Label24.TabIndex = 9049
        Me.Label24.Text = "Due CRATE"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.dMob)
        Me.Panel8.Controls.Add(Me.dNam)
        Me.Panel8.Controls.Add(Me.Label71)
        Me.Panel8.Controls.Add(Me.Label68)
        Me.Panel8.Controls.Add(Me.Label65)
        Me.Panel8.Controls.Add(Me.tno)
        Me.Panel8.Location = New System.Drawing.Point(707, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(278, 99)
        Me.Panel8.TabIndex = 9048
        Me.Panel8.Visible = False
        '
        'dMob
        '
        Me.dMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dMob.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dMob.Location = New System.Drawing.Point(91, 70)
        Me.dMob.Name = "dMob"
        Me.dMob.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.dMob.Size = New System.Drawing.Size(175, 20)
        Me.dMob.TabIndex = 9049
        '
        'dNam
        '
        Me.dNam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNam.FormatString = "N0"
        Me.dNam.FormattingEnabled = True
        Me.dNam.Location = New System.Drawing.Point(91, 41)
        Me.dNam.Name = "dNam"
        Me.dNam.Size = New System.Drawing.Size(175, 22)
        Me.dNam.TabIndex = 8003
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(7, 70)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(80, 14)
        Me.Label71.TabIndex = 5042
        Me.Label71.Text = "Driver Mobile"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(8, 42)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(74, 14)
        Me.Label68.TabIndex = 5039
        Me.Label68.Text = "Driver Name"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(7, 15)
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
        Me.tno.Location = New System.Drawing.Point(116, 10)
        Me.tno.Name = "tno"
        Me.tno.Size = New System.Drawing.Size(150, 22)
        Me.tno.TabIndex = 106
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(432, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 43)
        Me.Button1.TabIndex = 5049
        Me.Button1.Text = "Print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Invoice"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.Controls.Add(Me.rOff)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.Label28)
        Me.Panel7.Controls.Add(Me.fAmt)
        Me.Panel7.Controls.Add(Me.finalS)
        Me.Panel7.Controls.Add(Me.Label74)
        Me.Panel7.Controls.Add(Me.lessFrei)
        Me.Panel7.Controls.Add(Me.Label64)
        Me.Panel7.Controls.Add(Me.TotProAmt)
        Me.Panel7.Location = New System.Drawing.Point(1193, 175)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(160, 195)
        Me.Panel7.TabIndex = 9047
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(5, 36)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(66, 13)
        Me.Label74.TabIndex = 20013
        Me.Label74.Text = "Less Freight"
        '
        'lessFrei
        '
        Me.lessFrei.Location = New System.Drawing.Point(80, 33)
        Me.lessFrei.Name = "lessFrei"
        Me.lessFrei.Size = New System.Drawing.Size(50, 20)
        Me.lessFrei.TabIndex = 20014
        Me.lessFrei.Text = "0"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(5, 62)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(61, 13)
        Me.Label64.TabIndex = 20015
        Me.Label64.Text = "Total Promo"
        '
        'TotProAmt
        '
        Me.TotProAmt.Location = New System.Drawing.Point(80, 59)
        Me.TotProAmt.Name = "TotProAmt"
        Me.TotProAmt.Size = New System.Drawing.Size(50, 20)
        Me.TotProAmt.TabIndex = 20016
        Me.TotProAmt.Text = "0"
        '
        'rOff
        '
        Me.rOff.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rOff.Location = New System.Drawing.Point(76, 9)
        Me.rOff.Name = "rOff"
        Me.rOff.Size = New System.Drawing.Size(41, 21)
        Me.rOff.TabIndex = 870
        Me.rOff.Text = "0"
        Me.rOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Enabled = False
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 86)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(66, 18)
        Me.Label32.TabIndex = 5120
        Me.Label32.Text = "Net Amt."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(9, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(61, 15)
        Me.Label28.TabIndex = 5048
        Me.Label28.Text = "Round off"
        '
        'fAmt
        '
        Me.fAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fAmt.Location = New System.Drawing.Point(15, 107)
        Me.fAmt.Name = "fAmt"
        Me.fAmt.Size = New System.Drawing.Size(102, 22)
        Me.fAmt.TabIndex = 8090
        '
        'gstNo
        '
        Me.gstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gstNo.FormatString = "N0"
        Me.gstNo.FormattingEnabled = True
        Me.gstNo.Location = New System.Drawing.Point(124, 116)
        Me.gstNo.Name = "gstNo"
        Me.gstNo.Size = New System.Drawing.Size(227, 23)
        Me.gstNo.TabIndex = 5036
        Me.gstNo.Visible = False
        '
        'code
        '
        Me.code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.code.FormatString = "N0"
        Me.code.FormattingEnabled = True
        Me.code.Location = New System.Drawing.Point(308, 87)
        Me.code.Name = "code"
        Me.code.Size = New System.Drawing.Size(43, 23)
        Me.code.TabIndex = 5035
        Me.code.Text = "19"
        Me.code.Visible = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(268, 92)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(36, 15)
        Me.Label67.TabIndex = 5034
        Me.Label67.Text = "Code"
        Me.Label67.Visible = False
        '
        'updat
        '
        Me.updat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.updat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updat.Location = New System.Drawing.Point(1034, 59)
        Me.updat.Name = "updat"
        Me.updat.Size = New System.Drawing.Size(112, 37)
        Me.updat.TabIndex = 3013
        Me.updat.Text = "Update  Order"
        Me.updat.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(10, 91)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(112, 15)
        Me.Label58.TabIndex = 5033
        Me.Label58.Text = "Party State Name :"
        Me.Label58.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Lime
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(566, 47)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(109, 23)
        Me.Button5.TabIndex = 5027
        Me.Button5.Text = "Create  Ledger"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'bNam
        '
        Me.bNam.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNam.FormatString = "N0"
        Me.bNam.FormattingEnabled = True
        Me.bNam.Location = New System.Drawing.Point(332, 8)
        Me.bNam.Name = "bNam"
        Me.bNam.Size = New System.Drawing.Size(343, 23)
        Me.bNam.TabIndex = 5030
        '
        'saveMaster
        '
        Me.saveMaster.BackColor = System.Drawing.Color.Lime
        Me.saveMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveMaster.Location = New System.Drawing.Point(1034, 6)
        Me.saveMaster.Name = "saveMaster"
        Me.saveMaster.Size = New System.Drawing.Size(112, 47)
        Me.saveMaster.TabIndex = 3014
        Me.saveMaster.Text = "Save Order"
        Me.saveMaster.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(378, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 15)
        Me.Label10.TabIndex = 1421
        Me.Label10.Text = "Mobile"
        '
        'bMob
        '
        Me.bMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bMob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bMob.Location = New System.Drawing.Point(430, 84)
        Me.bMob.Name = "bMob"
        Me.bMob.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.bMob.Size = New System.Drawing.Size(124, 21)
        Me.bMob.TabIndex = 108
        '
        'cDELETE
        '
        Me.cDELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cDELETE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cDELETE.Location = New System.Drawing.Point(1034, 102)
        Me.cDELETE.Name = "cDELETE"
        Me.cDELETE.Size = New System.Drawing.Size(112, 37)
        Me.cDELETE.TabIndex = 43
        Me.cDELETE.Text = "Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Order"
        Me.cDELETE.UseVisualStyleBackColor = False
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(86, 47)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(107, 21)
        Me.cdat.TabIndex = 9
        '
        'pur_gb1
        '
        Me.pur_gb1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pur_gb1.Controls.Add(Me.pcLea)
        Me.pur_gb1.Controls.Add(Me.pcSam)
        Me.pur_gb1.Controls.Add(Me.pcFre)
        Me.pur_gb1.Controls.Add(Me.Label37)
        Me.pur_gb1.Controls.Add(Me.Label35)
        Me.pur_gb1.Controls.Add(Me.Label34)
        Me.pur_gb1.Controls.Add(Me.amt)
        Me.pur_gb1.Controls.Add(Me.Label19)
        Me.pur_gb1.Controls.Add(Me.gtot)
        Me.pur_gb1.Controls.Add(Me.vno)
        Me.pur_gb1.Controls.Add(Me.Label25)
        Me.pur_gb1.Controls.Add(Me.box)
        Me.pur_gb1.Controls.Add(Me.Label57)
        Me.pur_gb1.Controls.Add(Me.Label45)
        Me.pur_gb1.Controls.Add(Me.Label69)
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
        Me.pur_gb1.Controls.Add(Me.cb1)
        Me.pur_gb1.Controls.Add(Me.Button11)
        Me.pur_gb1.Controls.Add(Me.Label75)
        Me.pur_gb1.Controls.Add(Me.pcFrei)
        Me.pur_gb1.Controls.Add(Me.Label76)
        Me.pur_gb1.Controls.Add(Me.pcFreiAmt)
        Me.pur_gb1.Controls.Add(Me.Label56)
        Me.pur_gb1.Controls.Add(Me.perC)
        Me.pur_gb1.Controls.Add(Me.Label77)
        Me.pur_gb1.Controls.Add(Me.CBpc)
        Me.pur_gb1.Controls.Add(Me.Label72)
        Me.pur_gb1.Controls.Add(Me.Epc)
        Me.pur_gb1.Controls.Add(Me.Label70)
        Me.pur_gb1.Controls.Add(Me.Spc)
        Me.pur_gb1.Controls.Add(Me.Label73)
        Me.pur_gb1.Controls.Add(Me.Scrt)
        Me.pur_gb1.Controls.Add(Me.Label60)
        Me.pur_gb1.Controls.Add(Me.lea)
        Me.pur_gb1.Controls.Add(Me.Label61)
        Me.pur_gb1.Controls.Add(Me.leaAmt)
        Me.pur_gb1.Controls.Add(Me.Label59)
        Me.pur_gb1.Controls.Add(Me.pro)
        Me.pur_gb1.Controls.Add(Me.Label79)
        Me.pur_gb1.Controls.Add(Me.proP)
        Me.pur_gb1.Controls.Add(Me.promoCh)
        Me.pur_gb1.Controls.Add(Me.proAmt)
        Me.pur_gb1.Location = New System.Drawing.Point(0, 175)
        Me.pur_gb1.Name = "pur_gb1"
        Me.pur_gb1.Size = New System.Drawing.Size(1188, 190)
        Me.pur_gb1.TabIndex = 1444
        Me.pur_gb1.TabStop = False
        Me.pur_gb1.Visible = False
        '
        'cb1
        '
        Me.cb1.AutoSize = True
        Me.cb1.Checked = True
        Me.cb1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb1.Location = New System.Drawing.Point(10, 104)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(122, 17)
        Me.cb1.TabIndex = 20017
        Me.cb1.Text = "Apply Buyer Terms"
        Me.cb1.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Cyan
        Me.Button11.Location = New System.Drawing.Point(10, 128)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(110, 26)
        Me.Button11.TabIndex = 20018
        Me.Button11.Text = "Today's Order"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(300, 128)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(66, 13)
        Me.Label75.TabIndex = 20019
        Me.Label75.Text = "Freight PC :"
        '
        'pcFrei
        '
        Me.pcFrei.Location = New System.Drawing.Point(380, 125)
        Me.pcFrei.Name = "pcFrei"
        Me.pcFrei.Size = New System.Drawing.Size(67, 20)
        Me.pcFrei.TabIndex = 20020
        Me.pcFrei.Text = "0"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(290, 151)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(76, 13)
        Me.Label76.TabIndex = 20021
        Me.Label76.Text = "Freight Amt. :"
        '
        'pcFreiAmt
        '
        Me.pcFreiAmt.Location = New System.Drawing.Point(380, 148)
        Me.pcFreiAmt.Name = "pcFreiAmt"
        Me.pcFreiAmt.Size = New System.Drawing.Size(67, 20)
        Me.pcFreiAmt.TabIndex = 20022
        Me.pcFreiAmt.Text = "0"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(460, 61)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(56, 13)
        Me.Label56.TabIndex = 20023
        Me.Label56.Text = "PC/Crate :"
        '
        'perC
        '
        Me.perC.Location = New System.Drawing.Point(545, 58)
        Me.perC.Name = "perC"
        Me.perC.Size = New System.Drawing.Size(55, 20)
        Me.perC.TabIndex = 20024
        Me.perC.Text = "0"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(460, 85)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(76, 13)
        Me.Label77.TabIndex = 20025
        Me.Label77.Text = "Crate/Box PC :"
        '
        'CBpc
        '
        Me.CBpc.Location = New System.Drawing.Point(545, 82)
        Me.CBpc.Name = "CBpc"
        Me.CBpc.Size = New System.Drawing.Size(55, 20)
        Me.CBpc.TabIndex = 20026
        Me.CBpc.Text = "0"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(460, 109)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(56, 13)
        Me.Label72.TabIndex = 20027
        Me.Label72.Text = "Extra PC :"
        '
        'Epc
        '
        Me.Epc.Location = New System.Drawing.Point(545, 106)
        Me.Epc.Name = "Epc"
        Me.Epc.Size = New System.Drawing.Size(55, 20)
        Me.Epc.TabIndex = 20028
        Me.Epc.Text = "0"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(460, 133)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(56, 13)
        Me.Label70.TabIndex = 20029
        Me.Label70.Text = "Stock PC :"
        '
        'Spc
        '
        Me.Spc.Location = New System.Drawing.Point(545, 130)
        Me.Spc.Name = "Spc"
        Me.Spc.Size = New System.Drawing.Size(55, 20)
        Me.Spc.TabIndex = 20030
        Me.Spc.Text = "0"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(460, 157)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(71, 13)
        Me.Label73.TabIndex = 20031
        Me.Label73.Text = "Stock Crate :"
        '
        'Scrt
        '
        Me.Scrt.Location = New System.Drawing.Point(545, 154)
        Me.Scrt.Name = "Scrt"
        Me.Scrt.Size = New System.Drawing.Size(55, 20)
        Me.Scrt.TabIndex = 20032
        Me.Scrt.Text = "0"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(610, 61)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(61, 13)
        Me.Label60.TabIndex = 20033
        Me.Label60.Text = "Leakage % :"
        '
        'lea
        '
        Me.lea.Location = New System.Drawing.Point(700, 58)
        Me.lea.Name = "lea"
        Me.lea.Size = New System.Drawing.Size(55, 20)
        Me.lea.TabIndex = 20034
        Me.lea.Text = "0"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(610, 85)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(76, 13)
        Me.Label61.TabIndex = 20035
        Me.Label61.Text = "Leakage Amt. :"
        '
        'leaAmt
        '
        Me.leaAmt.Location = New System.Drawing.Point(700, 82)
        Me.leaAmt.Name = "leaAmt"
        Me.leaAmt.Size = New System.Drawing.Size(55, 20)
        Me.leaAmt.TabIndex = 20036
        Me.leaAmt.Text = "0"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(610, 109)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(81, 13)
        Me.Label59.TabIndex = 20037
        Me.Label59.Text = "Promo / Crate :"
        '
        'pro
        '
        Me.pro.Location = New System.Drawing.Point(700, 106)
        Me.pro.Name = "pro"
        Me.pro.Size = New System.Drawing.Size(55, 20)
        Me.pro.TabIndex = 20038
        Me.pro.Text = "0"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(610, 133)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(51, 13)
        Me.Label79.TabIndex = 20039
        Me.Label79.Text = "Promo % :"
        '
        'proP
        '
        Me.proP.Location = New System.Drawing.Point(700, 130)
        Me.proP.Name = "proP"
        Me.proP.Size = New System.Drawing.Size(55, 20)
        Me.proP.TabIndex = 20040
        Me.proP.Text = "0"
        '
        'promoCh
        '
        Me.promoCh.AutoSize = True
        Me.promoCh.Checked = True
        Me.promoCh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.promoCh.Location = New System.Drawing.Point(610, 156)
        Me.promoCh.Name = "promoCh"
        Me.promoCh.Size = New System.Drawing.Size(110, 17)
        Me.promoCh.TabIndex = 20041
        Me.promoCh.Text = "Promo per Crate"
        Me.promoCh.UseVisualStyleBackColor = True
        '
        'proAmt
        '
        Me.proAmt.Location = New System.Drawing.Point(685, 30)
        Me.proAmt.Name = "proAmt"
        Me.proAmt.Size = New System.Drawing.Size(57, 20)
        Me.proAmt.TabIndex = 20042
        Me.proAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.proAmt.Text = "0"
        '
        'pcLea
        '
        Me.pcLea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcLea.ForeColor = System.Drawing.Color.Black
        Me.pcLea.Location = New System.Drawing.Point(380, 102)
        Me.pcLea.Name = "pcLea"
        Me.pcLea.Size = New System.Drawing.Size(67, 20)
        Me.pcLea.TabIndex = 8096
        Me.pcLea.Text = "0"
        Me.pcLea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pcSam
        '
        Me.pcSam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcSam.ForeColor = System.Drawing.Color.Black
        Me.pcSam.Location = New System.Drawing.Point(380, 79)
        Me.pcSam.Name = "pcSam"
        Me.pcSam.Size = New System.Drawing.Size(67, 20)
        Me.pcSam.TabIndex = 8095
        Me.pcSam.Text = "0"
        Me.pcSam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pcFre
        '
        Me.pcFre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcFre.ForeColor = System.Drawing.Color.Black
        Me.pcFre.Location = New System.Drawing.Point(380, 56)
        Me.pcFre.Name = "pcFre"
        Me.pcFre.Size = New System.Drawing.Size(67, 20)
        Me.pcFre.TabIndex = 8094
        Me.pcFre.Text = "0"
        Me.pcFre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Enabled = False
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(196, 101)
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
        Me.Label35.Location = New System.Drawing.Point(255, 79)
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
        Me.Label34.Location = New System.Drawing.Point(273, 57)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(104, 15)
        Me.Label34.TabIndex = 8091
        Me.Label34.Text = "No of Free PC :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(608, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 16)
        Me.Label19.TabIndex = 8011
        Me.Label19.Text = "Amount"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gtot
        '
        Me.gtot.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gtot.Location = New System.Drawing.Point(1022, 57)
        Me.gtot.Name = "gtot"
        Me.gtot.Size = New System.Drawing.Size(98, 25)
        Me.gtot.TabIndex = 8061
        '
        'vno
        '
        Me.vno.Enabled = False
        Me.vno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vno.FormattingEnabled = True
        Me.vno.Location = New System.Drawing.Point(83, 159)
        Me.vno.Name = "vno"
        Me.vno.Size = New System.Drawing.Size(48, 22)
        Me.vno.TabIndex = 1773
        Me.vno.Text = "0"
        Me.vno.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Enabled = False
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 162)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 14)
        Me.Label25.TabIndex = 1774
        Me.Label25.Text = "Voucher No."
        Me.Label25.Visible = False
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
        Me.Label45.Location = New System.Drawing.Point(1027, 31)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(98, 16)
        Me.Label45.TabIndex = 3016
        Me.Label45.Text = "Amt. After Tax"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(682, 8)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(64, 15)
        Me.Label69.TabIndex = 3114
        Me.Label69.Text = "Less Amt."
        '
        'bas
        '
        Me.bas.BackColor = System.Drawing.Color.White
        Me.bas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bas.Location = New System.Drawing.Point(753, 28)
        Me.bas.Name = "bas"
        Me.bas.Size = New System.Drawing.Size(77, 22)
        Me.bas.TabIndex = 8080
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
        'amt
        '
        Me.amt.BackColor = System.Drawing.Color.White
        Me.amt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt.Location = New System.Drawing.Point(599, 28)
        Me.amt.Name = "amt"
        Me.amt.Size = New System.Drawing.Size(77, 22)
        Me.amt.TabIndex = 8060
        Me.amt.Text = "0"
        Me.amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Label47.Location = New System.Drawing.Point(762, 6)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(55, 16)
        Me.Label47.TabIndex = 3020
        Me.Label47.Text = "D.Basic"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rat
        '
        Me.rat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat.Location = New System.Drawing.Point(526, 30)
        Me.rat.Name = "rat"
        Me.rat.Size = New System.Drawing.Size(65, 20)
        Me.rat.TabIndex = 8050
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
        Me.Panel4.Location = New System.Drawing.Point(835, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(181, 141)
        Me.Panel4.TabIndex = 8090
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
        Me.IGSTamt.TabIndex = 8052
        Me.IGSTamt.Text = "0"
        '
        'IGSTrat
        '
        Me.IGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGSTrat.Location = New System.Drawing.Point(46, 79)
        Me.IGSTrat.Name = "IGSTrat"
        Me.IGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTrat.Size = New System.Drawing.Size(39, 20)
        Me.IGSTrat.TabIndex = 8022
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
        Me.CGSTamt.TabIndex = 8030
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
        Me.SGSTamt.TabIndex = 8050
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
        Me.ttax.TabIndex = 8060
        Me.ttax.Text = "0"
        '
        'CGSTrat
        '
        Me.CGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CGSTrat.Location = New System.Drawing.Point(46, 26)
        Me.CGSTrat.Name = "CGSTrat"
        Me.CGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTrat.Size = New System.Drawing.Size(41, 20)
        Me.CGSTrat.TabIndex = 8020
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
        Me.SGSTrat.TabIndex = 8021
        Me.SGSTrat.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(536, 9)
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
        Me.mrp.Size = New System.Drawing.Size(65, 20)
        Me.mrp.TabIndex = 8040
        Me.mrp.Text = "0"
        Me.mrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'hsn
        '
        Me.hsn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hsn.Location = New System.Drawing.Point(10, 78)
        Me.hsn.Name = "hsn"
        Me.hsn.Size = New System.Drawing.Size(93, 20)
        Me.hsn.TabIndex = 805
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 1417
        Me.Label5.Text = "HSN Code"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(468, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 16)
        Me.Label6.TabIndex = 1418
        Me.Label6.Text = "MRP"
        '
        'delete_item
        '
        Me.delete_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.delete_item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delete_item.Location = New System.Drawing.Point(1119, 96)
        Me.delete_item.Name = "delete_item"
        Me.delete_item.Size = New System.Drawing.Size(63, 41)
        Me.delete_item.TabIndex = 56
        Me.delete_item.Text = " Delete Item"
        Me.delete_item.UseVisualStyleBackColor = False
        '
        'bsave_1
        '
        Me.bsave_1.BackColor = System.Drawing.Color.Lime
        Me.bsave_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bsave_1.Location = New System.Drawing.Point(1030, 94)
        Me.bsave_1.Name = "bsave_1"
        Me.bsave_1.Size = New System.Drawing.Size(71, 46)
        Me.bsave_1.TabIndex = 832
        Me.bsave_1.Text = "Save Item"
        Me.bsave_1.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(19, 119)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 15)
        Me.Label15.TabIndex = 1453
        Me.Label15.Text = "Party GSTIN/UIN :"
        Me.Label15.Visible = False
        '
        'bAdd
        '
        Me.bAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAdd.Location = New System.Drawing.Point(332, 47)
        Me.bAdd.Multiline = True
        Me.bAdd.Name = "bAdd"
        Me.bAdd.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.bAdd.Size = New System.Drawing.Size(225, 31)
        Me.bAdd.TabIndex = 108
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(265, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 15)
        Me.Label8.TabIndex = 1441
        Me.Label8.Text = "Address :"
        '
        'state
        '
        Me.state.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.state.FormatString = "N0"
        Me.state.FormattingEnabled = True
        Me.state.Location = New System.Drawing.Point(123, 87)
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(139, 23)
        Me.state.TabIndex = 103
        Me.state.Text = "West Bengal"
        Me.state.Visible = False
        '
        'finalS
        '
        Me.finalS.BackColor = System.Drawing.Color.Lime
        Me.finalS.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finalS.Location = New System.Drawing.Point(41, 136)
        Me.finalS.Name = "finalS"
        Me.finalS.Size = New System.Drawing.Size(76, 50)
        Me.finalS.TabIndex = 8100
        Me.finalS.Text = "Finalize" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Order"
        Me.finalS.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(250, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 15)
        Me.Label9.TabIndex = 1440
        Me.Label9.Text = "Party Name :"
        '
        'upMemo
        '
        Me.upMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.upMemo.Location = New System.Drawing.Point(181, 12)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1412
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.downMemo.Location = New System.Drawing.Point(154, 12)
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
        Me.Label21.Location = New System.Drawing.Point(7, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 15)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Order Date :"
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(87, 11)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(59, 23)
        Me.cNo.TabIndex = 100
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(21, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 15)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Order No.:"
        '
        'rd33
        '
        Me.rd33.AutoSize = True
        Me.rd33.Checked = True
        Me.rd33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd33.Location = New System.Drawing.Point(431, 497)
        Me.rd33.Name = "rd33"
        Me.rd33.Size = New System.Drawing.Size(67, 20)
        Me.rd33.TabIndex = 2371
        Me.rd33.TabStop = True
        Me.rd33.Text = "Credit"
        Me.rd33.UseVisualStyleBackColor = True
        Me.rd33.Visible = False
        '
        'rd22
        '
        Me.rd22.AutoSize = True
        Me.rd22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd22.Location = New System.Drawing.Point(431, 463)
        Me.rd22.Name = "rd22"
        Me.rd22.Size = New System.Drawing.Size(121, 20)
        Me.rd22.TabIndex = 2385
        Me.rd22.Text = "NEFT / RTGS"
        Me.rd22.UseVisualStyleBackColor = True
        Me.rd22.Visible = False
        '
        'rd11
        '
        Me.rd11.AutoSize = True
        Me.rd11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd11.Location = New System.Drawing.Point(431, 436)
        Me.rd11.Name = "rd11"
        Me.rd11.Size = New System.Drawing.Size(61, 20)
        Me.rd11.TabIndex = 2369
        Me.rd11.Text = "Cash"
        Me.rd11.UseVisualStyleBackColor = True
        Me.rd11.Visible = False
        '
        'sTy
        '
        Me.sTy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sTy.FormatString = "N0"
        Me.sTy.FormattingEnabled = True
        Me.sTy.Location = New System.Drawing.Point(137, 463)
        Me.sTy.Name = "sTy"
        Me.sTy.Size = New System.Drawing.Size(128, 21)
        Me.sTy.TabIndex = 810
        Me.sTy.Visible = False
        '
        'lna
        '
        Me.lna.Enabled = False
        Me.lna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lna.FormatString = "N0"
        Me.lna.FormattingEnabled = True
        Me.lna.Location = New System.Drawing.Point(297, 462)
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
        Me.Label29.Location = New System.Drawing.Point(300, 443)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 15)
        Me.Label29.TabIndex = 2375
        Me.Label29.Text = "To  Ledgers :"
        Me.Label29.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(158, 442)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 16)
        Me.Label22.TabIndex = 3113
        Me.Label22.Text = "Kg / Bag"
        Me.Label22.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(695, 490)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 15)
        Me.Label1.TabIndex = 5044
        Me.Label1.Text = "Shipped to:"
        Me.Label1.Visible = False
        '
        'shipTo
        '
        Me.shipTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shipTo.FormatString = "N0"
        Me.shipTo.FormattingEnabled = True
        Me.shipTo.Location = New System.Drawing.Point(785, 487)
        Me.shipTo.Name = "shipTo"
        Me.shipTo.Size = New System.Drawing.Size(117, 23)
        Me.shipTo.TabIndex = 5045
        Me.shipTo.Visible = False
        '
        'crem
        '
        Me.crem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crem.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crem.Location = New System.Drawing.Point(734, 432)
        Me.crem.Multiline = True
        Me.crem.Name = "crem"
        Me.crem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.crem.Size = New System.Drawing.Size(95, 89)
        Me.crem.TabIndex = 5050
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(731, 414)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(75, 14)
        Me.Label33.TabIndex = 5051
        Me.Label33.Text = "Return Note:"
        '
        'totPeri
        '
        Me.totPeri.BackColor = System.Drawing.Color.Yellow
        Me.totPeri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totPeri.Location = New System.Drawing.Point(705, 529)
        Me.totPeri.Name = "totPeri"
        Me.totPeri.Size = New System.Drawing.Size(74, 32)
        Me.totPeri.TabIndex = 433
        Me.totPeri.Text = "Total Sale in the Period"
        Me.totPeri.UseVisualStyleBackColor = False
        Me.totPeri.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(785, 529)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 29)
        Me.Button2.TabIndex = 1393
        Me.Button2.Text = "All Memo"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(69, 554)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(97, 16)
        Me.Label50.TabIndex = 1465
        Me.Label50.Text = "Account Type:"
        Me.Label50.Visible = False
        '
        'rd2
        '
        Me.rd2.AutoSize = True
        Me.rd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd2.Location = New System.Drawing.Point(226, 571)
        Me.rd2.Name = "rd2"
        Me.rd2.Size = New System.Drawing.Size(51, 20)
        Me.rd2.TabIndex = 1464
        Me.rd2.TabStop = True
        Me.rd2.Text = "C/A"
        Me.rd2.UseVisualStyleBackColor = True
        Me.rd2.Visible = False
        '
        'rd1
        '
        Me.rd1.AutoSize = True
        Me.rd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd1.Location = New System.Drawing.Point(172, 570)
        Me.rd1.Name = "rd1"
        Me.rd1.Size = New System.Drawing.Size(48, 20)
        Me.rd1.TabIndex = 1463
        Me.rd1.TabStop = True
        Me.rd1.Text = "OD"
        Me.rd1.UseVisualStyleBackColor = True
        Me.rd1.Visible = False
        '
        'bal
        '
        Me.bal.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bal.Location = New System.Drawing.Point(318, 568)
        Me.bal.Name = "bal"
        Me.bal.Size = New System.Drawing.Size(119, 22)
        Me.bal.TabIndex = 1435
        Me.bal.Visible = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(190, 515)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(115, 16)
        Me.Label53.TabIndex = 1432
        Me.Label53.Text = "Current Balance:"
        Me.Label53.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(190, 548)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(218, 16)
        Me.Label55.TabIndex = 1434
        Me.Label55.Text = "After Clearance, Balance will be:"
        Me.Label55.Visible = False
        '
        'toBal
        '
        Me.toBal.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toBal.Location = New System.Drawing.Point(316, 514)
        Me.toBal.Name = "toBal"
        Me.toBal.Size = New System.Drawing.Size(121, 22)
        Me.toBal.TabIndex = 1433
        Me.toBal.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.comm1)
        Me.Panel3.Controls.Add(Me.totType)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.totSeller)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.Sal)
        Me.Panel3.Location = New System.Drawing.Point(835, 414)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(523, 107)
        Me.Panel3.TabIndex = 2348
        '
        'Sal
        '
        Me.Sal.BackColor = System.Drawing.Color.Yellow
        Me.Sal.Location = New System.Drawing.Point(385, 72)
        Me.Sal.Name = "Sal"
        Me.Sal.Size = New System.Drawing.Size(130, 26)
        Me.Sal.TabIndex = 20043
        Me.Sal.Text = "Product Summary"
        Me.Sal.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Yellow
        Me.Button10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(611, 474)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(84, 25)
        Me.Button10.TabIndex = 5053
        Me.Button10.Text = "GST Based"
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Yellow
        Me.Button8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(208, 40)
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
        Me.Button3.Location = New System.Drawing.Point(208, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 26)
        Me.Button3.TabIndex = 5051
        Me.Button3.Text = "All Order"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Cyan
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(3, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(110, 26)
        Me.Button6.TabIndex = 5047
        Me.Button6.Text = "Print Bill"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(9, 78)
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
        Me.comm1.Location = New System.Drawing.Point(92, 74)
        Me.comm1.Name = "comm1"
        Me.comm1.Size = New System.Drawing.Size(284, 22)
        Me.comm1.TabIndex = 1422
        '
        'totType
        '
        Me.totType.BackColor = System.Drawing.Color.Yellow
        Me.totType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totType.Location = New System.Drawing.Point(305, 35)
        Me.totType.Name = "totType"
        Me.totType.Size = New System.Drawing.Size(121, 27)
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
        Me.totSeller.Location = New System.Drawing.Point(305, 10)
        Me.totSeller.Name = "totSeller"
        Me.totSeller.Size = New System.Drawing.Size(121, 24)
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
        'newPrint
        '
        Me.newPrint.BackColor = System.Drawing.Color.Cyan
        Me.newPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.newPrint.Location = New System.Drawing.Point(1142, 610)
        Me.newPrint.Name = "newPrint"
        Me.newPrint.Size = New System.Drawing.Size(121, 28)
        Me.newPrint.TabIndex = 5050
        Me.newPrint.Text = "Print Party Ledger"
        Me.newPrint.UseVisualStyleBackColor = False
        Me.newPrint.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(1041, 535)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(129, 24)
        Me.Button4.TabIndex = 5049
        Me.Button4.Text = "Periodic Dues"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(876, 533)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(73, 26)
        Me.Button7.TabIndex = 5048
        Me.Button7.Text = "Details"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'BillSumm
        '
        Me.BillSumm.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BillSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BillSumm.Location = New System.Drawing.Point(956, 533)
        Me.BillSumm.Name = "BillSumm"
        Me.BillSumm.Size = New System.Drawing.Size(66, 25)
        Me.BillSumm.TabIndex = 322
        Me.BillSumm.Text = "Summary"
        Me.BillSumm.UseVisualStyleBackColor = False
        Me.BillSumm.Visible = False
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Yellow
        Me.cnew.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnew.Location = New System.Drawing.Point(83, 3)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(83, 26)
        Me.cnew.TabIndex = 246
        Me.cnew.Text = "New Order"
        Me.cnew.UseVisualStyleBackColor = False
        '
        'lessRat
        '
        Me.lessRat.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lessRat.Location = New System.Drawing.Point(1189, 569)
        Me.lessRat.Name = "lessRat"
        Me.lessRat.Size = New System.Drawing.Size(61, 22)
        Me.lessRat.TabIndex = 3100
        Me.lessRat.Text = "0"
        Me.lessRat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lessRat.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(1200, 548)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(50, 16)
        Me.Label49.TabIndex = 3022
        Me.Label49.Text = "% Less"
        Me.Label49.Visible = False
        '
        'creaSunCr
        '
        Me.creaSunCr.BackColor = System.Drawing.Color.Cyan
        Me.creaSunCr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.creaSunCr.Location = New System.Drawing.Point(300, 596)
        Me.creaSunCr.Name = "creaSunCr"
        Me.creaSunCr.Size = New System.Drawing.Size(180, 23)
        Me.creaSunCr.TabIndex = 2380
        Me.creaSunCr.Text = "Create Buyer Ledger"
        Me.creaSunCr.UseVisualStyleBackColor = False
        Me.creaSunCr.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(596, 616)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 15)
        Me.Label44.TabIndex = 5119
        Me.Label44.Text = "Total Tax="
        Me.Label44.Visible = False
        '
        'lnagrp
        '
        Me.lnagrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnagrp.FormatString = "N0"
        Me.lnagrp.FormattingEnabled = True
        Me.lnagrp.Location = New System.Drawing.Point(26, 603)
        Me.lnagrp.Name = "lnagrp"
        Me.lnagrp.Size = New System.Drawing.Size(152, 23)
        Me.lnagrp.TabIndex = 2378
        Me.lnagrp.Text = "Cash & Bank Balances"
        Me.lnagrp.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(25, 585)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(103, 15)
        Me.Label27.TabIndex = 2377
        Me.Label27.Text = "Ledger Group :"
        Me.Label27.Visible = False
        '
        'showAll
        '
        Me.showAll.BackColor = System.Drawing.Color.Cyan
        Me.showAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.showAll.Location = New System.Drawing.Point(983, 593)
        Me.showAll.Name = "showAll"
        Me.showAll.Size = New System.Drawing.Size(131, 26)
        Me.showAll.TabIndex = 2374
        Me.showAll.Text = "Show ALL Ledgers"
        Me.showAll.UseVisualStyleBackColor = False
        Me.showAll.Visible = False
        '
        'tTy
        '
        Me.tTy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTy.FormatString = "N0"
        Me.tTy.FormattingEnabled = True
        Me.tTy.Items.AddRange(New Object() {"Cash", "Cheque"})
        Me.tTy.Location = New System.Drawing.Point(307, 625)
        Me.tTy.Name = "tTy"
        Me.tTy.Size = New System.Drawing.Size(88, 23)
        Me.tTy.TabIndex = 2357
        Me.tTy.Text = "Cash"
        Me.tTy.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(190, 630)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(123, 16)
        Me.Label26.TabIndex = 2358
        Me.Label26.Text = "Transaction Type :"
        Me.Label26.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.Controls.Add(Me.SAVE)
        Me.Panel6.Location = New System.Drawing.Point(477, 513)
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
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(1070, 528)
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
        Me.dg1.Location = New System.Drawing.Point(17, 554)
        Me.dg1.Name = "dg1"
        Me.dg1.RowHeadersWidth = 31
        Me.dg1.Size = New System.Drawing.Size(1347, 120)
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
        Me.co.Location = New System.Drawing.Point(87, 528)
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
        Me.Panel1.Size = New System.Drawing.Size(1370, 36)
        Me.Panel1.TabIndex = 1429
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(370, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(133, 25)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "Order Entry"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(872, 3)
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
        Me.new_inv.Location = New System.Drawing.Point(802, 2)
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
        Me.Label7.Location = New System.Drawing.Point(207, 525)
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
        Me.dgSum.Location = New System.Drawing.Point(1204, 528)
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
        Me.co2.Location = New System.Drawing.Point(95, 414)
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
        Me.Label46.Location = New System.Drawing.Point(10, 414)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(79, 13)
        Me.Label46.TabIndex = 5121
        Me.Label46.Text = "Return Items"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg2
        '
        Me.dg2.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dg2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg2.BackgroundColor = System.Drawing.Color.Silver
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(12, 432)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(715, 89)
        Me.dg2.TabIndex = 5120
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(14, 528)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(66, 13)
        Me.Label48.TabIndex = 5123
        Me.Label48.Text = "Sale Items"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelBankto
        '
        Me.PanelBankto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelBankto.Controls.Add(Me.Label23)
        Me.PanelBankto.Controls.Add(Me.toBan)
        Me.PanelBankto.Controls.Add(Me.idno)
        Me.PanelBankto.Controls.Add(Me.ComboBox1)
        Me.PanelBankto.Controls.Add(Me.Label51)
        Me.PanelBankto.Controls.Add(Me.toAcno)
        Me.PanelBankto.Controls.Add(Me.Label52)
        Me.PanelBankto.Controls.Add(Me.Label54)
        Me.PanelBankto.Location = New System.Drawing.Point(1282, 529)
        Me.PanelBankto.Name = "PanelBankto"
        Me.PanelBankto.Size = New System.Drawing.Size(54, 88)
        Me.PanelBankto.TabIndex = 5124
        Me.PanelBankto.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 16)
        Me.Label23.TabIndex = 1473
        Me.Label23.Text = "Bank ID."
        '
        'toBan
        '
        Me.toBan.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toBan.FormatString = "N0"
        Me.toBan.FormattingEnabled = True
        Me.toBan.Location = New System.Drawing.Point(17, 31)
        Me.toBan.Name = "toBan"
        Me.toBan.Size = New System.Drawing.Size(145, 20)
        Me.toBan.TabIndex = 1428
        '
        'idno
        '
        Me.idno.Enabled = False
        Me.idno.FormattingEnabled = True
        Me.idno.Location = New System.Drawing.Point(86, 57)
        Me.idno.Name = "idno"
        Me.idno.Size = New System.Drawing.Size(87, 21)
        Me.idno.TabIndex = 1472
        Me.idno.Text = "0"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormatString = "N0"
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(794, 51)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(128, 23)
        Me.ComboBox1.TabIndex = 1780
        Me.ComboBox1.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(793, 29)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(103, 15)
        Me.Label51.TabIndex = 1779
        Me.Label51.Text = "Ledger Group :"
        Me.Label51.Visible = False
        '
        'toAcno
        '
        Me.toAcno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toAcno.FormatString = "N0"
        Me.toAcno.FormattingEnabled = True
        Me.toAcno.Location = New System.Drawing.Point(172, 29)
        Me.toAcno.Name = "toAcno"
        Me.toAcno.Size = New System.Drawing.Size(137, 21)
        Me.toAcno.TabIndex = 1430
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(15, 10)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(155, 16)
        Me.Label52.TabIndex = 1429
        Me.Label52.Text = "Deposit To Bank Name:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(177, 9)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(53, 16)
        Me.Label54.TabIndex = 1431
        Me.Label54.Text = "A/c No."
        '
        'LA1
        '
        Me.LA1.AutoSize = True
        Me.LA1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LA1.Location = New System.Drawing.Point(41, 521)
        Me.LA1.Name = "LA1"
        Me.LA1.Size = New System.Drawing.Size(102, 15)
        Me.LA1.TabIndex = 5125
        Me.LA1.Text = "CVPL/GST/23-24/"
        Me.LA1.Visible = False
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
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(985, 683)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(76, 13)
        Me.Label81.TabIndex = 20044
        Me.Label81.Text = "Credit/Crate :"
        '
        'CreditPerCrate
        '
        Me.CreditPerCrate.Location = New System.Drawing.Point(1060, 680)
        Me.CreditPerCrate.Name = "CreditPerCrate"
        Me.CreditPerCrate.Size = New System.Drawing.Size(60, 20)
        Me.CreditPerCrate.TabIndex = 20045
        Me.CreditPerCrate.Text = "0"
        '
        'crVou
        '
        Me.crVou.Location = New System.Drawing.Point(1122, 680)
        Me.crVou.Name = "crVou"
        Me.crVou.Size = New System.Drawing.Size(40, 20)
        Me.crVou.TabIndex = 20046
        Me.crVou.Text = "0"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(1170, 683)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(61, 13)
        Me.Label82.TabIndex = 20047
        Me.Label82.Text = "Credit/PC :"
        '
        'CreditPerPC
        '
        Me.CreditPerPC.Location = New System.Drawing.Point(1230, 680)
        Me.CreditPerPC.Name = "CreditPerPC"
        Me.CreditPerPC.Size = New System.Drawing.Size(60, 20)
        Me.CreditPerPC.TabIndex = 20048
        Me.CreditPerPC.Text = "0"
        '
        'pcVou
        '
        Me.pcVou.Location = New System.Drawing.Point(1292, 680)
        Me.pcVou.Name = "pcVou"
        Me.pcVou.Size = New System.Drawing.Size(40, 20)
        Me.pcVou.TabIndex = 20049
        Me.pcVou.Text = "0"
        '
        'SaleOthersAttaGST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1370, 705)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.newPrint)
        Me.Controls.Add(Me.rd33)
        Me.Controls.Add(Me.Tgst)
        Me.Controls.Add(Me.rd22)
        Me.Controls.Add(Me.rd11)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.shipTo)
        Me.Controls.Add(Me.Tpc)
        Me.Controls.Add(Me.LA1)
        Me.Controls.Add(Me.PanelBankto)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.sTy)
        Me.Controls.Add(Me.crem)
        Me.Controls.Add(Me.lna)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.BillSumm)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.rd2)
        Me.Controls.Add(Me.tTy)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.totPeri)
        Me.Controls.Add(Me.rd1)
        Me.Controls.Add(Me.bal)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.lessRat)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.toBal)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Tcrt)
        Me.Controls.Add(Me.lnagrp)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.creaSunCr)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.showAll)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Tamt)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.CreditPerCrate)
        Me.Controls.Add(Me.crVou)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.CreditPerPC)
        Me.Controls.Add(Me.pcVou)
        Me.Name = "SaleOthersAttaGST"
        Me.Text = "Order / Sale"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.panPrint.ResumeLayout(False)
        Me.panPrint.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.pur_gb1.ResumeLayout(False)
        Me.pur_gb1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBankto.ResumeLayout(False)
        Me.PanelBankto.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents mrp As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents cnew As System.Windows.Forms.Button
    Friend WithEvents hsn As System.Windows.Forms.TextBox
    Friend WithEvents comm As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tno As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Tcrt As System.Windows.Forms.TextBox
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cDELETE As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents Tamt As System.Windows.Forms.TextBox
    Friend WithEvents SAVE As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents state As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pur_gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents delete_item As System.Windows.Forms.Button
    Friend WithEvents bsave_1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bMob As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents totPeri As System.Windows.Forms.Button
    Friend WithEvents totType As System.Windows.Forms.Button
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents totSeller As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents comm1 As System.Windows.Forms.ComboBox
    Friend WithEvents bAdd As System.Windows.Forms.TextBox
    Friend WithEvents rat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents bas As System.Windows.Forms.TextBox
    Friend WithEvents proAmt As System.Windows.Forms.TextBox
    Friend WithEvents vno As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tTy As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents rd33 As System.Windows.Forms.RadioButton
    Public WithEvents rd11 As System.Windows.Forms.RadioButton
    Friend WithEvents creaSunCr As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lna As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents showAll As System.Windows.Forms.Button
    Public WithEvents lnagrp As System.Windows.Forms.ComboBox
End Class
