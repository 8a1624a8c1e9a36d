''' <summary>
''' Value-type record holding one text date, three Double amounts and two strings.
''' </summary>
Structure NewStock
    Public dat As String
    Public pur As Double
    Public iss As Double
    Public bal As Double
    Public des As String
    Public loc As String
End Structure
