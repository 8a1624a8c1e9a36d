''' <summary>
''' Declares two value-type records of numbered fields, ledg and ledg2, each mixing String and
''' Double members; both are copied whole on assignment.
''' </summary>
Structure ledg
    Public fd0 As String
    Public fd1 As String
    Public fd2 As String
    Public fd3 As String
    Public fd4 As String
    Public fd5 As Double
    Public fd6 As Double
    Public fd7 As String
    Public fd8 As Double
    Public fd9 As String
    Public fd10 As Double
    Public fd11 As Double
    Public fd12 As String
End Structure

''' <summary>
''' ledg2 differs from ledg in three ways: fd8 is a String instead of a Double, fd12 is a Double
''' instead of a String, and it adds an Integer fd13.
''' </summary>
Structure ledg2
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
