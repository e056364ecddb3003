Imports System.Reflection

''' <summary>A scale exported to a web page, and the formula converter behind it.</summary>
Public Class HTMLExportTests

    ''' <summary>
    ''' Builds a scale (a multiple-choice item on three options, an open one, and one
    ''' with two formulas), selects it, presses "HTML" and continues frmCreateHTML with a new
    ''' folder; returns that folder.
    ''' </summary>
    Private Shared Function ExportThroughTheDialog(ByVal WithPHP As Boolean) As String
        ' A new folder for each call keeps the files of one export apart from another's.
        Dim Folder = IO.Path.Combine(IO.Path.GetTempPath(), "thematografos-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Ίσως", "Όχι")
                   Make.Item(MainForm, "Ε1", "Πρώτη ερώτηση", 0)
                   Make.Item(MainForm, "Ε2", "Δεύτερη ερώτηση")
                   ' Ε3 holds two formulas between $$ marks, a fraction and a sum, with text
                   ' before them.
                   Make.Item(MainForm, "Ε3", "x=$$a over b$$ and $$sum from {i=1} to {n} i$$")
                   Make.Scale(MainForm, "Τεστ", 0, 1, 2)
                   ' A click on the scale's row, as the user selects it: the list's MouseClick
                   ' handler enables the export buttons.
                   Ui.ClickRow(MainForm.lstScales, 0)
                   MainForm.btnSubmitToHTML.PerformClick()
                   Dim Dialog = Application.OpenForms.OfType(Of frmCreateHTML)().Single()
                   Dialog.txtWorkingDirectory.Text = Folder
                   Dialog.rbtHTMLWithPHP.Checked = WithPHP
                   ' The answer is set up before Continue, because the message box opens during
                   ' that click.
                   Ui.Answer(Of frmMyMessageBox)("btnOK")
                   Dialog.btnContinue.PerformClick()
               End Sub)
        Return Folder
    End Function

    <Fact>
    Public Sub TheSimplePageHoldsTheTitleThePromptsAndTheFormulas()
        Dim Folder = ExportThroughTheDialog(False)
        ' The page is named after the scale.
        Dim Page = IO.File.ReadAllText(IO.Path.Combine(Folder, "Τεστ.html"))
        Assert.Contains("Τεστ", Page)
        Assert.Contains("Πρώτη ερώτηση", Page)
        Assert.Contains("Δεύτερη ερώτηση", Page)
        ' The text before the first formula is kept, followed by a space and then the MathML.
        Assert.Contains("x= <?xml", Page)
        Assert.Contains("<mfrac>", Page)
        Assert.Contains("&sum;", Page)
        ' The sum must appear as &sum; and never as an integral sign.
        Assert.DoesNotContain("∫", Page)
        Assert.DoesNotContain("type=""radio""", Page)
        ' Without PHP the export writes this page and no other file.
        Assert.Single(IO.Directory.GetFiles(Folder))
        IO.Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub ThePHPPageAddsTheGradingFileAndOneRadioButtonPerOption()
        Dim Folder = ExportThroughTheDialog(True)
        Dim Page = IO.File.ReadAllText(IO.Path.Combine(Folder, "Τεστ.html"))
        ' The form posts to Test.php, a fixed ASCII name, even though the scale is named in Greek.
        Assert.Contains("<form name=""myform"" action=""Test.php""", Page)
        ' Splitting on the radio-button text gives one more piece than there are matches, so 4
        ' pieces mean 3 buttons for q1, one for each option of "Συμφωνία".
        Assert.Equal(3, Page.Split(New String() {"type=""radio"" name=""q1"""}, StringSplitOptions.None).Length - 1)
        ' The grading file reads the answer to the third question from the posted form.
        Assert.Contains("$q3 = $_POST[""q3""]", IO.File.ReadAllText(IO.Path.Combine(Folder, "Test.php")))
        IO.Directory.Delete(Folder, True)
    End Sub

    ' A password with $ and ", a scale name with ', and a prompt on two lines reach the grading page as typed.
    <Fact>
    Public Sub TheMailedGradingPageKeepsTheMailSettingsAndPromptsAsTyped()
        Dim Folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "thematografos-" & Guid.NewGuid().ToString("N"))).FullName
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Όχι")
                   Make.Item(MainForm, "Ε1", "Πρώτη" & vbLf & "γραμμή", 0)
                   Make.Scale(MainForm, "Test's", 0)
                   Ui.ClickRow(MainForm.lstScales, 0)
                   MainForm.btnSubmitToHTML.PerformClick()
                   Dim Dialog = Application.OpenForms.OfType(Of frmCreateHTML)().Single()
                   Dialog.txtWorkingDirectory.Text = Folder
                   Dialog.rbtHTMLWithPHP.Checked = True
                   Dialog.chkSendEmail.Checked = True
                   Dialog.chkRememberEmail.Checked = False
                   Dialog.txtEmailHost.Text = "localhost"
                   Dialog.txtUserName.Text = "teacher"
                   ' The password holds $ and a double quote, both of which must come through
                   ' unchanged.
                   Dialog.txtEmailPassword.Text = "pa$s""word"
                   Dialog.txtEmailPassword2.Text = "pa$s""word"
                   Dialog.txtEmaiSCHAddress.Text = "teacher@localhost"
                   Dialog.txtEmailAddressToReceiveData.Text = "results@localhost"
                   Ui.Answer(Of frmMyMessageBox)("btnOK")
                   Dialog.btnContinue.PerformClick()
               End Sub)
        Dim Grading = IO.File.ReadAllText(IO.Directory.GetFiles(Folder, "*.php").Single())
        ' Inside single quotes in PHP, $ and " need no escaping, so the password appears exactly
        ' as typed.
        Assert.Contains("$mail -> Password = 'pa$s""word';", Grading)
        ' The apostrophe of "Test's" is escaped as \' within a single-quoted string.
        Assert.Contains("Test\'s '", Grading)
        ' The prompt's line break becomes a space in the grading page.
        Assert.Contains("Πρώτη γραμμή, από", Grading)
        IO.Directory.Delete(Folder, True)
    End Sub

    ''' <summary>The main window's private converter of a text with formulas between $$ … $$.</summary>
    Private Shared Function TransformLibreOfficeMathToMathML(ByVal MainForm As frmScaleAssistant, ByVal Text As String) As String
        ' The converter is a private instance method, so it is found and called by reflection,
        ' with False for both flag arguments.
        Dim Transform = GetType(frmScaleAssistant).GetMethod("TransformLibreOfficeMathToMathML", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CStr(Transform.Invoke(MainForm, New Object() {Text, False, False}))
    End Function

    <Fact>
    Public Sub TheTextBeforeAFormulaIsKeptWholeAndATextMayBeginWithOne()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Assert.StartsWith("x= <?xml", TransformLibreOfficeMathToMathML(MainForm, "x=$$a over b$$"))
                   Dim Leading = TransformLibreOfficeMathToMathML(MainForm, "$$a over b$$ is")
                   ' A text that begins with a formula starts with its MathML; the text after it
                   ' is kept, so the result ends with " is".
                   Assert.StartsWith(" <?xml", Leading)
                   Assert.EndsWith(" is", Leading)
               End Sub)
    End Sub

    <Fact>
    Public Sub EachFormulaUsesTheTableOnceNotAGrowingOne()
        ' The keyword table is a private shared field, read by reflection to get its row count.
        Dim Table = GetType(frmScaleAssistant).Assembly.GetType("Θεματογράφος.LibreMathToHTML").GetField("ListOfLibreMathObjects", BindingFlags.NonPublic Or BindingFlags.Static)
        LibreMathToHTML.ChangeFormulaToMathML("a over b")
        Dim Rows = CType(Table.GetValue(Nothing), ICollection).Count
        LibreMathToHTML.ChangeFormulaToMathML("a over b")
        ' A second conversion of the same formula must leave the table's row count as it was after
        ' the first.
        Assert.Equal(Rows, CType(Table.GetValue(Nothing), ICollection).Count)
    End Sub

    <Fact>
    Public Sub AFormulaMayBeginWithAnOperator()
        ' A formula may start with an operator; the minus becomes a plain mo before the fraction.
        Assert.Contains("<mo stretchy=""false"">-</mo><mrow><mfrac>", LibreMathToHTML.ChangeFormulaToMathML("-{1} over {2}"))
        Assert.Contains("<mfrac>", LibreMathToHTML.ChangeFormulaToMathML(" overline {a} "))
    End Sub

    <Fact>
    Public Sub AKeywordInsideALongerOneIsNotSplitOut()
        ' "ddot" gives its own ".." symbol; the shorter "dot" inside it must not add a single ".".
        Assert.Contains("<mo stretchy=""false"">..</mo>", LibreMathToHTML.ChangeFormulaToMathML("ddot x"))
        Assert.DoesNotContain("<mo stretchy=""false"">.</mo>", LibreMathToHTML.ChangeFormulaToMathML("ddot x"))
        ' "ndivides" must give ∤, not the symbol of the "divides" it contains.
        Assert.Contains("∤", LibreMathToHTML.ChangeFormulaToMathML("a ndivides b"))
    End Sub

    <Fact>
    Public Sub SumsProductsAndEachIntegralKeepTheirOwnSymbol()
        ' Each pair is a keyword and the symbol it is expected to yield, separated by one space.
        For Each Pair In {"sum &sum;", "prod &Product;", "coprod &coprod;", "int ∫", "iint ∬", "iiint ∭", "lint ∮", "llint ∯", "lllint ∰"}
            Dim Keyword = Split(Pair, " ")
            Dim MathML = LibreMathToHTML.ChangeFormulaToMathML(" " & Keyword(0) & " from {a} to {b} {f}")
            ' Each keyword is expected to give a munderover with its own symbol and limits a and
            ' b, followed by the body f.
            Assert.Contains("<munderover> <mo stretchy=""false"">" & Keyword(1) & "</mo> <mrow>a</mrow><mrow>b</mrow></munderover>f</mrow>", MathML)
        Next
    End Sub

End Class
