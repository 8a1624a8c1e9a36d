''' <summary>
''' Value-type record holding one text date, five Double amounts and two strings.
''' </summary>
Structure comm
    Public sdat As String
    Public open As Double
    Public rece As Double
    Public tota As Double
    Public deli As Double
    Public clos As Double
    Public rema As String
    Public peri As String
End Structure
