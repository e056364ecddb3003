' Numeric codes: part kinds for PartOfFormula.Kind, and action kinds for
' LibreMathObject.KindOfAction.
Partial Module LibreMathToHTML
    Const IdOperator = 1
    Const IdFactor = 2
    ''' <summary>
    ''' Action ids for KindOfAction.
    ''' </summary>
    Const IdBeforeAfter = 1
    Const IdAfter = 2
    Const IdBefore = 7
    Const IdAfterAfter = 3
    Const IdReplace = 4
    Const IdLimitLike = 5
    Const IdIntegralLike = 6
End Module
