<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreditLimitUpdate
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.climit = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.updat = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.pas = New System.Windows.Forms.TextBox()
        Me.bNam = New System.Windows.Forms.ComboBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.updatBILL = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(46, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 16)
        Me.Label6.TabIndex = 152
        Me.Label6.Text = "Buyer Name :"
        '
        'climit
        '
        Me.climit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.climit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.climit.ForeColor = System.Drawing.Color.Red
        Me.climit.Location = New System.Drawing.Point(156, 97)
        Me.climit.Name = "climit"
        Me.climit.Size = New System.Drawing.Size(113, 20)
        Me.climit.TabIndex = 8034
        Me.climit.Text = "0"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(49, 99)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(102, 15)
        Me.Label27.TabIndex = 8035
        Me.Label27.Text = "Limit for Debtors:"
        '
        'updat
        '
        Me.updat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.updat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updat.Location = New System.Drawing.Point(156, 135)
        Me.updat.Name = "updat"
        Me.updat.Size = New System.Drawing.Size(113, 44)
        Me.updat.TabIndex = 8036
        Me.updat.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Credit Limit"
        Me.updat.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(57, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(97, 15)
        Me.Label34.TabIndex = 8048
        Me.Label34.Text = "Enter Pasword :"
        Me.Label34.Visible = False
        '
        'pas
        '
        Me.pas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pas.Location = New System.Drawing.Point(156, 21)
        Me.pas.Name = "pas"
        Me.pas.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pas.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.pas.Size = New System.Drawing.Size(113, 21)
        Me.pas.TabIndex = 8047
        Me.pas.Visible = False
        '
        'bNam
        '
        Me.bNam.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNam.FormatString = "N0"
        Me.bNam.FormattingEnabled = True
        Me.bNam.Location = New System.Drawing.Point(156, 59)
        Me.bNam.Name = "bNam"
        Me.bNam.Size = New System.Drawing.Size(315, 23)
        Me.bNam.TabIndex = 8050
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(407, 145)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 27)
        Me.Button9.TabIndex = 8051
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'updatBILL
        '
        Me.updatBILL.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.updatBILL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updatBILL.Location = New System.Drawing.Point(275, 135)
        Me.updatBILL.Name = "updatBILL"
        Me.updatBILL.Size = New System.Drawing.Size(113, 44)
        Me.updatBILL.TabIndex = 8052
        Me.updatBILL.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & "BILL Limit"
        Me.updatBILL.UseVisualStyleBackColor = False
        '
        'CreditLimitUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 193)
        Me.Controls.Add(Me.updatBILL)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.bNam)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.pas)
        Me.Controls.Add(Me.updat)
        Me.Controls.Add(Me.climit)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label6)
        Me.Name = "CreditLimitUpdate"
        Me.Text = "CreditLimitUpdate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents climit As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents pas As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Public WithEvents bNam As System.Windows.Forms.ComboBox
    Public WithEvents updatBILL As System.Windows.Forms.Button
    Public WithEvents updat As System.Windows.Forms.Button
End Class
