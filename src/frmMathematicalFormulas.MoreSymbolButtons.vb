Partial Public Class frmMathematicalFormulas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler in this form inserts the key stored at a fixed position of
    ''' frmScaleAssistant.MathematicalSymbols, never its value. The position is the only link
    ''' between a button and its symbol. Adding, removing or reordering entries at or before
    ''' position 128 therefore changes what these buttons insert, with no error raised.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        ' This form reads positions 65 to 128, one per button, 64 buttons in all. Button numbers
        ' do not follow the positions, so use the index in each handler, not the button name, to
        ' find which symbol a button gives.
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(65)
        ' Every handler ends with this same call, so any change to how or where the text is
        ' inserted belongs in PutTheFormulaAtTheAppropriateTextBox rather than in the handlers.
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(66)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(67)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(68)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(69)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(70)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(71)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub


    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(72)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(73)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    ''' <summary>
    ''' Button55 is skipped here. Button56 takes position 74, straight after Button54 at 73, and
    ''' Button55 is wired further down to position 114.
    ''' </summary>
    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(74)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(75)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(76)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(77)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button60.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(78)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(79)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(80)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(81)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    ''' <summary>
    ''' Button41, Button42 and Button3 fill positions 82 to 84, between Button63 at 81 and Button64
    ''' at 85.
    ''' </summary>
    Private Sub Button41_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(82)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button42_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(83)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(84)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button64.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(85)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button65.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(86)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(87)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(88)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button68.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(89)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button69.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(90)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button70.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(91)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button71.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(92)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button72.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(93)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button73.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(94)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button74.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(95)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    ''' <summary>
    ''' Button77 and Button78 take positions 96 and 97, ahead of Button76 at 98, so button number
    ''' order and position order differ in this stretch.
    ''' </summary>
    Private Sub Button77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button77.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(96)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button78.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(97)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button76.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(98)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button79.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(99)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button80.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(100)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button81.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(101)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button82.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(102)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button83.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(103)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button84.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(104)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button85.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(105)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button86.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(106)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button87.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(107)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button88.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(108)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button89.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(109)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button90.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(110)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button91.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(111)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button92.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(112)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    ''' <summary>
    ''' Button75 takes position 113 and Button55 takes 114, after Button92 at 112. Both sit out of
    ''' numeric sequence.
    ''' </summary>
    Private Sub Button75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button75.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(113)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button55.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(114)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button93.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(115)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button94.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(116)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button95.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(117)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button96.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(118)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    ''' <summary>
    ''' Button101 takes position 119, before Button97 to Button100 at 120 to 123. Button102 then
    ''' continues at 124.
    ''' </summary>
    Private Sub Button101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button101.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(119)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button97.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(120)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button98.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(121)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button99.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(122)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button100.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(123)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button102.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(124)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    ''' <summary>
    ''' Buttons 106 down to 103 map to positions 125 up to 128, in reverse order of their numbers.
    ''' </summary>
    Private Sub Button106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button106.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(125)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button105.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(126)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    Private Sub Button104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button104.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(127)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

    ''' <summary>
    ''' Position 128 is the highest read in this form, so MathematicalSymbols must hold at least 129
    ''' entries for every button here to insert a symbol.
    ''' </summary>
    Private Sub Button103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button103.Click
        Dim Answer As String = frmScaleAssistant.MathematicalSymbols.Keys(128)
        PutTheFormulaAtTheAppropriateTextBox(Answer)
    End Sub

End Class
