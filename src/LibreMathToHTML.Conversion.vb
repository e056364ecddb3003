' Turns a formula written with keywords such as over, sqrt, nroot, int from … to, and braces for
' grouping, into a MathML string through ChangeFormulaToMathML. The text is first rewritten by
' plain replacements and spacing. It is then cut into parts by brace depth and around every
' keyword of ListOfLibreMathObjects, each part tagged as factor or operator with its depth. Levels
' are resolved from the deepest up: at each depth the operators are rewritten into MathML factors
' in table order, blank parts are dropped, and the level is merged into its parent. Both keyword
' lists are module-level state that ChangeFormulaToMathML clears and reloads on every call, and
' the splitting and rewriting helpers read ListOfLibreMathObjects, so it must be loaded before
' they run.
Partial Module LibreMathToHTML
    ''' <summary>
    ''' One rule. In the keyword table, Formula is the keyword that parts are split around, and
    ''' KindOfAction is one of the Id action constants, saying which neighbouring parts become
    ''' operands. MathMLToPutBefore, MathMLToPutMiddle and MathMLToPutAfter are the markup placed
    ''' around those operands. In the replacement list only Formula and MathMLToPutInstead are set,
    ''' as search text and replacement text.
    ''' </summary>
    Private Structure LibreMathObject
        Dim Formula As String
        Dim KindOfAction As Integer
        Dim MathMLToPutBefore As String
        Dim MathMLToPutMiddle As String
        Dim MathMLToPutAfter As String
        Dim MathMLToPutInstead As String
    End Structure
    ''' <summary>
    ''' Keyword table, cleared and reloaded by ChangeFormulaToMathML. Its order is both the order in
    ''' which FormulaInParts splits keywords out and the order in which TransformToMathML rewrites
    ''' operators, so an earlier row binds tighter.
    ''' </summary>
    Private ListOfLibreMathObjects As New List(Of LibreMathObject)
    ''' <summary>
    ''' Plain text rules, cleared and refilled by ReplaceIndependentOperations and applied in list
    ''' order, each on the output of the rules before it.
    ''' </summary>
    Private ListOfObjectsToReplace As New List(Of LibreMathObject)
    ''' <summary>
    ''' The structure is reset to Nothing first, so MathMLToPutInstead stays Nothing and an empty
    ''' StringMiddle is stored as given; String concatenation later treats both alike.
    ''' </summary>
    Private Sub AddBasicFormula(ByVal Formula As String, ByVal Type As Integer, ByVal StringBefore As String, ByVal StringMiddle As String, ByVal StringAfter As String)
        Dim NewObjectToAdd As LibreMathObject
        NewObjectToAdd = Nothing
        NewObjectToAdd.Formula = Formula
        NewObjectToAdd.KindOfAction = Type
        NewObjectToAdd.MathMLToPutBefore = StringBefore
        NewObjectToAdd.MathMLToPutMiddle = StringMiddle
        NewObjectToAdd.MathMLToPutAfter = StringAfter
        ListOfLibreMathObjects.Add(NewObjectToAdd)
    End Sub
    ''' <summary>
    ''' Only Formula and MathMLToPutInstead are read for these rules, so the other fields are left
    ''' as Nothing.
    ''' </summary>
    Private Sub AddFormulaToReplace(ByVal Formula As String, ByVal StringInstead As String)
        Dim NewObjectToAdd As LibreMathObject
        NewObjectToAdd = Nothing
        NewObjectToAdd.Formula = Formula
        NewObjectToAdd.MathMLToPutInstead = StringInstead
        ListOfObjectsToReplace.Add(NewObjectToAdd)
    End Sub
    ''' <summary>
    ''' Order matters because each Replace runs on the result of the ones before. The braces are
    ''' padded first, so a keyword written against a brace still gets a space on that side for the
    ''' space-delimited searches below.
    ''' </summary>
    Private Sub LoadMathObjectsToReplace()
        AddFormulaToReplace("{", " { ")
        AddFormulaToReplace("}", " } ")
        ' These outputs must stay identical to the "... from" keys in LoadLibreMathObjects, which
        ' look for this exact text. The split there ignores case, so ∯ and ∬ are written as
        ' characters: the entities &Conint; and &Int; would also match &conint; and &int;.
        AddFormulaToReplace(" lllint ", " <mo>&Cconint;</mo> ")
        AddFormulaToReplace(" llint ", " <mo>∯</mo> ")
        AddFormulaToReplace(" lint ", " <mo>&conint;</mo> ")
        AddFormulaToReplace(" iiint ", " <mo>&int; &int; &int;</mo> ")
        AddFormulaToReplace(" iint ", " <mo>∬</mo> ")
        AddFormulaToReplace(" int ", " <mo>&int;</mo> ")
        ' The spaced word in becomes inside, the keyword the table handles as the ∈ operator.
        ' Since spaces are needed on both sides, int, sin or in within longer words are not
        ' touched here.
        AddFormulaToReplace(" in ", " inside ")
        AddFormulaToReplace(" coprod ", " <mo>&coprod;</mo> ")
        AddFormulaToReplace(" prod ", " <mo>&Product;</mo> ")
        AddFormulaToReplace(" sum ", " <mo>&sum;</mo> ")
        AddFormulaToReplace(" cdot ", " <mo>⋅</mo> ")
        ' A lone digit between spaces becomes an mn element and the spaces go with it, e.g. " { 2
        ' } " becomes " {<mn>2</mn>} ".
        AddFormulaToReplace(" 0 ", "<mn>0</mn>")
        AddFormulaToReplace(" 1 ", "<mn>1</mn>")
        AddFormulaToReplace(" 2 ", "<mn>2</mn>")
        AddFormulaToReplace(" 3 ", "<mn>3</mn>")
        AddFormulaToReplace(" 4 ", "<mn>4</mn>")
        AddFormulaToReplace(" 5 ", "<mn>5</mn>")
        AddFormulaToReplace(" 6 ", "<mn>6</mn>")
        AddFormulaToReplace(" 7 ", "<mn>7</mn>")
        AddFormulaToReplace(" 8 ", "<mn>8</mn>")
        AddFormulaToReplace(" 9 ", "<mn>9</mn>")
        ' A quoted sign, or a sign between empty groups, is reduced to the bare sign, which the +
        ' and - keywords and the padding in ChangeFormulaToMathML then handle.
        AddFormulaToReplace("""+""", "+")
        AddFormulaToReplace("{}+{}", "+")
        AddFormulaToReplace("""-""", "-")
        AddFormulaToReplace("{}-{}", "-")
        AddFormulaToReplace("""*""", "*")
        AddFormulaToReplace("{}*{}", "*")
        ' The output begins the "<mi>lim</mi> csub" table key, so lim followed by one space and
        ' csub turns into that key exactly.
        AddFormulaToReplace(" lim ", " <mi>lim</mi> ")
        ' Renaming widevec to the widevc keyword takes the text vec out of it, so the later split
        ' around the vec keyword cannot cut it in two.
        AddFormulaToReplace("widevec", "widevc")
        AddFormulaToReplace(" circ ", "<mo>∘</mo>")
        AddFormulaToReplace(" fact ", "<mo>!</mo>")
        AddFormulaToReplace(" equiv ", "<mo>≡</mo>")
        AddFormulaToReplace("emptyset", "<mo>∅</mo>")
        ' These run before ChangeFormulaToMathML pads + and - with spaces, which is why the
        ' two-character signs survive as single symbols.
        AddFormulaToReplace("-+", "<mo>∓</mo>")
        AddFormulaToReplace("+-", "<mo>±</mo>")
        AddFormulaToReplace("<=", "<mo>≤</mo>")
        AddFormulaToReplace(">=", "<mo>≥</mo>")
        AddFormulaToReplace("neq", "<mo>≠</mo>")
        AddFormulaToReplace("<>", "<mo>≠</mo>")
        ' Unlike the spaced entries, these match anywhere in the text, inside longer words too,
        ' and only with the case written here, since String.Replace compares ordinally.
        AddFormulaToReplace("exists", "<mo>∃</mo>")
        AddFormulaToReplace("nabla", "<mo>&Del;</mo>")
        AddFormulaToReplace("notin", "<mo>∉</mo>")
        AddFormulaToReplace("forall", "<mo>∀</mo>")
        ' All set relations need spaces on both sides, so subset never matches inside nsubset and
        ' supset never inside nsupset.
        AddFormulaToReplace(" nsubseteq ", "<mo>⊈</mo>")
        AddFormulaToReplace(" nsupseteq ", "<mo>⊉</mo>")
        AddFormulaToReplace(" nsupset ", "<mo>⊅</mo>")
        AddFormulaToReplace(" supseteq ", "<mo>⊇</mo>")
        AddFormulaToReplace(" supset ", "<mo>⊃</mo>")
        AddFormulaToReplace(" nsubset ", "<mo>⊄</mo>")
        AddFormulaToReplace(" subseteq ", "<mo>⊆</mo>")
        AddFormulaToReplace(" subset ", "<mo>⊂</mo>")
        AddFormulaToReplace(" union ", "<mo>∪</mo>")
        AddFormulaToReplace(" intersection ", "<mo>∩</mo>")
        ' Only a lone x, y or z between spaces becomes an mi element; the spaces are kept so
        ' neighbouring keywords still see them.
        AddFormulaToReplace(" x ", " <mi>x</mi> ")
        AddFormulaToReplace(" y ", " <mi>y</mi> ")
        AddFormulaToReplace(" z ", " <mi>z</mi> ")
        AddFormulaToReplace("toward", "<mo>→</mo>")
        AddFormulaToReplace("infty", "<mo>∞</mo>")
        AddFormulaToReplace("setN", "<mo>ℕ</mo>")
        AddFormulaToReplace("setZ", "<mo>ℤ</mo>")
        AddFormulaToReplace("setQ", "<mo>ℚ</mo>")
        AddFormulaToReplace("setR", "<mo>ℝ</mo>")
        AddFormulaToReplace("setC", "<mo>ℂ</mo>")
        AddFormulaToReplace("partial", "<mo>∂</mo>")
        AddFormulaToReplace("Im", "<mo>ℑ</mo>")
        AddFormulaToReplace("Re", "<mo>ℜ</mo>")
        ' The table's dlrarrow, drarrow and dlarrow contain none of these four words, so they
        ' reach the table intact.
        AddFormulaToReplace("rightarrow", "<mo>→</mo>")
        AddFormulaToReplace("downarrow", "<mo>↓</mo>")
        AddFormulaToReplace("uparrow", "<mo>↑</mo>")
        AddFormulaToReplace("leftarrow", "<mo>←</mo>")
    End Sub
    ''' <summary>
    ''' Rows run from tightest to loosest binding, because TransformToMathML rewrites every operator
    ''' of one row before the next row. So ^ and _ are built before over, over before + and -, and =
    ''' comes last: a over b + c gives the fraction first and then the sum of that fraction and c.
    ''' Where one keyword contains another, the longer row comes first (dddot, ddot, dot; ndivides,
    ''' divides; simeq, sim), so it is split out whole before the shorter one can cut it.
    ''' </summary>
    Private Sub LoadLibreMathObjects()
        Dim NewObjectToAdd As LibreMathObject
        NewObjectToAdd = Nothing
        ' IdAfter rows take only the next part as operand, so abs {x} puts x inside the mfenced;
        ' MathMLToPutMiddle is not read by that action.
        AddBasicFormula("abs", IdAfter, "<mfenced open=""|"" close=""|""><mrow>", "", "</mrow></mfenced>")
        AddBasicFormula("widevc", IdAfter, "<mover accent=""true""><mi mathvariant=""italic"">", "", "</mi><mo stretchy=""false"">→</mo> </mover>")
        AddBasicFormula("vec", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">→</mo> </mover>")
        AddBasicFormula("bar", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">-</mo> </mover>")
        AddBasicFormula("grave", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">`</mo> </mover>")
        AddBasicFormula("acute", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">,</mo> </mover>")
        AddBasicFormula("tilde", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">~</mo> </mover>")
        AddBasicFormula("hat", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">^</mo> </mover>")
        AddBasicFormula("dddot", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">...</mo> </mover>")
        AddBasicFormula("ddot", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">..</mo> </mover>")
        AddBasicFormula("dot", IdAfter, "<mover accent=""true""><mrow>", "", "</mrow><mo stretchy=""false"">.</mo> </mover>")
        ' These keys hold a space, a star and a dot; ChangeFormulaToMathML escapes them before
        ' using them as a regex, and the split matches them as literal text.
        AddBasicFormula("size *1.8", IdAfter, "<mstyle mathsize=""180%""><mrow>", "", "</mrow></mstyle>")
        AddBasicFormula("size *2.8", IdAfter, "<mstyle mathsize=""280%""><mrow>", "", "</mrow></mstyle>")
        ' IdLimitLike takes the next part as the text under lim and the part after it as the body,
        ' which is placed after the munder rather than inside it.
        AddBasicFormula("<mi>lim</mi> csub", IdLimitLike, "<munder> <mi>lim</mi> <mrow>", "", "</mrow></munder>")
        ' Each key is the operator text written by LoadMathObjectsToReplace followed by from.
        ' MathMLToPutMiddle separates the lower-limit and upper-limit rows.
        AddBasicFormula("<mo>&Cconint;</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">∰</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("<mo>∯</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">∯</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("<mo>&conint;</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">∮</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("<mo>&int; &int; &int;</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">∭</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("<mo>∬</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">∬</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("<mo>&int;</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">∫</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("<mo>&coprod;</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">&coprod;</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("<mo>&Product;</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">&Product;</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("<mo>&sum;</mo> from", IdIntegralLike, " <mrow> <munderover> <mo stretchy=""false"">&sum;</mo> <mrow>", "</mrow><mrow>", "</mrow></munderover>")
        AddBasicFormula("sqrt", IdAfter, "<msqrt>", "", "</msqrt>")
        ' nroot takes the two following parts, index then radicand, and places them radicand
        ' first, as mroot expects: nroot {3} {x} gives <mroot><mrow>x</mrow>
        ' <mrow>3</mrow></mroot>.
        AddBasicFormula("nroot", IdAfterAfter, "<mroot>", "", "</mroot>")
        AddBasicFormula("dlrarrow", IdBeforeAfter, "<mrow>", "</mrow> ⇔ <mrow>", "</mrow>")
        AddBasicFormula("drarrow", IdBeforeAfter, "<mrow>", "</mrow> ⇒ <mrow>", "</mrow>")
        AddBasicFormula("dlarrow", IdBeforeAfter, "<mrow>", "</mrow> ⇐ <mrow>", "</mrow>")
        AddBasicFormula("ortho", IdBeforeAfter, "<mrow>", "</mrow> ⊥ <mrow>", "</mrow>")
        ' IdBeforeAfter rows wrap the part before and the part after, with MathMLToPutMiddle
        ' between them: a _ b gives <msub><mrow>a</mrow> <mrow>b</mrow></msub>.
        AddBasicFormula("_", IdBeforeAfter, "<msub><mrow>", "</mrow> <mrow>", "</mrow></msub>")
        AddBasicFormula("^", IdBeforeAfter, "<msup><mrow>", "</mrow> <mrow>", "</mrow></msup>")
        AddBasicFormula("times", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">×</mo><mrow>", "</mrow>")
        AddBasicFormula("ndivides", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">∤</mo><mrow>", "</mrow>")
        AddBasicFormula("divides", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">|</mo><mrow>", "</mrow>")
        AddBasicFormula("simeq", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">≃</mo><mrow>", "</mrow>")
        AddBasicFormula("sim", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">∼</mo><mrow>", "</mrow>")
        AddBasicFormula("parallel", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">∥</mo><mrow>", "</mrow>")
        AddBasicFormula("over", IdBeforeAfter, "<mfrac><mrow>", "</mrow> <mrow>", "</mrow></mfrac>")
        ' ChangeFormulaToMathML pads + and - with spaces, so a+b splits into a, + and b.
        AddBasicFormula("+", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">+</mo><mrow>", "</mrow>")
        AddBasicFormula("-", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">-</mo><mrow>", "</mrow>")
        AddBasicFormula("intersection", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">∩</mo><mrow>", "</mrow>")
        AddBasicFormula("union", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">∪</mo><mrow>", "</mrow>")
        AddBasicFormula("subset", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">⊂</mo><mrow>", "</mrow>")
        AddBasicFormula("supset", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">⊃</mo><mrow>", "</mrow>")
        AddBasicFormula("inside", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">∈</mo><mrow>", "</mrow>")
        ' = is the last row, so both sides of an equation are fully built before it joins them.
        AddBasicFormula("=", IdBeforeAfter, "<mrow>", "</mrow><mo stretchy=""false"">=</mo><mrow>", "</mrow>")
    End Sub
    ''' <summary>
    ''' Used to keep a substring length at zero or more and to track the deepest brace level.
    ''' </summary>
    Private Function Max(a As Integer, b As Integer) As Integer
        If a > b Then Return a
        Return b
    End Function
    ''' <summary>
    ''' One piece of the formula: SmallFormula is its text, and Depth is its brace level from
    ''' FindDepthOf. Kind is IdFactor for operand text or IdOperator for a keyword cut out by
    ''' SplitSubFormula. The Contains test in TransformToMathML compares all three fields.
    ''' </summary>
    Private Structure PartOfFormula
        Dim SmallFormula As String
        Dim Depth As Integer
        Dim Kind As Integer
    End Structure
    ''' <summary>
    ''' Returns one depth per character. An opening brace is counted at its own index after the
    ''' increase, and a closing brace before the decrease, so both braces belong to the level they
    ''' enclose: a{b}c gives 0, 1, 1, 1, 0.
    ''' </summary>
    Private Function FindDepthOf(ByVal Formula As String) As List(Of Integer)
        Dim i As Integer
        Dim depth = New List(Of Integer)()
        i = 0
        For H = 0 To Formula.Length - 1
            If Formula(H) = "{" Then i = i + 1
            depth.Add(i)
            If Formula(H) = "}" Then i = i - 1
        Next
        Return depth
    End Function
    Private Function MaxDepth(ByVal DepthList As List(Of Integer)) As Integer
        Dim max = 0
        For Each element In DepthList
            If element > max Then max = element
        Next
        Return max
    End Function
    ''' <summary>
    ''' Cuts one part around every occurrence of Splitter, compared without regard to case, into
    ''' alternating factor, operator, factor parts at the input depth; n pieces give 2n - 1 parts.
    ''' The operator holds Splitter as given rather than the matched text, which keeps it equal to
    ''' the table key. Pieces may be empty, e.g. a key at the very start leaves an empty first
    ''' factor. For " a over b " and over, the result is " a ", over, " b ".
    ''' </summary>
    Private Function SplitSubFormula(ByVal PartToSplit As PartOfFormula, ByVal Splitter As String) As List(Of PartOfFormula)
        Dim Parts() As String
        Dim CurrentPart As PartOfFormula
        Dim i As Integer
        Dim depth As Integer = PartToSplit.Depth
        Dim FormulaToSplit As String = PartToSplit.SmallFormula
        Dim SplitParts = New List(Of PartOfFormula)()
        CurrentPart = Nothing
        Parts = Split(FormulaToSplit, Splitter, -1, CompareMethod.Text)
        ' No occurrence found: the text comes back whole as a single factor.
        If Parts.Length = 1 Then
            CurrentPart.Depth = depth
            CurrentPart.SmallFormula = Parts(0)
            CurrentPart.Kind = IdFactor
            SplitParts.Add(CurrentPart)
        Else
            CurrentPart.Depth = depth
            CurrentPart.SmallFormula = Parts(0)
            CurrentPart.Kind = IdFactor
            SplitParts.Add(CurrentPart)
            For i = 0 To Parts.Length - 2
                CurrentPart.Depth = depth
                CurrentPart.SmallFormula = Splitter
                CurrentPart.Kind = IdOperator
                SplitParts.Add(CurrentPart)
                CurrentPart.Depth = depth
                CurrentPart.SmallFormula = Parts(i + 1)
                CurrentPart.Kind = IdFactor
                SplitParts.Add(CurrentPart)
            Next
        End If
        Return SplitParts
    End Function
    ''' <summary>
    ''' True if any row's Formula equals the text exactly, spaces included; every row is checked
    ''' rather than stopping at the first match.
    ''' </summary>
    Private Function AllreadyBelongInListOfLibreMathObjects(ByVal StringToLook As String) As Boolean
        Dim Allready As Boolean = False
        For Each element In ListOfLibreMathObjects
            If element.Formula = StringToLook Then
                Allready = True
            End If
        Next
        Return Allready
    End Function
    ''' <summary>
    ''' Operators pass through unchanged, so a keyword already cut out, say ddot, is not split again
    ''' by the shorter dot. Factors whose whole text is a key are also kept whole. Order and depths
    ''' are preserved.
    ''' </summary>
    Private Function SplitAroundAllMembers(ByRef PartsToSplit As List(Of PartOfFormula), ByVal Splitter As String) As List(Of PartOfFormula)
        Dim FinalSplit = New List(Of PartOfFormula)()
        For Each element In PartsToSplit
            If element.Kind = IdFactor And Not AllreadyBelongInListOfLibreMathObjects(element.SmallFormula) Then
                Dim TempSplit = New List(Of PartOfFormula)()
                Dim NewElement As PartOfFormula
                TempSplit = SplitSubFormula(element, Splitter)
                For Each NewElement In TempSplit
                    FinalSplit.Add(NewElement)
                Next
            Else
                FinalSplit.Add(element)
            End If
        Next
        Return FinalSplit
    End Function
    ''' <summary>
    ''' First cuts the text into runs of equal brace depth, then splits every run around each table
    ''' key in table order. The character where the depth changes is appended to no run, and on
    ''' leaving a level above zero the run loses its last character. Because ChangeFormulaToMathML
    ''' pads every brace with spaces, what is lost is the braces and the spaces beside them. For " x
    ''' { 2 } " the runs are " x " at 0, " 2 " at 1, and an empty run at 0.
    ''' </summary>
    Private Function FormulaInParts(ByVal FormulaToChange As String) As List(Of PartOfFormula)
        Dim depthlist = New List(Of Integer)
        Dim i As Integer
        Dim StartingDepth As Integer = 0
        Dim CurrentPart As String = ""
        Dim TempPart As New PartOfFormula
        Dim TempOpe As New PartOfFormula
        Dim FormulaInBigparts As Object = New List(Of PartOfFormula)()
        Dim libreMathElement As LibreMathObject = Nothing
        depthlist = FindDepthOf(FormulaToChange)
        For i = 0 To FormulaToChange.Length - 1
            If depthlist.Item(i) = StartingDepth Then
                CurrentPart = CurrentPart + FormulaToChange(i)
            Else
                If StartingDepth > 0 Then
                    ' Max keeps Substring from getting a negative length when the run is empty.
                    CurrentPart = CurrentPart.Substring(0, Max(CurrentPart.Length - 1, 0))
                End If
                TempPart.Depth = StartingDepth
                TempPart.SmallFormula = CurrentPart
                TempPart.Kind = IdFactor
                FormulaInBigparts.Add(TempPart)
                CurrentPart = ""
                StartingDepth = depthlist.Item(i)
            End If
        Next
        ' The final run has no depth change after it, so it is added here.
        TempPart.Depth = StartingDepth
        TempPart.Kind = IdFactor
        TempPart.SmallFormula = CurrentPart
        FormulaInBigparts.Add(TempPart)
        ' Each key is split out of all the factors left by the keys before it, so the table order
        ' decides which of two overlapping keywords wins.
        For Each libreMathElement In ListOfLibreMathObjects
            Dim TempList = New List(Of PartOfFormula)()
            TempList = SplitAroundAllMembers(FormulaInBigparts, libreMathElement.Formula)
            ' TransferFrom copies TempList into a fresh list and empties TempList.
            FormulaInBigparts.Clear()
            FormulaInBigparts = TransferFrom(TempList)
        Next
        Return FormulaInBigparts
    End Function
    ''' <summary>
    ''' Copies the parts into a new list and empties the list passed in, so any other reference to
    ''' that list, such as the caller's variable for TransformToMathML, sees it empty afterwards.
    ''' </summary>
    Private Function TransferFrom(ByRef OldParts As List(Of PartOfFormula)) As List(Of PartOfFormula)
        Dim NewParts = New List(Of PartOfFormula)()
        Dim CurrentPart As New PartOfFormula
        For Each CurrentPart In OldParts
            NewParts.Add(CurrentPart)
        Next
        OldParts.Clear()
        Return NewParts
    End Function
    ''' <summary>
    ''' Moves parts at exactly depth one level up and keeps the others. It is called right after
    ''' depth has been rewritten, when no part is deeper, so afterwards the deepest level is depth -
    ''' 1 and the finished markup sits among its parent's parts as an ordinary operand.
    ''' </summary>
    Private Function DecreaseDepth(ByRef OldParts As List(Of PartOfFormula), ByVal depth As Integer) As List(Of PartOfFormula)
        Dim i As Integer
        Dim NewParts = New List(Of PartOfFormula)()
        Dim CurrentPart As PartOfFormula
        For i = 0 To OldParts.Count - 1
            If OldParts.Item(i).Depth = depth Then
                CurrentPart.SmallFormula = OldParts.Item(i).SmallFormula
                CurrentPart.Kind = OldParts.Item(i).Kind
                CurrentPart.Depth = OldParts.Item(i).Depth - 1
            Else
                CurrentPart.SmallFormula = OldParts.Item(i).SmallFormula
                CurrentPart.Kind = OldParts.Item(i).Kind
                CurrentPart.Depth = OldParts.Item(i).Depth
            End If
            NewParts.Add(CurrentPart)
        Next
        Return NewParts
    End Function
    Private Function CombinePartsOfDepth(ByVal OldParts As List(Of PartOfFormula), ByVal depth As Integer) As List(Of PartOfFormula)
        Dim newparts = New List(Of PartOfFormula)()
        Dim AddedPart As PartOfFormula
        Dim i = 0
        Do
            If OldParts.Item(i).Depth = depth And OldParts.Item(i).Kind = IdFactor Then
                AddedPart.SmallFormula = ""
                AddedPart.Depth = depth
                AddedPart.Kind = IdFactor
                Do
                    AddedPart.SmallFormula = AddedPart.SmallFormula + OldParts.Item(i).SmallFormula
                    i = i + 1
                Loop While OldParts.Item(i).Depth = depth And OldParts.Item(i).Kind = IdFactor
                newparts.Add(AddedPart)
            Else
                newparts.Add(OldParts.Item(i))
                i = i + 1
            End If
        Loop While i < OldParts.Count
        Return newparts
    End Function
    ''' <summary>
    ''' Rewrites only the first operator at depth whose trimmed text equals Operation, then returns.
    ''' Parts before it are copied, and the KindOfAction of the matching table row decides which
    ''' neighbours become operands. Those operands and the operator are replaced by one new factor,
    ''' and the rest is copied after it. With no such operator the copy comes back unchanged. ToAdd
    ''' counts the parts consumed from j on; an index past either end throws, and the Catch branches
    ''' put an empty mrow in place of each missing operand.
    ''' </summary>
    Private Function TransformOperationToMathML(ByRef Parts As List(Of PartOfFormula), ByVal depth As Integer, ByVal Operation As String) As List(Of PartOfFormula)
        Dim FinalPart = New List(Of PartOfFormula)()
        Dim CurrentPart As PartOfFormula
        Dim i As Integer
        Dim j As Integer = 0
        Dim LibreMathObjectFound As LibreMathObject = Nothing
        Dim ToAdd As Integer
        Do
            ' Anything that is not an operator at this depth matching Operation is copied as it
            ' is.
            If Not Parts.Item(j).Depth = depth Or (Parts.Item(j).Depth = depth And Parts.Item(j).Kind = IdFactor) Or Not Trim(Parts.Item(j).SmallFormula) = Operation Then
                FinalPart.Add(Parts(j))
                j = j + 1
            Else
                If (Parts.Item(j).Depth = depth And Parts.Item(j).Kind = IdOperator) And Trim(Parts.Item(j).SmallFormula) = Operation Then
                    CurrentPart = Nothing
                    ' The first row whose key equals Operation decides the action.
                    For Each LibreMathObjectFound In ListOfLibreMathObjects
                        If LibreMathObjectFound.Formula = Operation Then
                            Select Case LibreMathObjectFound.KindOfAction
                                Case IdBeforeAfter
                                    Try
                                        ' Everything before j was copied unchanged, so the last
                                        ' added part is Parts(j - 1), the left operand. An
                                        ' operator at the start has none, and RemoveAt throws.
                                        FinalPart.RemoveAt(FinalPart.Count - 1)
                                        ' Parts(j + 1) past the end throws
                                        ' ArgumentOutOfRangeException. The catch then uses an
                                        ' empty mrow for the missing operand. ToAdd counts the
                                        ' parts consumed from j on.
                                        CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j - 1).SmallFormula) + LibreMathObjectFound.MathMLToPutMiddle + Trim(Parts(j + 1).SmallFormula) + LibreMathObjectFound.MathMLToPutAfter
                                        ToAdd = 2
                                    Catch ex As Exception
                                        Try
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j - 1).SmallFormula) + LibreMathObjectFound.MathMLToPutMiddle + "<mrow> </mrow>" + LibreMathObjectFound.MathMLToPutAfter
                                            ToAdd = 1
                                        Catch e As Exception
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + "<mrow> </mrow>" + LibreMathObjectFound.MathMLToPutMiddle + Trim(Parts(j + 1).SmallFormula) + LibreMathObjectFound.MathMLToPutAfter
                                            ToAdd = 2
                                        End Try
                                    End Try

                                    ' The new factor takes the operator's depth, so later
                                    ' operators of this level can use it as an operand.
                                    CurrentPart.Kind = IdFactor
                                    CurrentPart.Depth = depth
                                    FinalPart.Add(CurrentPart)
                                    ' The consumed parts are skipped; when j + ToAdd is past the
                                    ' end, the loop does not run.
                                    For i = j + ToAdd To Parts.Count - 1
                                        FinalPart.Add(Parts(i))
                                    Next
                                    ' Returning after one rewrite lets TransformToMathML check
                                    ' again from the start, since the indices have shifted.
                                    Return FinalPart
                                Case IdAfter
                                    Try
                                        ' sqrt followed by x gives <msqrt>x</msqrt>, consuming two
                                        ' parts; with nothing after the operator, an empty mrow
                                        ' stands in and only the operator is consumed.
                                        CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j + 1).SmallFormula) + LibreMathObjectFound.MathMLToPutAfter
                                        ToAdd = 2
                                    Catch ex As Exception
                                        CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + "<mrow> </mrow>" + LibreMathObjectFound.MathMLToPutAfter
                                        ToAdd = 1
                                    End Try

                                    CurrentPart.Kind = IdFactor
                                    CurrentPart.Depth = depth
                                    FinalPart.Add(CurrentPart)
                                    For i = j + ToAdd To Parts.Count - 1
                                        FinalPart.Add(Parts(i))
                                    Next
                                    Return FinalPart
                                Case IdBefore
                                    Try
                                        CurrentPart.SmallFormula = Trim(Parts(FinalPart.Count - 1).SmallFormula) + LibreMathObjectFound.MathMLToPutAfter
                                        FinalPart.RemoveAt(FinalPart.Count - 1)
                                    Catch ex As Exception
                                        CurrentPart.SmallFormula = "<mrow> </mrow>" + LibreMathObjectFound.MathMLToPutAfter
                                    End Try
                                    CurrentPart.Kind = IdFactor
                                    CurrentPart.Depth = depth
                                    FinalPart.Add(CurrentPart)
                                    For i = j + 1 To Parts.Count - 1
                                        FinalPart.Add(Parts(i))
                                    Next
                                    Return FinalPart
                                Case IdAfterAfter
                                    Try
                                        CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + "<mrow>" + Trim(Parts(j + 2).SmallFormula) + "</mrow> <mrow>" + Trim(Parts(j + 1).SmallFormula) + "</mrow>" + LibreMathObjectFound.MathMLToPutAfter
                                        ToAdd = 3
                                    Catch ex As Exception
                                        ' Parts(j + 2) is missing: the single part left after the
                                        ' operator stays the index and the radicand is an empty
                                        ' mrow. If Parts(j + 1) is missing too, both are empty.
                                        Try
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + "<mrow> </mrow> <mrow>" + Trim(Parts(j + 1).SmallFormula) + "</mrow>" + LibreMathObjectFound.MathMLToPutAfter
                                            ToAdd = 2
                                        Catch e As Exception
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + "<mrow> </mrow> <mrow> </mrow>" + LibreMathObjectFound.MathMLToPutAfter
                                            ToAdd = 1
                                        End Try
                                    End Try


                                    CurrentPart.Kind = IdFactor
                                    CurrentPart.Depth = depth
                                    FinalPart.Add(CurrentPart)
                                    For i = j + ToAdd To Parts.Count - 1
                                        FinalPart.Add(Parts(i))
                                    Next
                                    Return FinalPart
                                Case IdLimitLike
                                    Try
                                        ' With operands a and f this gives <munder> <mi>lim</mi>
                                        ' <mrow>a </mrow></munder>f, consuming three parts.
                                        CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j + 1).SmallFormula) + " " + LibreMathObjectFound.MathMLToPutAfter + Trim(Parts(j + 2).SmallFormula)
                                        ToAdd = 3
                                    Catch ex As Exception
                                        Try
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j + 1).SmallFormula) + " " + LibreMathObjectFound.MathMLToPutAfter + "<mrow> </mrow>"
                                            ToAdd = 2
                                        Catch e As Exception
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + "<mrow> </mrow> " + LibreMathObjectFound.MathMLToPutAfter + "<mrow> </mrow>"
                                            ToAdd = 1
                                        End Try

                                    End Try

                                    CurrentPart.Kind = IdFactor
                                    CurrentPart.Depth = depth
                                    FinalPart.Add(CurrentPart)
                                    For i = j + ToAdd To Parts.Count - 1
                                        FinalPart.Add(Parts(i))
                                    Next
                                    Return FinalPart
                                Case IdIntegralLike
                                    Try
                                        ' A separate "to" part means both limits are given: "int
                                        ' from {a} to {b} {f}" consumes the operator, a, to, b and
                                        ' f, five parts. Otherwise only a lower limit and a body
                                        ' are taken, three parts, under an empty upper limit. The
                                        ' row's MathMLToPutBefore opens an mrow round the operator
                                        ' and its body, closed after the body.
                                        If Trim(Parts(j + 2).SmallFormula) = "to" Then
                                            ' For the int row with operands a, b and f: " <mrow>
                                            ' <munderover> <mo stretchy="false">∫</mo>
                                            ' <mrow>a</mrow><mrow>b</mrow></munderover>f</mrow>".
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j + 1).SmallFormula) + LibreMathObjectFound.MathMLToPutMiddle + Trim(Parts(j + 3).SmallFormula) + LibreMathObjectFound.MathMLToPutAfter + Trim(Parts(j + 4).SmallFormula) + "</mrow>"
                                            ToAdd = 5
                                        Else
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j + 1).SmallFormula) + LibreMathObjectFound.MathMLToPutMiddle + " " + LibreMathObjectFound.MathMLToPutAfter + Trim(Parts(j + 2).SmallFormula) + "</mrow>"
                                            ToAdd = 3
                                        End If

                                    Catch ex As Exception
                                        ' Reached when Parts(j + 2), Parts(j + 3) or Parts(j + 4)
                                        ' lies past the end. If Parts(j + 3) exists, it becomes
                                        ' the body under an empty upper limit and four parts are
                                        ' consumed. Otherwise only the lower limit is kept, with
                                        ' no body.
                                        Try
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j + 1).SmallFormula) + LibreMathObjectFound.MathMLToPutMiddle + " " + LibreMathObjectFound.MathMLToPutAfter + Trim(Parts(j + 3).SmallFormula) + "</mrow>"
                                            ToAdd = 4
                                        Catch e As Exception
                                            CurrentPart.SmallFormula = LibreMathObjectFound.MathMLToPutBefore + Trim(Parts(j + 1).SmallFormula) + LibreMathObjectFound.MathMLToPutMiddle + " " + LibreMathObjectFound.MathMLToPutAfter + "</mrow>"
                                            ToAdd = 3
                                        End Try

                                    End Try

                                    CurrentPart.Kind = IdFactor
                                    CurrentPart.Depth = depth
                                    FinalPart.Add(CurrentPart)
                                    For i = j + ToAdd To Parts.Count - 1
                                        FinalPart.Add(Parts(i))
                                    Next
                                    Return FinalPart
                            End Select
                        End If
                    Next

                End If
            End If
        Loop While j < Parts.Count
        Return FinalPart
    End Function
    ''' <summary>
    ''' Rewrites every operator at depth key by key in table order, so earlier rows bind tighter.
    ''' For each key, TransformOperationToMathML runs again while an operator part with exactly that
    ''' key, this depth and the IdOperator kind remains, and each run removes one. Operators at
    ''' other depths wait for their own pass. The list passed in is emptied by TransferFrom.
    ''' </summary>
    Private Function TransformToMathML(ByRef Parts As List(Of PartOfFormula), ByVal depth As Integer) As List(Of PartOfFormula)
        Dim FinalParts = New List(Of PartOfFormula)()
        Dim CurrentPart As PartOfFormula
        Dim i As Integer = 0
        Dim LibreMathObjectFound As LibreMathObject = Nothing
        FinalParts = TransferFrom(Parts)
        ' CurrentPart only serves as the probe for Contains, which needs all three fields to
        ' match.
        CurrentPart.Depth = depth
        CurrentPart.Kind = IdOperator
        For Each LibreMathObjectFound In ListOfLibreMathObjects
            Dim TemporaryFinalFormula As New List(Of PartOfFormula)()
            CurrentPart.SmallFormula = LibreMathObjectFound.Formula
            Do
                FinalParts = TransformOperationToMathML(FinalParts, depth, CurrentPart.SmallFormula)
            Loop While FinalParts.Contains(CurrentPart)

        Next
        Return FinalParts
    End Function
    ''' <summary>
    ''' Drops parts whose text is empty or only spaces, at every depth, so the neighbours j - 1 and
    ''' j + 1 of an operator in TransformOperationToMathML are real operands rather than spacing
    ''' left by the padding. For example x, ^, blank, 2 becomes x, ^, 2, and ^ then takes x and 2.
    ''' </summary>
    Private Function ClearBlanks(ByRef OldParts As List(Of PartOfFormula)) As List(Of PartOfFormula)
        Dim NewParts = New List(Of PartOfFormula)()
        Dim i As Integer
        For i = 0 To OldParts.Count - 1
            If Len(Trim(OldParts.Item(i).SmallFormula)) > 0 Then
                NewParts.Add(OldParts.Item(i))
            End If
        Next
        Return NewParts
    End Function
    ''' <summary>
    ''' Applies every rule of LoadMathObjectsToReplace in order with String.Replace, which replaces
    ''' all non-overlapping occurrences. The list is cleared before reloading, so rules never pile
    ''' up across calls.
    ''' </summary>
    Private Function ReplaceIndependentOperations(ByVal FormulaToChange As String) As String
        Dim NewFormulaAfterReplacement = FormulaToChange
        Dim FormulaToReplace As LibreMathObject
        ListOfObjectsToReplace.Clear()
        LoadMathObjectsToReplace()
        For Each FormulaToReplace In ListOfObjectsToReplace
            NewFormulaAfterReplacement = NewFormulaAfterReplacement.Replace(FormulaToReplace.Formula, FormulaToReplace.MathMLToPutInstead)
        Next
        Return NewFormulaAfterReplacement
    End Function
    ''' <summary>
    ''' Example: x^{2} goes through the steps below and comes out as
    ''' &lt;msup&gt;&lt;mrow&gt;x&lt;/mrow&gt;
    ''' &lt;mrow&gt;&lt;mn&gt;2&lt;/mn&gt;&lt;/mrow&gt;&lt;/msup&gt;, with the braced group resolved
    ''' at depth 1 and the ^ at depth 0.
    ''' </summary>
    Public Function ChangeFormulaToMathML(ByVal FormulaToChange As String) As String
        Dim MathMLResult As String
        Dim CurrentDepth As Integer = 0
        Dim i As Integer
        Dim MathMLObject As LibreMathObject = Nothing
        Dim FormulaInParties = New List(Of PartOfFormula)()
        ' The padding lets a space-delimited keyword match at either end of the formula too.
        FormulaToChange = ReplaceIndependentOperations(" " + FormulaToChange + " ")
        ' Padding every brace with spaces means the character lost at each depth change in
        ' FormulaInParts is a brace or a space.
        FormulaToChange = FormulaToChange.Replace("}{", " }{ ")
        FormulaToChange = FormulaToChange.Replace("{", " { ")
        FormulaToChange = FormulaToChange.Replace("}", " } ")
        ' The signs are padded after the replacements above, so -+, +- and the quoted forms have
        ' already become single symbols.
        FormulaToChange = FormulaToChange.Replace("+", " + ")
        FormulaToChange = FormulaToChange.Replace("-", " - ")
        ' A trailing space lets a keyword at the very end match the keyword-plus-space pattern
        ' below.
        FormulaToChange = FormulaToChange + " "
        ' The table is reloaded here because the regex below and every splitting and rewriting
        ' step read it.
        ListOfLibreMathObjects.Clear()
        LoadLibreMathObjects()
        For Each MathMLObject In ListOfLibreMathObjects
            ' Puts a space before every keyword that is followed by a space. A keyword that begins
            ' with a letter must not follow one, so "dot" inside "ddot" stays where it is.
            FormulaToChange = System.Text.RegularExpressions.Regex.Replace(FormulaToChange, If(Char.IsLetter(MathMLObject.Formula, 0), "(?<![A-Za-z])", "") + System.Text.RegularExpressions.Regex.Escape(MathMLObject.Formula + " "), " " + MathMLObject.Formula + " ")
        Next
        FormulaInParties = FormulaInParts(FormulaToChange)
        ' The deepest depth found bounds the level loop below.
        For i = 0 To FormulaInParties.Count - 1
            CurrentDepth = Max(CurrentDepth, FormulaInParties(i).Depth)
        Next
        Dim NewFormula = New List(Of PartOfFormula)()
        Dim CurrentPart As PartOfFormula = Nothing
        ' Innermost level first: its operators are rewritten, blanks are dropped at every depth,
        ' and the level is merged into its parent, so each group reaches the next level up as
        ' finished markup.
        For i = CurrentDepth To 1 Step -1
            NewFormula.Clear()
            NewFormula = TransformToMathML(FormulaInParties, i)
            NewFormula = ClearBlanks(NewFormula)
            NewFormula = DecreaseDepth(NewFormula, i)
            FormulaInParties.Clear()
            FormulaInParties = TransferFrom(NewFormula)
        Next
        ' After the loop i is 0, also when there were no braces and the loop never ran, so this
        ' pass handles the top level.
        NewFormula = TransformToMathML(FormulaInParties, i)
        FormulaInParties = TransferFrom(NewFormula)
        MathMLResult = ""
        ' The remaining parts are concatenated in order; text that no operator consumed goes into
        ' the result as it is.
        For Each CurrentPart In FormulaInParties
            MathMLResult = MathMLResult + CurrentPart.SmallFormula
        Next
        Return MathMLResult
    End Function
End Module
