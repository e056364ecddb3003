' Provides a palette of symbol buttons that writes a chosen mathematical symbol into whichever
' control on frmScaleAssistant the user was editing. Every click handler takes the key at a fixed
' position in frmScaleAssistant.MathematicalSymbols.Keys and passes it to
' PutTheFormulaAtTheAppropriateTextBox. That method reads two selectors on frmScaleAssistant, the
' requesting context and the control that had focus, to pick a target. Text boxes receive the
' symbol through PutFormulaAtCaret, spliced in at the caret, while the grid cell receives it
' appended to its value. For the three new-item boxes, the caret position after insertion is kept
' in the public position fields. Both selectors must be set on frmScaleAssistant before a button
' is clicked, because this form reads them on every click and has no default target.
Partial Public Class frmMathematicalFormulas
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button97 As System.Windows.Forms.Button

    ''' <summary>
    ''' Caret offsets, counted in characters from the start of the text, for the new-item prompt,
    ''' short name and solution boxes after a symbol is inserted. They are written only in the
    ''' SelectCreateNewItem branch of PutTheFormulaAtTheAppropriateTextBox. They keep their last
    ''' value, initially 0, while symbols go to any other control.
    ''' </summary>
    Public NewItemPromptCaretPosition As Integer
    Public NewItemShortNameCaretPosition As Integer
    Public NewItemSolutionCaretPosition As Integer

    ''' <summary>
    ''' Splits the box's text at SelectionStart and rebuilds it with the symbol between the two
    ''' halves. Mid counts from 1 while SelectionStart counts from 0, so the first Mid takes exactly
    ''' SelectionStart characters and the second starts one past them. For example, text "a+b" with
    ''' the caret at 2 splits into "a+" and "b", the text becomes "a+" then the symbol then "b", and
    ''' a one-character symbol leaves the caret at 3.
    ''' </summary>
    Private Sub PutFormulaAtCaret(ByRef BufferTextBox As RichTextBox,
                                  ByVal FormulaToAdd As String)


        ' The offset is captured before Text is reassigned, because the restore at the end needs
        ' the position from before the rewrite.
        Dim IntIsertPointer As Integer = BufferTextBox.SelectionStart
        Dim StrPartBefore As String
        Dim StrPartAfter As String

        ' With the caret at 0, Mid with a length of 0 returns an empty string, and on an empty box
        ' both halves are empty. Inserting at the very start or into an empty box therefore needs
        ' no special case.
        StrPartBefore = Mid(BufferTextBox.Text, 1, IntIsertPointer)
        ' Leaving out the length takes everything to the end. With the caret at the end, the start
        ' lies past the last character and Mid returns an empty string rather than failing.
        StrPartAfter = Mid(BufferTextBox.Text, IntIsertPointer + 1)
        ' Only SelectionStart is used and the selection length is ignored. Selected text is not
        ' replaced: the symbol goes in front of it and the selected text stays after it. Assigning
        ' Text replaces the whole content as plain text, so any formatting already in the box is
        ' not kept. The caret is then put back after the inserted symbol.
        BufferTextBox.Text = StrPartBefore + FormulaToAdd + StrPartAfter
        ' Len of a Nothing symbol is 0 and + treats Nothing as empty text. A key lookup that found
        ' nothing therefore leaves the text unchanged and the caret where it was.
        BufferTextBox.SelectionStart = IntIsertPointer + Len(FormulaToAdd)

    End Sub

    ''' <summary>
    ''' Routes the symbol through two nested Select Case blocks: the outer one on which
    ''' frmScaleAssistant context asked for the palette, the inner one on which of its controls had
    ''' focus. Neither level has a Case Else, so an unmatched context, or a focused control not
    ''' listed under the current context, makes the click do nothing. A focus value counts only
    ''' under its own context; for instance, txtOption1 is ignored while the context is
    ''' SelectCreateNewItem.
    ''' </summary>
    Private Sub PutTheFormulaAtTheAppropriateTextBox(ByVal FormulaToAdd As String)

        Select Case frmScaleAssistant.FormThatCallForMathematicalFormulas

            ' In option editing, the short name box and the ten option boxes take the symbol at
            ' the caret, and no caret position is stored afterwards.
            Case FormThatAsksForAMathematicalExpression.SelectOptionType

                ' The focus selector is read at click time, so it reflects whatever value
                ' frmScaleAssistant holds at that moment, not when this form opened.
                Select Case frmScaleAssistant.PartOfTheFormThatGetFocus

                    Case SelectedObjectOnWhichTheUserClicks.txtValCorrShortName
                        PutFormulaAtCaret(frmScaleAssistant.txtValCorrShortName,
                                          FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption1
                        PutFormulaAtCaret(frmScaleAssistant.txtOption1, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption2
                        PutFormulaAtCaret(frmScaleAssistant.txtOption2, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption3
                        PutFormulaAtCaret(frmScaleAssistant.txtOption3, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption4
                        PutFormulaAtCaret(frmScaleAssistant.txtOption4, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption5
                        PutFormulaAtCaret(frmScaleAssistant.txtOption5, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption6
                        PutFormulaAtCaret(frmScaleAssistant.txtOption6, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption7
                        PutFormulaAtCaret(frmScaleAssistant.txtOption7, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption8
                        PutFormulaAtCaret(frmScaleAssistant.txtOption8, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption9
                        PutFormulaAtCaret(frmScaleAssistant.txtOption9, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtOption10
                        PutFormulaAtCaret(frmScaleAssistant.txtOption10, FormulaToAdd)
                End Select

            ' New item editing is the only branch that records the caret after insertion, with one
            ' field per box, so each of the three boxes keeps its own position.
            Case FormThatAsksForAMathematicalExpression.SelectCreateNewItem

                'insert the mathematical expression according for the appropriate focus control

                Select Case frmScaleAssistant.PartOfTheFormThatGetFocus

                    Case SelectedObjectOnWhichTheUserClicks.txtNewItemShortName
                        PutFormulaAtCaret(frmScaleAssistant.txtNewItemShortName,
                                               FormulaToAdd)
                        ' This stores the position just after the inserted symbol so the caret can
                        ' be put back there: PutFormulaAtCaret left SelectionStart there. For
                        ' example, a caret at 4 and a 3-character symbol give 7.
                        NewItemShortNameCaretPosition = frmScaleAssistant.txtNewItemShortName.SelectionStart
                    Case SelectedObjectOnWhichTheUserClicks.txtItemPrompt
                        PutFormulaAtCaret(frmScaleAssistant.txtItemPrompt, FormulaToAdd)
                        ' Reading SelectionStart after PutFormulaAtCaret matters. Read before it,
                        ' the stored position would sit in front of the new symbol, not after it.
                        NewItemPromptCaretPosition = frmScaleAssistant.txtItemPrompt.SelectionStart
                    Case SelectedObjectOnWhichTheUserClicks.txtSolutionOfTheExercise
                        PutFormulaAtCaret(frmScaleAssistant.txtSolutionOfTheExercise, FormulaToAdd)
                        NewItemSolutionCaretPosition = frmScaleAssistant.txtSolutionOfTheExercise.SelectionStart
                End Select

            ' In scale or questionnaire naming, only the long name and description boxes are
            ' targets, and neither records its caret.
            Case FormThatAsksForAMathematicalExpression.SelectOptionsScale

                'insert the mathematical expression according for the appropriate focus control

                Select Case frmScaleAssistant.PartOfTheFormThatGetFocus

                    Case SelectedObjectOnWhichTheUserClicks.txtScaleOrQuestionnaireLongName
                        PutFormulaAtCaret(frmScaleAssistant.txtScaleOrQuestionnaireLongName, FormulaToAdd)
                    Case SelectedObjectOnWhichTheUserClicks.txtScaleOrQuestionnaireDescription
                        PutFormulaAtCaret(frmScaleAssistant.txtScaleOrQuestionnaireDescription, FormulaToAdd)
                End Select

            ' Multi-item scale creation mixes two kinds of target: a text box that gets the symbol
            ' at its caret, and a grid whose current cell gets it at the end.
            Case FormThatAsksForAMathematicalExpression.CreateANewMultiItemScale

                Select Case frmScaleAssistant.PartOfTheFormThatGetFocus

                    Case SelectedObjectOnWhichTheUserClicks.txtNameOfMultipleItemsScales
                        PutFormulaAtCaret(frmScaleAssistant.txtNameOfMultipleItemsScales,
                                               FormulaToAdd)
                    ' The grid path skips PutFormulaAtCaret, so the symbol is joined to the end of
                    ' the current cell's value with &, whatever the edit position in the cell. A
                    ' cell holding "x+1" becomes "x+1" followed by the symbol. Because & treats
                    ' Nothing as empty text, a cell whose value is Nothing ends up holding just
                    ' the symbol.
                    Case SelectedObjectOnWhichTheUserClicks.dgrMultipleItems
                        'this is a grid with options to which we can easilly put text
                        'through code
                        frmScaleAssistant.dgrMultipleitems.CurrentCell.Value = frmScaleAssistant.dgrMultipleitems.CurrentCell.Value & FormulaToAdd

                End Select

        End Select

    End Sub

#Region "mathematical symbols"
    ''' <summary>
    ''' Each handler in this region is the same one-liner, differing only in the index. A button is
    ''' tied to its symbol by position in the Keys enumeration of
    ''' frmScaleAssistant.MathematicalSymbols, index 0 here. Inserting, removing or reordering
    ''' entries in that collection shifts the symbol of every button at or after that position, so
    ''' the two must be kept in step.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetN.Click

        ' ElementAtOrDefault returns Nothing instead of throwing when the index is past the last
        ' key, and the insertion paths treat Nothing as empty text.
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(0))

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetZ.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(1))

    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetQ.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(2))

    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetR.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(3))

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetC.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(4))

    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, decides which button fires this handler:
    ''' Button1_Click_1 is wired to btnxovery and takes index 5.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxovery.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(5))

    End Sub
    Private Sub btnsqrtx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsqrtx.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(6))

    End Sub
    Private Sub btnnthroot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnthroot.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(7))

    End Sub
    Private Sub btnexpa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexpa.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(8))

    End Sub
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbara.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(9))

    End Sub
    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnveca.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(10))

    End Sub
    ''' <summary>
    ''' Button4_Click_1 handles Button4, while Button4_Click above handles btnsetR, so find a
    ''' button's handler by its Handles clause.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(11))

    End Sub
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(12))

    End Sub
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(13))

    End Sub
    Private Sub btnabsa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnabsa.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(14))

    End Sub
    Private Sub btnexists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexists.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(15))

    End Sub
    Private Sub btnemptyset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnemptyset.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(16))

    End Sub
    Private Sub btninfty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btninfty.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(17))

    End Sub
    Private Sub btnin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnin.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(18))

    End Sub
    Private Sub btnnotin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnotin.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(19))

    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(20))

    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(21))

    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(22))

    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(23))

    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(24))

    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(25))

    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(26))

    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(27))

    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(28))

    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(29))

    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(30))

    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(31))

    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(32))

    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(33))

    End Sub
    ''' <summary>
    ''' Indices follow the order of the handlers, not the button numbers: Button22 takes 34 and
    ''' Button21, below it, takes 35.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(34))

    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(35))

    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(36))

    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(37))

    End Sub
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(38))

    End Sub
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(39))

    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(40))

    End Sub
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(41))

    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(42))

    End Sub
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(43))

    End Sub
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(44))

    End Sub
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(45))

    End Sub
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(46))

    End Sub
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(47))

    End Sub
    ''' <summary>
    ''' The named buttons with the _Click_1 suffix follow the same rule, and btninta continues the
    ''' sequence at 48.
    ''' </summary>
    Private Sub btninta_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btninta.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(48))

    End Sub
    Private Sub btniint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btniint.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(49))

    End Sub
    Private Sub btniiinta_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btniiinta.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(50))

    End Sub
    Private Sub btnsuma_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsuma.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(51))

    End Sub
    Private Sub sumfrom3b_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sumfrom3b.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(52))

    End Sub
    Private Sub btnproda_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnproda.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(53))

    End Sub

    Private Sub Button1_Click_5(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(54))

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(55))

    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(56))
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(57))
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(58))
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(59))
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(60))
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(61))
    End Sub

    ''' <summary>
    ''' Button numbers jump from 40 to 43 while the index goes on from 61 to 62, so the index is the
    ''' only link between a button and its symbol.
    ''' </summary>
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(62))
    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(63))
    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        ' This last handler uses index 64, so the palette reads the first 65 keys. Keys beyond
        ' that are never offered, and if the collection holds fewer, the buttons past its end
        ' insert nothing.
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys.ElementAtOrDefault(64))
    End Sub


#End Region

End Class
