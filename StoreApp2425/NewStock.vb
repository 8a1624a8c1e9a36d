' Value record holding a date as text, three Double amounts and two strings.
Namespace Global.StoreApp2425
Friend Structure NewStock
    Public dat As String
    Public pur As Double
    Public iss As Double
    Public bal As Double
    Public des As String
    Public loc As String
End Structure
End Namespace
