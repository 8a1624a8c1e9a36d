''' <summary>
''' Value-type record holding one text date, then four field groups (ope, pur, iss, clo).
''' </summary>
Structure commNew
    Public sdat As String
    ''' <summary>
    ''' Each group repeats the same Bag, Qty, Rat, Amt order of Doubles, giving sixteen in all.
    ''' </summary>
    Public opeBag As Double
    Public opeQty As Double
    Public opeRat As Double
    Public opeAmt As Double
    Public purBag As Double
    Public purQty As Double
    Public purRat As Double
    Public purAmt As Double
    Public issBag As Double
    Public issQty As Double
    Public issRat As Double
    Public issAmt As Double
    Public cloBag As Double
    Public cloQty As Double
    Public cloRat As Double
    Public cloAmt As Double
End Structure
