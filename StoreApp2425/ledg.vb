' Value record of fourteen numbered fields: strings fd0 to fd4 and fd7 to fd9, Doubles fd5, fd6
' and fd10 to fd12, Integer fd13.
Namespace Global.StoreApp2425
Friend Structure ledg
    Public fd0 As String
    Public fd1 As String
    Public fd2 As String
    Public fd3 As String
    Public fd4 As String
    Public fd5 As Double
    Public fd6 As Double
    Public fd7 As String
    Public fd8 As String
    Public fd9 As String
    Public fd10 As Double
    Public fd11 As Double
    Public fd12 As Double
    Public fd13 As Integer
End Structure
End Namespace
