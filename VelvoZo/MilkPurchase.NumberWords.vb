' Spells an integer by appending to w in the Indian grouping scale: nct peels off Crore, Lac,
' Thousand and Hundred counts from largest to smallest, handing each count below 100 to fun.
Partial Public Class MilkPurchase
    Inherits System.Windows.Forms.Form

    Public WithEvents rNo As System.Windows.Forms.ComboBox
    Public WithEvents d2 As System.Windows.Forms.DateTimePicker

    Public Sub fun(ByVal n As Integer)
        ' 11–19 index teen by the last digit, while 10 falls through to the Mod 10 branch and
        ' takes t(1).
        If n > 10 And n < 20 Then
            w = w + teen(n Mod 10)
        ElseIf n > 0 And n < 10 Then
            w = w + u(n)
        ElseIf n Mod 10 = 0 Then
            w = w + t(CInt(Int(n / 10)))
        Else
            w = w + t(CInt(Int(n / 10))) + " " + u(n Mod 10)
        End If
    End Sub

    Public Sub nct(ByVal n As Integer)
        ' For 1234567: fun(12) plus " Lac ", then fun(34) " Thousand ", fun(5) " Hundred ", and
        ' finally fun(67).
        If n > 9999999 And n < 1000000000 Then
            fun(CInt(Int(n / 10000000)))
            w = w + " Crore "
            n = n Mod 10000000
        End If
        If n > 99999 And n < 10000000 Then
            fun(CInt(Int(n / 100000)))
            w = w + " Lac "
            n = n Mod 100000
        End If
        If n > 999 And n < 100000 Then
            fun(CInt(Int(n / 1000)))
            w = w + " Thousand "
            n = n Mod 1000
        End If
        If n > 99 And n < 1000 Then
            fun(CInt(Int(n / 100)))
            w = w + " Hundred "
            n = n Mod 100
        End If
        ' Leaves out the trailing fun call for exact multiples such as 500.
        If n <> 0 Then
            fun(n)
        End If
    End Sub

End Class
