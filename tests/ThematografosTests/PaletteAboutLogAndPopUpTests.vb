Imports System.Reflection

''' <summary>
''' Tests the formula palette, the About box, the log window and the summary pop-up, each opened
''' through the main window's own buttons, menu entries and labels.
''' </summary>
Public Class PaletteAboutLogAndPopUpTests

    ''' <summary>The texts of every field of the four editors that the palette can write into.</summary>
    Private Shared Function EditorFields(ByVal MainForm As frmScaleAssistant) As List(Of String)
        ' Snapshots every field in a fixed order, the 17 text boxes first and then each grid cell
        ' row by row. The test compares two snapshots index by index, so both must be taken with
        ' the same grid rows. A cell with no value gives Nothing, which VB's string <> treats as
        ' equal to an empty string.
        With MainForm
            Dim Fields As New List(Of String) From {.txtValCorrShortName.Text, .txtOption1.Text, .txtOption2.Text, .txtOption3.Text, .txtOption4.Text,
                .txtOption5.Text, .txtOption6.Text, .txtOption7.Text, .txtOption8.Text, .txtOption9.Text, .txtOption10.Text,
                .txtNewItemShortName.Text, .txtItemPrompt.Text, .txtSolutionOfTheExercise.Text,
                .txtScaleOrQuestionnaireLongName.Text, .txtScaleOrQuestionnaireDescription.Text, .txtNameOfMultipleItemsScales.Text}
            For Each Row As DataGridViewRow In .dgrMultipleitems.Rows
                For Each Cell As DataGridViewCell In Row.Cells
                    Fields.Add(CStr(Cell.Value))
                Next
            Next
            Return Fields
        End With
    End Function

    ' In each editor: click a field, open the palette, press "a over b" and "square root": both
    ' codes land in that field and nowhere else.
    <Theory>
    <InlineData("ValueCorrespondence")>
    <InlineData("Item")>
    <InlineData("Scale")>
    <InlineData("Grid")>
    Public Sub ThePaletteWritesIntoTheFieldClickedLast(ByVal Editor As String)
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Dim Field As Control
                   ' Each case opens one editor and picks the field to click: the second option of
                   ' a set, the hint of an item, the description of a scale, or a cell of the grid
                   ' editor.
                   Select Case Editor
                       Case "ValueCorrespondence"
                           MainForm.btnCreateValueCorrespondence.PerformClick()
                           Field = MainForm.txtOption2
                       Case "Item"
                           MainForm.btnCreateItem.PerformClick()
                           Field = MainForm.txtSolutionOfTheExercise
                       Case "Scale"
                           Make.Item(MainForm, "Ε1", "Ερώτηση", -1, "Υπόδειξη")
                           MainForm.btnCreateScale.PerformClick()
                           Field = MainForm.txtScaleOrQuestionnaireDescription
                       Case Else
                           ' The grid editor is opened from its menu entry and given one row,
                           ' whose cell (0, 0) is made current; the final check reads the
                           ' palette's text back from that current cell.
                           MainForm.mnuCreateScale2.PerformClick()
                           Field = MainForm.dgrMultipleitems
                           MainForm.dgrMultipleitems.Rows.Add("Εκφώνηση")
                           MainForm.dgrMultipleitems.CurrentCell = MainForm.dgrMultipleitems(0, 0)
                   End Select
                   ' Taken after the editor is set up, so the only difference left to find is what
                   ' the palette writes.
                   Dim Before = EditorFields(MainForm)
                   ' The field is clicked before the palette opens, which makes it the last one
                   ' clicked.
                   Ui.Raise(Field, "OnClick", EventArgs.Empty)
                   MainForm.imgMathematicalSymbols.PerformClick()
                   ' Single fails unless exactly one palette window is open.
                   Dim Palette = Application.OpenForms.OfType(Of frmMathematicalFormulas).Single()
                   Palette.btnxovery.PerformClick()
                   Palette.btnsqrtx.PerformClick()

                   Dim After = EditorFields(MainForm)
                   ' These are the indexes of the fields whose text differs; exactly one must
                   ' differ, and both codes must be in it, so the two presses wrote into the same
                   ' field.
                   Dim Changed = Enumerable.Range(0, Before.Count).Where(Function(i) Before(i) <> After(i)).ToList()
                   Assert.Single(Changed)
                   Dim Written = After(Changed(0))
                   Assert.Contains(" {α} over {β} ", Written)
                   Assert.Contains(" {sqrt{x}} ", Written)
                   ' A grid's Text is not its cell value, so for the grid the current cell is
                   ' compared instead.
                   If TypeOf Field Is DataGridView Then
                       Assert.Equal(Written, CStr(MainForm.dgrMultipleitems.CurrentCell.Value))
                   Else
                       Assert.Equal(Written, Field.Text)
                   End If
               End Sub)
    End Sub

    ' Help > About shows its six texts from StringsRepository and closes with its button.
    <Fact>
    Public Sub AboutShowsItsTextsAndClosesWithItsButton()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Dim Shown As New List(Of String)
                   ' The check is set up before the menu click, since it has to read the box's six
                   ' texts and press its button while the box is open.
                   Ui.WhenOpen(Function(Window) TypeOf Window Is frmMyAboutBox,
                               Sub(Window)
                                   Dim Box = CType(Window, frmMyAboutBox)
                                   ' The boxes are read in the order of the expected strings
                                   ' below, TextBox6 first, so a text in the wrong box fails the
                                   ' Equal.
                                   Shown.AddRange({Box.TextBox6.Text, Box.TextBox1.Text, Box.TextBox2.Text, Box.TextBox5.Text, Box.TextBox3.Text, Box.TextBox4.Text})
                                   Box.Button1.PerformClick()
                               End Sub)
                   MainForm.AboutToolStripMenuItem.PerformClick()

                   Assert.Equal({StringsRepository.txtThematografosTheSecondHandOfATeacher, StringsRepository.txtAboutThematografos,
                                 StringsRepository.txtPelbebexLorvidexMathematician, StringsRepository.txtForCommentsDoNotHesitateToContactMe,
                                 StringsRepository.txtMonthAndBuildOfThematografos, StringsRepository.txtThematografosIsFreeSoftware}, Shown)
                   ' This also fails if any of the six strings is empty.
                   Assert.DoesNotContain("", Shown)
                   ' Button1 must have closed the box.
                   Assert.Empty(Application.OpenForms.OfType(Of frmMyAboutBox)())
               End Sub)
    End Sub

    ' After two actions that leave status-line messages (a click on a set, then on an item, in
    ' the lists), a click on the status line opens the log window with both.
    <Fact>
    Public Sub TheStatusLineOpensTheLogWithEveryMessage()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Όχι")
                   Make.Item(MainForm, "Ε1", "Ερώτηση", 0)
                   ' A click on row 0 of each list leaves one message; the log must then hold both
                   ' rows' short reports.
                   For Each List In {MainForm.lstValueCorrespondence, MainForm.lstItems}
                       Ui.ClickRow(List, 0)
                   Next
                   MainForm.lblInformation.PerformClick()

                   Dim Log = Application.OpenForms.OfType(Of frmLogWindow).Single().txtThematografosLog.Text
                   Assert.Contains(MainForm.ActiveValueCorrespondences(0).ShortReportOfValueCorrespondenceActivity(), Log)
                   Assert.Contains(MainForm.ActiveItems(0).ShortReportOfItemActivity(), Log)
               End Sub)
    End Sub

    ' Hovering over the summary shows the counts in a pop-up, and a click on the window closes it.
    <Fact>
    Public Sub TheSummaryPopUpShowsAndCloses()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Όχι")
                   ' lblSummary is a ToolStripItem, whose OnMouseHover is protected, so it is
                   ' called through reflection, as a hover over the label would call it.
                   GetType(ToolStripItem).GetMethod("OnMouseHover", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(MainForm.lblSummary, {EventArgs.Empty})

                   Dim PopUp = Application.OpenForms.OfType(Of frmPopUpWindow).Single()
                   Assert.True(PopUp.Visible)
                   ' With one set made, the pop-up text holds the label, the double dots and the
                   ' count 1 run together.
                   Assert.Contains(StringsRepository.txtValueCorrespondences & StringsRepository.txtDoubleDots & "1", PopUp.txtPopUpMessage.Text)
                   ' A click on the main window must close the pop-up and leave none in OpenForms.
                   Ui.Raise(MainForm, "OnClick", EventArgs.Empty)
                   Assert.Empty(Application.OpenForms.OfType(Of frmPopUpWindow)())
               End Sub)
    End Sub

End Class
