Namespace Global.StoreApp2425
Partial Class LedgerEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpL As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents creat As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents remov As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents legL As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents showall As System.Windows.Forms.Button
    Friend WithEvents rIn As System.Windows.Forms.RadioButton
    Friend WithEvents rEx As System.Windows.Forms.RadioButton
    Friend WithEvents rAs As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gjghj As System.Windows.Forms.Label
    Friend WithEvents rRec As System.Windows.Forms.RadioButton
    Friend WithEvents rJou As System.Windows.Forms.RadioButton
    Friend WithEvents rPay As System.Windows.Forms.RadioButton
    Friend WithEvents rCon As System.Windows.Forms.RadioButton
    Friend WithEvents rPur As System.Windows.Forms.RadioButton
    Friend WithEvents rSal As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rCre As System.Windows.Forms.RadioButton
    Friend WithEvents rChe As System.Windows.Forms.RadioButton
    Friend WithEvents rCas As System.Windows.Forms.RadioButton
    Friend WithEvents rOth As System.Windows.Forms.RadioButton
    Friend WithEvents updat As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Aadhaar As System.Windows.Forms.ComboBox
    Friend WithEvents rema As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents idno As System.Windows.Forms.ComboBox
    Friend WithEvents coL As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents co1 As System.Windows.Forms.Label
    Friend WithEvents crea As System.Windows.Forms.Button
    Friend WithEvents makEmpty As System.Windows.Forms.Button
    Friend WithEvents print As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents remove As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents opCr As System.Windows.Forms.TextBox
    Friend WithEvents DealerCreate As System.Windows.Forms.Button
    Public WithEvents leg As System.Windows.Forms.ComboBox
    Public WithEvents rLi As System.Windows.Forms.RadioButton
    Public WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents grp As System.Windows.Forms.ComboBox
    Public WithEvents opDr As System.Windows.Forms.TextBox
    Friend WithEvents sho As System.Windows.Forms.Button
    Friend WithEvents totc As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents totD As System.Windows.Forms.Label

End Class
End Namespace
