Namespace Global.StoreApp2425
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessMilk
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.clForm = New System.Windows.Forms.Button()
        Me.new_inv = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btim = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cNo = New System.Windows.Forms.ComboBox()
        Me.cdat = New System.Windows.Forms.DateTimePicker()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Bty = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Bshi = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pur_gb1 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.hsn = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.uni = New System.Windows.Forms.ComboBox()
        Me.stack = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.fatP = New System.Windows.Forms.TextBox()
        Me.amt = New System.Windows.Forms.TextBox()
        Me.rat = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.comm = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.qt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.delete_item = New System.Windows.Forms.Button()
        Me.bsave_1 = New System.Windows.Forms.Button()
        Me.snfP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.snfQ = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.fatQ = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.BsnfK = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BfatK = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BsnfP = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BfatP = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Bqt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.saveMaster = New System.Windows.Forms.Button()
        Me.cDELETE = New System.Windows.Forms.Button()
        Me.updat = New System.Windows.Forms.Button()
        Me.Bnam = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.upMemo = New System.Windows.Forms.Button()
        Me.downMemo = New System.Windows.Forms.Button()
        Me.Brem = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.co = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.irem = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.itemBase = New System.Windows.Forms.Button()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.Period = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.co2 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.woQty = New System.Windows.Forms.Label()
        Me.waterQ = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.mixT = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Rfat = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Rsnf = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.costAmt = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.costRate = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Mcost = New System.Windows.Forms.TextBox()
        Me.inDcost = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Dcost = New System.Windows.Forms.TextBox()
        Me.fAmt = New System.Windows.Forms.TextBox()
        Me.finalS = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.costAmt3 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.costRate3 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.uni3 = New System.Windows.Forms.ComboBox()
        Me.comm3 = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.qt3 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.dele3 = New System.Windows.Forms.Button()
        Me.save3 = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.tot3 = New System.Windows.Forms.Label()
        Me.co3 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.dg3 = New System.Windows.Forms.DataGridView()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.SLwt = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.BqtLtr = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.qtLtr = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.stockQt = New System.Windows.Forms.TextBox()
        Me.stockLa = New System.Windows.Forms.Label()
        Me.bmc = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Bts = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.BtsPer = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pur_gb1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dg3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.clForm)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1370, 30)
        Me.Panel1.TabIndex = 0
        '
        'clForm
        '
        Me.clForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clForm.Location = New System.Drawing.Point(848, 1)
        Me.clForm.Name = "clForm"
        Me.clForm.Size = New System.Drawing.Size(64, 26)
        Me.clForm.TabIndex = 0
        Me.clForm.Text = "Close"
        Me.clForm.UseVisualStyleBackColor = False
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Location = New System.Drawing.Point(775, 1)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(64, 26)
        Me.new_inv.TabIndex = 1
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Process Entry"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Btim)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cNo)
        Me.Panel2.Controls.Add(Me.cdat)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Bty)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Bshi)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.BsnfK)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.BfatK)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.BsnfP)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.BfatP)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Bqt)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.saveMaster)
        Me.Panel2.Controls.Add(Me.cDELETE)
        Me.Panel2.Controls.Add(Me.updat)
        Me.Panel2.Controls.Add(Me.Bnam)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.upMemo)
        Me.Panel2.Controls.Add(Me.downMemo)
        Me.Panel2.Controls.Add(Me.Brem)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.SLwt)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.BqtLtr)
        Me.Panel2.Controls.Add(Me.Label52)
        Me.Panel2.Controls.Add(Me.Bts)
        Me.Panel2.Controls.Add(Me.Label55)
        Me.Panel2.Controls.Add(Me.BtsPer)
        Me.Panel2.Controls.Add(Me.Label56)
        Me.Panel2.Location = New System.Drawing.Point(10, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1130, 110)
        Me.Panel2.TabIndex = 1
        '
        'Btim
        '
        Me.Btim.Location = New System.Drawing.Point(284, 75)
        Me.Btim.Name = "Btim"
        Me.Btim.Size = New System.Drawing.Size(82, 20)
        Me.Btim.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(246, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Time"
        '
        'cNo
        '
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(85, 10)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(101, 21)
        Me.cNo.TabIndex = 2
        '
        'cdat
        '
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(86, 42)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(101, 20)
        Me.cdat.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 45)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Batch Date"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(23, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Batch ID"
        '
        'Bty
        '
        Me.Bty.ForeColor = System.Drawing.Color.Red
        Me.Bty.FormattingEnabled = True
        Me.Bty.Location = New System.Drawing.Point(284, 42)
        Me.Bty.Name = "Bty"
        Me.Bty.Size = New System.Drawing.Size(82, 21)
        Me.Bty.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(200, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Type / Brand"
        '
        'Bshi
        '
        Me.Bshi.FormattingEnabled = True
        Me.Bshi.Items.AddRange(New Object() {"Day", "Night"})
        Me.Bshi.Location = New System.Drawing.Point(284, 9)
        Me.Bshi.Name = "Bshi"
        Me.Bshi.Size = New System.Drawing.Size(82, 21)
        Me.Bshi.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(247, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Shift"
        '
        'BsnfK
        '
        Me.BsnfK.Location = New System.Drawing.Point(760, 74)
        Me.BsnfK.Name = "BsnfK"
        Me.BsnfK.Size = New System.Drawing.Size(64, 20)
        Me.BsnfK.TabIndex = 10
        Me.BsnfK.Text = "0"
        Me.BsnfK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(760, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Kg Snf"
        '
        'BfatK
        '
        Me.BfatK.Location = New System.Drawing.Point(687, 74)
        Me.BfatK.Name = "BfatK"
        Me.BfatK.Size = New System.Drawing.Size(61, 20)
        Me.BfatK.TabIndex = 12
        Me.BfatK.Text = "0"
        Me.BfatK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(687, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Kg Fat"
        '
        'BsnfP
        '
        Me.BsnfP.Location = New System.Drawing.Point(608, 74)
        Me.BsnfP.Name = "BsnfP"
        Me.BsnfP.Size = New System.Drawing.Size(58, 20)
        Me.BsnfP.TabIndex = 14
        Me.BsnfP.Text = "0"
        Me.BsnfP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(608, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "% Snf"
        '
        'BfatP
        '
        Me.BfatP.Location = New System.Drawing.Point(536, 74)
        Me.BfatP.Name = "BfatP"
        Me.BfatP.Size = New System.Drawing.Size(57, 20)
        Me.BfatP.TabIndex = 16
        Me.BfatP.Text = "0"
        Me.BfatP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(536, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "% Fat"
        '
        'Bqt
        '
        Me.Bqt.Location = New System.Drawing.Point(455, 74)
        Me.Bqt.Name = "Bqt"
        Me.Bqt.Size = New System.Drawing.Size(69, 20)
        Me.Bqt.TabIndex = 18
        Me.Bqt.Text = "0"
        Me.Bqt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(455, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Batch Quantity"
        '
        'saveMaster
        '
        Me.saveMaster.BackColor = System.Drawing.Color.Lime
        Me.saveMaster.Location = New System.Drawing.Point(910, 5)
        Me.saveMaster.Name = "saveMaster"
        Me.saveMaster.Size = New System.Drawing.Size(100, 45)
        Me.saveMaster.TabIndex = 20
        Me.saveMaster.Text = "Save Master"
        Me.saveMaster.UseVisualStyleBackColor = False
        '
        'cDELETE
        '
        Me.cDELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cDELETE.Location = New System.Drawing.Point(910, 58)
        Me.cDELETE.Name = "cDELETE"
        Me.cDELETE.Size = New System.Drawing.Size(100, 45)
        Me.cDELETE.TabIndex = 21
        Me.cDELETE.Text = "Delete Master"
        Me.cDELETE.UseVisualStyleBackColor = False
        '
        'updat
        '
        Me.updat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.updat.Location = New System.Drawing.Point(1020, 5)
        Me.updat.Name = "updat"
        Me.updat.Size = New System.Drawing.Size(100, 45)
        Me.updat.TabIndex = 22
        Me.updat.Text = "Update Master"
        Me.updat.UseVisualStyleBackColor = False
        '
        'Bnam
        '
        Me.Bnam.FormattingEnabled = True
        Me.Bnam.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th", "9th"})
        Me.Bnam.Location = New System.Drawing.Point(86, 73)
        Me.Bnam.Name = "Bnam"
        Me.Bnam.Size = New System.Drawing.Size(101, 21)
        Me.Bnam.TabIndex = 23
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 77)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Batch Name"
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(220, 10)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 25
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(193, 10)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 26
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'Brem
        '
        Me.Brem.Location = New System.Drawing.Point(640, 3)
        Me.Brem.Multiline = True
        Me.Brem.Name = "Brem"
        Me.Brem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Brem.Size = New System.Drawing.Size(184, 40)
        Me.Brem.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(575, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Remark:"
        '
        'SLwt
        '
        Me.SLwt.Location = New System.Drawing.Point(500, 9)
        Me.SLwt.Name = "SLwt"
        Me.SLwt.Size = New System.Drawing.Size(60, 20)
        Me.SLwt.TabIndex = 29
        Me.SLwt.Text = "0"
        Me.SLwt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(376, 12)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 30
        Me.Label50.Text = "Loose Paneer Stock"
        '
        'BqtLtr
        '
        Me.BqtLtr.Location = New System.Drawing.Point(372, 74)
        Me.BqtLtr.Name = "BqtLtr"
        Me.BqtLtr.Size = New System.Drawing.Size(69, 20)
        Me.BqtLtr.TabIndex = 31
        Me.BqtLtr.Text = "0"
        Me.BqtLtr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(376, 52)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 32
        Me.Label52.Text = "Qty in Ltr"
        '
        'Bts
        '
        Me.Bts.Location = New System.Drawing.Point(833, 74)
        Me.Bts.Name = "Bts"
        Me.Bts.Size = New System.Drawing.Size(64, 20)
        Me.Bts.TabIndex = 33
        Me.Bts.Text = "0"
        Me.Bts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(838, 56)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 34
        Me.Label55.Text = "Kg TS"
        '
        'BtsPer
        '
        Me.BtsPer.Location = New System.Drawing.Point(833, 24)
        Me.BtsPer.Name = "BtsPer"
        Me.BtsPer.Size = New System.Drawing.Size(58, 20)
        Me.BtsPer.TabIndex = 35
        Me.BtsPer.Text = "0"
        Me.BtsPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(838, 6)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 36
        Me.Label56.Text = "% TS"
        '
        'pur_gb1
        '
        Me.pur_gb1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pur_gb1.Controls.Add(Me.Label32)
        Me.pur_gb1.Controls.Add(Me.hsn)
        Me.pur_gb1.Controls.Add(Me.Label30)
        Me.pur_gb1.Controls.Add(Me.uni)
        Me.pur_gb1.Controls.Add(Me.stack)
        Me.pur_gb1.Controls.Add(Me.Label47)
        Me.pur_gb1.Controls.Add(Me.fatP)
        Me.pur_gb1.Controls.Add(Me.amt)
        Me.pur_gb1.Controls.Add(Me.rat)
        Me.pur_gb1.Controls.Add(Me.Label14)
        Me.pur_gb1.Controls.Add(Me.comm)
        Me.pur_gb1.Controls.Add(Me.Label38)
        Me.pur_gb1.Controls.Add(Me.Label19)
        Me.pur_gb1.Controls.Add(Me.qt)
        Me.pur_gb1.Controls.Add(Me.Label5)
        Me.pur_gb1.Controls.Add(Me.Label6)
        Me.pur_gb1.Controls.Add(Me.delete_item)
        Me.pur_gb1.Controls.Add(Me.bsave_1)
        Me.pur_gb1.Controls.Add(Me.snfP)
        Me.pur_gb1.Controls.Add(Me.Label3)
        Me.pur_gb1.Controls.Add(Me.snfQ)
        Me.pur_gb1.Controls.Add(Me.Label8)
        Me.pur_gb1.Controls.Add(Me.fatQ)
        Me.pur_gb1.Controls.Add(Me.Label9)
        Me.pur_gb1.Controls.Add(Me.Label20)
        Me.pur_gb1.Controls.Add(Me.irem)
        Me.pur_gb1.Controls.Add(Me.costAmt)
        Me.pur_gb1.Controls.Add(Me.Label31)
        Me.pur_gb1.Controls.Add(Me.costRate)
        Me.pur_gb1.Controls.Add(Me.Label33)
        Me.pur_gb1.Controls.Add(Me.qtLtr)
        Me.pur_gb1.Controls.Add(Me.Label53)
        Me.pur_gb1.Controls.Add(Me.stockQt)
        Me.pur_gb1.Controls.Add(Me.stockLa)
        Me.pur_gb1.Controls.Add(Me.bmc)
        Me.pur_gb1.Controls.Add(Me.Label54)
        Me.pur_gb1.Location = New System.Drawing.Point(10, 150)
        Me.pur_gb1.Name = "pur_gb1"
        Me.pur_gb1.Size = New System.Drawing.Size(900, 165)
        Me.pur_gb1.TabIndex = 2
        Me.pur_gb1.TabStop = False
        Me.pur_gb1.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(600, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "HSN /ACS :"
        '
        'hsn
        '
        Me.hsn.Location = New System.Drawing.Point(600, 85)
        Me.hsn.Name = "hsn"
        Me.hsn.Size = New System.Drawing.Size(87, 20)
        Me.hsn.TabIndex = 1
        Me.hsn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(320, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Raw Milk Stack"
        '
        'uni
        '
        Me.uni.FormattingEnabled = True
        Me.uni.Location = New System.Drawing.Point(250, 35)
        Me.uni.Name = "uni"
        Me.uni.Size = New System.Drawing.Size(60, 21)
        Me.uni.Sorted = True
        Me.uni.TabIndex = 3
        '
        'stack
        '
        Me.stack.FormattingEnabled = True
        Me.stack.Location = New System.Drawing.Point(320, 35)
        Me.stack.Name = "stack"
        Me.stack.Size = New System.Drawing.Size(95, 21)
        Me.stack.TabIndex = 4
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(680, 115)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "Amount"
        Me.Label47.Visible = False
        '
        'fatP
        '
        Me.fatP.Location = New System.Drawing.Point(585, 35)
        Me.fatP.Name = "fatP"
        Me.fatP.Size = New System.Drawing.Size(55, 20)
        Me.fatP.TabIndex = 6
        Me.fatP.Text = "0"
        Me.fatP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt
        '
        Me.amt.Location = New System.Drawing.Point(680, 135)
        Me.amt.Name = "amt"
        Me.amt.Size = New System.Drawing.Size(86, 20)
        Me.amt.TabIndex = 7
        Me.amt.Text = "0"
        Me.amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.amt.Visible = False
        '
        'rat
        '
        Me.rat.Location = New System.Drawing.Point(600, 135)
        Me.rat.Name = "rat"
        Me.rat.Size = New System.Drawing.Size(71, 20)
        Me.rat.TabIndex = 8
        Me.rat.Text = "0"
        Me.rat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.rat.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(600, 115)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Rate/Unit"
        Me.Label14.Visible = False
        '
        'comm
        '
        Me.comm.FormattingEnabled = True
        Me.comm.Location = New System.Drawing.Point(10, 35)
        Me.comm.Name = "comm"
        Me.comm.Size = New System.Drawing.Size(230, 21)
        Me.comm.TabIndex = 10
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(10, 15)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 11
        Me.Label38.Text = "Item Name"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(585, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "% Fat"
        '
        'qt
        '
        Me.qt.Location = New System.Drawing.Point(505, 35)
        Me.qt.Name = "qt"
        Me.qt.Size = New System.Drawing.Size(70, 20)
        Me.qt.TabIndex = 13
        Me.qt.Text = "0"
        Me.qt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(250, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Unit"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(505, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Qty in KG"
        '
        'delete_item
        '
        Me.delete_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.delete_item.Location = New System.Drawing.Point(795, 108)
        Me.delete_item.Name = "delete_item"
        Me.delete_item.Size = New System.Drawing.Size(95, 30)
        Me.delete_item.TabIndex = 16
        Me.delete_item.Text = " Delete Item"
        Me.delete_item.UseVisualStyleBackColor = False
        '
        'bsave_1
        '
        Me.bsave_1.BackColor = System.Drawing.Color.Lime
        Me.bsave_1.Location = New System.Drawing.Point(795, 70)
        Me.bsave_1.Name = "bsave_1"
        Me.bsave_1.Size = New System.Drawing.Size(95, 30)
        Me.bsave_1.TabIndex = 17
        Me.bsave_1.Text = "Save Item"
        Me.bsave_1.UseVisualStyleBackColor = False
        '
        'snfP
        '
        Me.snfP.Location = New System.Drawing.Point(650, 35)
        Me.snfP.Name = "snfP"
        Me.snfP.Size = New System.Drawing.Size(55, 20)
        Me.snfP.TabIndex = 18
        Me.snfP.Text = "0"
        Me.snfP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(650, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "% Snf"
        '
        'snfQ
        '
        Me.snfQ.Location = New System.Drawing.Point(785, 35)
        Me.snfQ.Name = "snfQ"
        Me.snfQ.Size = New System.Drawing.Size(60, 20)
        Me.snfQ.TabIndex = 20
        Me.snfQ.Text = "0"
        Me.snfQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(785, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Kg Snf"
        '
        'fatQ
        '
        Me.fatQ.Location = New System.Drawing.Point(715, 35)
        Me.fatQ.Name = "fatQ"
        Me.fatQ.Size = New System.Drawing.Size(60, 20)
        Me.fatQ.TabIndex = 22
        Me.fatQ.Text = "0"
        Me.fatQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(715, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Kg Fat"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(430, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Item Remark"
        '
        'irem
        '
        Me.irem.Location = New System.Drawing.Point(430, 85)
        Me.irem.Name = "irem"
        Me.irem.Size = New System.Drawing.Size(160, 20)
        Me.irem.TabIndex = 25
        '
        'costAmt
        '
        Me.costAmt.Location = New System.Drawing.Point(335, 85)
        Me.costAmt.Name = "costAmt"
        Me.costAmt.Size = New System.Drawing.Size(85, 20)
        Me.costAmt.TabIndex = 26
        Me.costAmt.Text = "0"
        Me.costAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(335, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 27
        Me.Label31.Text = "Cost Amount"
        '
        'costRate
        '
        Me.costRate.ForeColor = System.Drawing.Color.Red
        Me.costRate.Location = New System.Drawing.Point(250, 85)
        Me.costRate.Name = "costRate"
        Me.costRate.Size = New System.Drawing.Size(75, 20)
        Me.costRate.TabIndex = 28
        Me.costRate.Text = "0"
        Me.costRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Location = New System.Drawing.Point(250, 65)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 29
        Me.Label33.Text = "Cost Rate"
        '
        'qtLtr
        '
        Me.qtLtr.Location = New System.Drawing.Point(425, 35)
        Me.qtLtr.Name = "qtLtr"
        Me.qtLtr.Size = New System.Drawing.Size(70, 20)
        Me.qtLtr.TabIndex = 30
        Me.qtLtr.Text = "0"
        Me.qtLtr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(425, 15)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 31
        Me.Label53.Text = "Qty in Ltr"
        '
        'stockQt
        '
        Me.stockQt.Location = New System.Drawing.Point(250, 119)
        Me.stockQt.Name = "stockQt"
        Me.stockQt.Size = New System.Drawing.Size(90, 20)
        Me.stockQt.TabIndex = 32
        Me.stockQt.Text = "0"
        Me.stockQt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'stockLa
        '
        Me.stockLa.AutoSize = True
        Me.stockLa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stockLa.ForeColor = System.Drawing.Color.Red
        Me.stockLa.Location = New System.Drawing.Point(10, 122)
        Me.stockLa.Name = "stockLa"
        Me.stockLa.TabIndex = 33
        Me.stockLa.Text = ""
        '
        'bmc
        '
        Me.bmc.FormattingEnabled = True
        Me.bmc.Location = New System.Drawing.Point(10, 85)
        Me.bmc.Name = "bmc"
        Me.bmc.Size = New System.Drawing.Size(230, 21)
        Me.bmc.TabIndex = 34
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(10, 65)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 35
        Me.Label54.Text = "BMC"
        '
        'dg1
        '
        Me.dg1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dg1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg1.BackgroundColor = System.Drawing.Color.Silver
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.Location = New System.Drawing.Point(10, 432)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(900, 260)
        Me.dg1.TabIndex = 3
        '
        'dg2
        '
        Me.dg2.AllowUserToOrderColumns = True
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.dg2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dg2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.DefaultCellStyle = DataGridViewCellStyle4
        Me.dg2.Location = New System.Drawing.Point(920, 172)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(440, 125)
        Me.dg2.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(545, 410)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "To Delete Entry Double Click on Any Cell of Row"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(70, 409)
        Me.co.Name = "co"
        Me.co.TabIndex = 6
        Me.co.Text = "count"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(10, 410)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "Records:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.itemBase)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Period)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Location = New System.Drawing.Point(920, 597)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(440, 100)
        Me.Panel3.TabIndex = 8
        '
        'itemBase
        '
        Me.itemBase.BackColor = System.Drawing.Color.Yellow
        Me.itemBase.Location = New System.Drawing.Point(332, 3)
        Me.itemBase.Name = "itemBase"
        Me.itemBase.Size = New System.Drawing.Size(105, 27)
        Me.itemBase.TabIndex = 0
        Me.itemBase.Text = "Product Based"
        Me.itemBase.UseVisualStyleBackColor = False
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(5, 6)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(90, 20)
        Me.dp1.TabIndex = 1
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(100, 9)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "To"
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(125, 6)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(90, 20)
        Me.dp2.TabIndex = 3
        '
        'Period
        '
        Me.Period.BackColor = System.Drawing.Color.Yellow
        Me.Period.Location = New System.Drawing.Point(222, 3)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(105, 27)
        Me.Period.TabIndex = 4
        Me.Period.Text = "Periodic Detail"
        Me.Period.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(5, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Commodity Total ::"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.Location = New System.Drawing.Point(140, 35)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 27)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Datewise"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Location = New System.Drawing.Point(290, 35)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(145, 27)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "Typewise"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Location = New System.Drawing.Point(135, 65)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(305, 33)
        Me.Panel4.TabIndex = 8
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Location = New System.Drawing.Point(5, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(295, 27)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Typewise Quantity && Amount"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(1085, 151)
        Me.co2.Name = "co2"
        Me.co2.TabIndex = 9
        Me.co2.Text = "count"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(1040, 152)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Items :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(125, 410)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Total :"
        '
        'woQty
        '
        Me.woQty.AutoSize = True
        Me.woQty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woQty.ForeColor = System.Drawing.Color.Red
        Me.woQty.Location = New System.Drawing.Point(165, 409)
        Me.woQty.Name = "woQty"
        Me.woQty.TabIndex = 12
        Me.woQty.Text = "0"
        '
        'waterQ
        '
        Me.waterQ.Location = New System.Drawing.Point(1040, 328)
        Me.waterQ.Name = "waterQ"
        Me.waterQ.Size = New System.Drawing.Size(75, 20)
        Me.waterQ.TabIndex = 13
        Me.waterQ.Text = "0"
        Me.waterQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(920, 331)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Water Qty in Ltr :"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Location = New System.Drawing.Point(1125, 326)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 25)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Add Water"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(1150, 152)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 16
        Me.Label26.Text = "Mixture :"
        '
        'mixT
        '
        Me.mixT.AutoSize = True
        Me.mixT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mixT.ForeColor = System.Drawing.Color.Red
        Me.mixT.Location = New System.Drawing.Point(1205, 151)
        Me.mixT.Name = "mixT"
        Me.mixT.TabIndex = 17
        Me.mixT.Text = "0"
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Location = New System.Drawing.Point(380, 405)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 23)
        Me.dgSum.TabIndex = 18
        Me.dgSum.Text = "Sum of Selected Item"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Location = New System.Drawing.Point(260, 405)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(114, 23)
        Me.exp_excel.TabIndex = 19
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(920, 304)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 20
        Me.Label29.Text = "Rest Kg Fat :"
        '
        'Rfat
        '
        Me.Rfat.Location = New System.Drawing.Point(1010, 301)
        Me.Rfat.Name = "Rfat"
        Me.Rfat.Size = New System.Drawing.Size(64, 20)
        Me.Rfat.TabIndex = 21
        Me.Rfat.Text = "0"
        Me.Rfat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(1100, 304)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 22
        Me.Label27.Text = "Rest Kg Snf :"
        '
        'Rsnf
        '
        Me.Rsnf.Location = New System.Drawing.Point(1190, 301)
        Me.Rsnf.Name = "Rsnf"
        Me.Rsnf.Size = New System.Drawing.Size(64, 20)
        Me.Rsnf.TabIndex = 23
        Me.Rsnf.Text = "0"
        Me.Rsnf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Mcost)
        Me.Panel5.Controls.Add(Me.inDcost)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.Dcost)
        Me.Panel5.Controls.Add(Me.fAmt)
        Me.Panel5.Controls.Add(Me.finalS)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Location = New System.Drawing.Point(920, 493)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(440, 100)
        Me.Panel5.TabIndex = 24
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(5, 38)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Misc. Cost :"
        '
        'Mcost
        '
        Me.Mcost.Location = New System.Drawing.Point(100, 35)
        Me.Mcost.Name = "Mcost"
        Me.Mcost.Size = New System.Drawing.Size(85, 20)
        Me.Mcost.TabIndex = 1
        Me.Mcost.Text = "0"
        Me.Mcost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'inDcost
        '
        Me.inDcost.Location = New System.Drawing.Point(310, 5)
        Me.inDcost.Name = "inDcost"
        Me.inDcost.Size = New System.Drawing.Size(85, 20)
        Me.inDcost.TabIndex = 2
        Me.inDcost.Text = "0"
        Me.inDcost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(200, 8)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 3
        Me.Label49.Text = "InDirect Cost :"
        '
        'Dcost
        '
        Me.Dcost.Location = New System.Drawing.Point(100, 5)
        Me.Dcost.Name = "Dcost"
        Me.Dcost.Size = New System.Drawing.Size(85, 20)
        Me.Dcost.TabIndex = 4
        Me.Dcost.Text = "0"
        Me.Dcost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fAmt
        '
        Me.fAmt.Location = New System.Drawing.Point(310, 35)
        Me.fAmt.Name = "fAmt"
        Me.fAmt.Size = New System.Drawing.Size(85, 20)
        Me.fAmt.TabIndex = 5
        Me.fAmt.Text = "0"
        Me.fAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'finalS
        '
        Me.finalS.BackColor = System.Drawing.Color.Lime
        Me.finalS.Location = New System.Drawing.Point(310, 63)
        Me.finalS.Name = "finalS"
        Me.finalS.Size = New System.Drawing.Size(100, 30)
        Me.finalS.TabIndex = 6
        Me.finalS.Text = "Finalize Cost"
        Me.finalS.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(200, 38)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "Grand Amount ::"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(5, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Direct Cost :"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.costAmt3)
        Me.Panel6.Controls.Add(Me.Label36)
        Me.Panel6.Controls.Add(Me.costRate3)
        Me.Panel6.Controls.Add(Me.Label37)
        Me.Panel6.Controls.Add(Me.uni3)
        Me.Panel6.Controls.Add(Me.comm3)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.qt3)
        Me.Panel6.Controls.Add(Me.Label44)
        Me.Panel6.Controls.Add(Me.Label46)
        Me.Panel6.Controls.Add(Me.dele3)
        Me.Panel6.Controls.Add(Me.save3)
        Me.Panel6.Controls.Add(Me.Button5)
        Me.Panel6.Location = New System.Drawing.Point(10, 320)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(900, 80)
        Me.Panel6.TabIndex = 25
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(5, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "InDirect Material Entry ::"
        '
        'costAmt3
        '
        Me.costAmt3.Location = New System.Drawing.Point(504, 45)
        Me.costAmt3.Name = "costAmt3"
        Me.costAmt3.Size = New System.Drawing.Size(85, 20)
        Me.costAmt3.TabIndex = 1
        Me.costAmt3.Text = "0"
        Me.costAmt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(504, 25)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Cost Amount"
        '
        'costRate3
        '
        Me.costRate3.Location = New System.Drawing.Point(416, 45)
        Me.costRate3.Name = "costRate3"
        Me.costRate3.Size = New System.Drawing.Size(78, 20)
        Me.costRate3.TabIndex = 3
        Me.costRate3.Text = "0"
        Me.costRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(416, 25)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Cost Rate"
        '
        'uni3
        '
        Me.uni3.Enabled = False
        Me.uni3.FormattingEnabled = True
        Me.uni3.Location = New System.Drawing.Point(250, 45)
        Me.uni3.Name = "uni3"
        Me.uni3.Size = New System.Drawing.Size(68, 21)
        Me.uni3.Sorted = True
        Me.uni3.TabIndex = 5
        '
        'comm3
        '
        Me.comm3.FormattingEnabled = True
        Me.comm3.Location = New System.Drawing.Point(10, 45)
        Me.comm3.Name = "comm3"
        Me.comm3.Size = New System.Drawing.Size(230, 21)
        Me.comm3.TabIndex = 6
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(10, 25)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 7
        Me.Label43.Text = "Item Name"
        '
        'qt3
        '
        Me.qt3.Location = New System.Drawing.Point(328, 45)
        Me.qt3.Name = "qt3"
        Me.qt3.Size = New System.Drawing.Size(78, 20)
        Me.qt3.TabIndex = 8
        Me.qt3.Text = "0"
        Me.qt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(250, 25)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 9
        Me.Label44.Text = "Unit"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(328, 25)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 10
        Me.Label46.Text = "Quantity"
        '
        'dele3
        '
        Me.dele3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dele3.Location = New System.Drawing.Point(795, 42)
        Me.dele3.Name = "dele3"
        Me.dele3.Size = New System.Drawing.Size(95, 30)
        Me.dele3.TabIndex = 11
        Me.dele3.Text = " Delete Item"
        Me.dele3.UseVisualStyleBackColor = False
        '
        'save3
        '
        Me.save3.BackColor = System.Drawing.Color.Lime
        Me.save3.Location = New System.Drawing.Point(795, 5)
        Me.save3.Name = "save3"
        Me.save3.Size = New System.Drawing.Size(95, 32)
        Me.save3.TabIndex = 12
        Me.save3.Text = "Save Item"
        Me.save3.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Location = New System.Drawing.Point(600, 42)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 25)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "New Item"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(1150, 360)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 26
        Me.Label42.Text = "Total Qty:"
        '
        'tot3
        '
        Me.tot3.AutoSize = True
        Me.tot3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot3.ForeColor = System.Drawing.Color.Red
        Me.tot3.Location = New System.Drawing.Point(1210, 359)
        Me.tot3.Name = "tot3"
        Me.tot3.TabIndex = 27
        Me.tot3.Text = "0"
        '
        'co3
        '
        Me.co3.AutoSize = True
        Me.co3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co3.ForeColor = System.Drawing.Color.Red
        Me.co3.Location = New System.Drawing.Point(1050, 359)
        Me.co3.Name = "co3"
        Me.co3.TabIndex = 28
        Me.co3.Text = "count"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(920, 360)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 29
        Me.Label51.Text = "InDirect Material ::"
        '
        'dg3
        '
        Me.dg3.AllowUserToOrderColumns = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dg3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dg3.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dg3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg3.DefaultCellStyle = DataGridViewCellStyle6
        Me.dg3.Location = New System.Drawing.Point(920, 378)
        Me.dg3.Name = "dg3"
        Me.dg3.Size = New System.Drawing.Size(440, 110)
        Me.dg3.TabIndex = 30
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(920, 152)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 31
        Me.Label48.Text = "Direct Material ::"
        '
        'ProcessMilk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 700)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.dg3)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.co3)
        Me.Controls.Add(Me.tot3)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Rsnf)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Rfat)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.mixT)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.waterQ)
        Me.Controls.Add(Me.woQty)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.pur_gb1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ProcessMilk"
        Me.Text = "Process"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pur_gb1.ResumeLayout(False)
        Me.pur_gb1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.dg3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents clForm As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btim As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cNo As System.Windows.Forms.ComboBox
    Friend WithEvents cdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Bty As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Bshi As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pur_gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents hsn As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents uni As System.Windows.Forms.ComboBox
    Friend WithEvents stack As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents fatP As System.Windows.Forms.TextBox
    Friend WithEvents amt As System.Windows.Forms.TextBox
    Friend WithEvents rat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents comm As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents qt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents delete_item As System.Windows.Forms.Button
    Friend WithEvents bsave_1 As System.Windows.Forms.Button
    Friend WithEvents snfP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents snfQ As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents fatQ As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents BsnfK As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BfatK As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BsnfP As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BfatP As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Bqt As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents saveMaster As System.Windows.Forms.Button
    Friend WithEvents cDELETE As System.Windows.Forms.Button
    Friend WithEvents updat As System.Windows.Forms.Button
    Friend WithEvents Bnam As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents Brem As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents irem As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents itemBase As System.Windows.Forms.Button
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Period As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents woQty As System.Windows.Forms.Label
    Friend WithEvents waterQ As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents mixT As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Rfat As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Rsnf As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents costAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents costRate As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Mcost As System.Windows.Forms.TextBox
    Friend WithEvents inDcost As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Dcost As System.Windows.Forms.TextBox
    Friend WithEvents fAmt As System.Windows.Forms.TextBox
    Friend WithEvents finalS As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents costAmt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents costRate3 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents uni3 As System.Windows.Forms.ComboBox
    Friend WithEvents comm3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents qt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents dele3 As System.Windows.Forms.Button
    Friend WithEvents save3 As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents tot3 As System.Windows.Forms.Label
    Friend WithEvents co3 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents dg3 As System.Windows.Forms.DataGridView
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents SLwt As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents BqtLtr As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents qtLtr As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents stockQt As System.Windows.Forms.TextBox
    Friend WithEvents stockLa As System.Windows.Forms.Label
    Friend WithEvents bmc As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Bts As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents BtsPer As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
End Class
End Namespace
