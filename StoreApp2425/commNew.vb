' Value record holding a date string and four Double groups, prefixed ope, pur, iss and clo, each
' with bag, quantity, rate and amount fields.
Namespace Global.StoreApp2425
Friend Structure commNew
    Public sdat As String
    Public opeBag As Double ''opening bag
    Public opeQty As Double
    Public opeRat As Double
    Public opeAmt As Double
    ''' <summary>
    ''' Each group keeps the same bag, quantity, rate, amount order.
    ''' </summary>
    Public purBag As Double
    Public purQty As Double
    Public purRat As Double
    Public purAmt As Double
    Public issBag As Double
    Public issQty As Double
    Public issRat As Double
    Public issAmt As Double
    Public cloBag As Double ''closing bag
    Public cloQty As Double ''closing quantity
    Public cloRat As Double ''closing rate
    Public cloAmt As Double ''closing amount
End Structure
End Namespace
