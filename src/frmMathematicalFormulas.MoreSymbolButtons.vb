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
        ' Every handler ends with this same call, so any change to how or where the text is
        ' inserted belongs in PutTheFormulaAtTheAppropriateTextBox rather than in the handlers.
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(65))
    End Sub

    ''' <summary>
    ''' Button47 to Button54 read the position at button number plus 19, carrying on from Button46
    ''' at 65: Button47 reads Keys(66) and Button54 reads Keys(73).
    ''' </summary>
    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        ' Each position from 65 to 128 is read by exactly one handler here. To give a button a
        ' different symbol, change the index in both handlers involved. Otherwise two buttons
        ' insert the same key and another key is left with no button.
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(66))
    End Sub

    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(67))
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(68))
    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(69))
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(70))
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(71))
    End Sub


    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(72))
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(73))
    End Sub

    ''' <summary>
    ''' Button55 is skipped here. Button56 takes position 74, straight after Button54 at 73, and
    ''' Button55 is wired further down to position 114.
    ''' </summary>
    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        ' From Button56 to Button63 the offset is 18 rather than 19, because Button55 is left out
        ' of this run: Button56 reads 74 and Button63 reads 81.
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(74))
    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(75))
    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(76))
    End Sub

    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(77))
    End Sub

    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button60.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(78))
    End Sub

    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(79))
    End Sub

    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(80))
    End Sub

    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(81))
    End Sub

    ''' <summary>
    ''' Button41, Button42 and Button3 fill positions 82 to 84, between Button63 at 81 and Button64
    ''' at 85.
    ''' </summary>
    Private Sub Button41_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        ' The Handles clause, not the method name, binds each handler to its button. The _1 suffix
        ' on these three names has no bearing on which click runs them or which position they
        ' read.
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(82))
    End Sub

    Private Sub Button42_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(83))
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(84))
    End Sub

    ''' <summary>
    ''' Button64 to Button74 read the position at button number plus 21: Button64 reads Keys(85) and
    ''' Button74 reads Keys(95).
    ''' </summary>
    Private Sub Button64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button64.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(85))
    End Sub

    Private Sub Button65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button65.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(86))
    End Sub

    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(87))
    End Sub

    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(88))
    End Sub

    Private Sub Button68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button68.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(89))
    End Sub

    Private Sub Button69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button69.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(90))
    End Sub

    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button70.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(91))
    End Sub

    Private Sub Button71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button71.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(92))
    End Sub

    Private Sub Button72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button72.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(93))
    End Sub

    Private Sub Button73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button73.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(94))
    End Sub

    Private Sub Button74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button74.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(95))
    End Sub

    ''' <summary>
    ''' Button77 and Button78 take positions 96 and 97, ahead of Button76 at 98, so button number
    ''' order and position order differ in this stretch.
    ''' </summary>
    Private Sub Button77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button77.Click
        ' Button77 and Button78 keep an offset of 19 (77 gives 96 and 78 gives 97), and Button76
        ' below jumps to 22 (76 gives 98).
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(96))
    End Sub

    Private Sub Button78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button78.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(97))
    End Sub

    Private Sub Button76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button76.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(98))
    End Sub

    ''' <summary>
    ''' Button79 to Button92 read the position at button number plus 20, from Keys(99) up to
    ''' Keys(112).
    ''' </summary>
    Private Sub Button79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button79.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(99))
    End Sub

    Private Sub Button80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button80.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(100))
    End Sub

    Private Sub Button81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button81.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(101))
    End Sub

    Private Sub Button82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button82.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(102))
    End Sub

    Private Sub Button83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button83.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(103))
    End Sub

    Private Sub Button84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button84.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(104))
    End Sub

    Private Sub Button85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button85.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(105))
    End Sub

    Private Sub Button86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button86.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(106))
    End Sub

    Private Sub Button87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button87.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(107))
    End Sub

    Private Sub Button88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button88.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(108))
    End Sub

    Private Sub Button89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button89.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(109))
    End Sub

    Private Sub Button90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button90.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(110))
    End Sub

    Private Sub Button91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button91.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(111))
    End Sub

    Private Sub Button92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button92.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(112))
    End Sub

    ''' <summary>
    ''' Button75 takes position 113 and Button55 takes 114, after Button92 at 112. Both sit out of
    ''' numeric sequence.
    ''' </summary>
    Private Sub Button75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button75.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(113))
    End Sub

    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button55.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(114))
    End Sub

    ''' <summary>
    ''' Button93 to Button96 read the position at button number plus 22, from Keys(115) up to
    ''' Keys(118). Button102 further down lands on the same offset, reading 124.
    ''' </summary>
    Private Sub Button93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button93.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(115))
    End Sub

    Private Sub Button94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button94.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(116))
    End Sub

    Private Sub Button95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button95.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(117))
    End Sub

    Private Sub Button96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button96.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(118))
    End Sub

    ''' <summary>
    ''' Button101 takes position 119, before Button97 to Button100 at 120 to 123. Button102 then
    ''' continues at 124.
    ''' </summary>
    Private Sub Button101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button101.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(119))
    End Sub

    ''' <summary>
    ''' Button97 to Button100 read the position at button number plus 23, from Keys(120) up to
    ''' Keys(123).
    ''' </summary>
    Private Sub Button97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button97.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(120))
    End Sub

    Private Sub Button98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button98.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(121))
    End Sub

    Private Sub Button99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button99.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(122))
    End Sub

    Private Sub Button100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button100.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(123))
    End Sub

    Private Sub Button102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button102.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(124))
    End Sub

    ''' <summary>
    ''' Buttons 106 down to 103 map to positions 125 up to 128, in reverse order of their numbers.
    ''' </summary>
    Private Sub Button106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button106.Click
        ' In this last run the position is 231 minus the button number: Button106 gives 125,
        ' Button105 gives 126, Button104 gives 127 and Button103 gives 128.
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(125))
    End Sub

    Private Sub Button105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button105.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(126))
    End Sub

    Private Sub Button104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button104.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(127))
    End Sub

    ''' <summary>
    ''' Position 128 is the highest read in this form, so MathematicalSymbols must hold at least 129
    ''' entries for every button here to insert a symbol.
    ''' </summary>
    Private Sub Button103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button103.Click
        PutTheFormulaAtTheAppropriateTextBox(frmScaleAssistant.MathematicalSymbols.Keys(128))
    End Sub

End Class
