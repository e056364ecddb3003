Imports System.IO
Imports System.Reflection

''' <summary>
''' The grid after its first use, Exit, the palette, pop-ups, the status hover, the web
''' pages. Deletes and their Undo are checked in the delete tests of ValueCorrespondenceAndItemTests
''' and ScaleTests.
''' </summary>
Public Class GridExitPaletteAndStatusTests

    ' 1. A grid-made scale of 3 items, submitted with the current cell on the new row, opens for
    ' modification with 3 rows and is saved with 3; then the new grid has its new row and the scoring
    ' sheet has its total row.
    <Fact>
    Public Sub TheGridKeepsItsNewRowAfterItsFirstUse()
        ' Each press below goes to the same form, so the grid's state carries from one step to the
        ' next; the second half checks the grid again after its first scale.
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Dim Grid = MainForm.dgrMultipleitems
                   ' The menu item comes before the name and rows are filled in, so the three
                   ' prompts go into a grid opened for a new scale.
                   MainForm.mnuCreateScale2.PerformClick()
                   MainForm.txtNameOfMultipleItemsScales.Text = "Πλέγμα"
                   For Each Prompt In {"Πρώτη", "Δεύτερη", "Τρίτη"}
                       ' Each row is a prompt followed by two answer/value pairs, "Ναι" worth 1
                       ' and "Όχι" worth 0, so three rows give three items.
                       Grid.Rows.Add(Prompt, "Ναι", "1", "Όχι", "0")
                   Next
                   ' The current cell sits on the new, empty row when Submit is pressed, and the
                   ' count below shows that this row does not become a fourth item.
                   Grid.CurrentCell = Grid(0, Grid.NewRowIndex)
                   MainForm.btnSubmitMultipleItems.PerformClick()
                   ' Selecting scale 0 first gives the modify menu item a scale whose items it
                   ' loads back into the same grid.
                   Ui.ClickScale(MainForm, 0)
                   Grid.CurrentCell = Grid(0, Grid.NewRowIndex)
                   MainForm.ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem.PerformClick()
                   ' "Τρίτη" in row 2 shows that all three prompts came back, in their order.
                   Assert.Equal("Τρίτη", CStr(Grid(0, 2).Value))
                   Grid.CurrentCell = Grid(0, Grid.NewRowIndex)
                   MainForm.btnSubmitMultipleItems.PerformClick()
                   ' The scale is saved again from a grid whose current cell is on the new row,
                   ' and it still has exactly 3 items.
                   Assert.Equal(3, MainForm.ActiveScales.Single().ItemOrderOfAppearance.Count)

                   MainForm.mnuCreateScale2.PerformClick()
                   ' A new scale must find the grid holding only its new row, at index 0, with
                   ' nothing left from the earlier scale.
                   Assert.Equal(0, Grid.NewRowIndex)
                   Grid.CurrentCell = Grid(0, Grid.NewRowIndex)
                   MainForm.tbMainControl.SelectedTab = MainForm.tbManage
                   Ui.ClickScale(MainForm, 0)
                   ' This press turns the same grid into the scoring sheet for the selected scale;
                   ' columns 2 and 3 of rows 0 to 2 take one answer for each of the three
                   ' questions.
                   MainForm.btnSubmitToCalc.PerformClick()
                   For Question = 0 To 2
                       Grid(2, Question).Value = "a"
                       Grid(3, Question).Value = "b"
                   Next
                   MainForm.btnSubmitMultipleItems.PerformClick()
                   ' Row 4 is the total row: three answers "a" give 3 under column 2, and three
                   ' "b" give 0 under column 3.
                   Assert.Equal({"3", "0"}, {CStr(Grid(2, 4).Value), CStr(Grid(3, 4).Value)})
               End Sub)
    End Sub

    ' 4. Exit with unsaved work, answered OK, closes after one question.
    <Fact>
    Public Sub ExitAnsweredOkAsksOnce()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   Dim Asked As Integer = 0
                   ' The answerer presses OK on every frmMyMessageBox that opens while it is in
                   ' scope and counts them in Asked.
                   Using Answerer = Ui.Answering(Sub(Window)
                                                     If TypeOf Window Is frmMyMessageBox Then
                                                         Asked += 1
                                                         CType(Window, frmMyMessageBox).btnOK.PerformClick()
                                                     End If
                                                 End Sub)
                       MainForm.mnuExit.PerformClick()
                   End Using
                   Assert.Equal(1, Asked)
                   ' The form being disposed shows that Exit went through after the single answer.
                   Assert.True(MainForm.IsDisposed)
               End Sub)
    End Sub

    ' 5. Two palette symbols pressed after typed text follow it, in the order pressed.
    <Fact>
    Public Sub PaletteSymbolsFollowTheTypedTextInOrder()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   MainForm.btnCreateItem.PerformClick()
                   MainForm.txtItemPrompt.Text = "x is"
                   ' The caret at 4 is the end of "x is", so the palette's symbols are expected to
                   ' land after the typed text.
                   MainForm.txtItemPrompt.SelectionStart = 4
                   ' The click handler is raised directly, as a user's click in the prompt would
                   ' raise it, before the palette opens.
                   Ui.Raise(MainForm.txtItemPrompt, "OnClick", EventArgs.Empty)
                   MainForm.imgMathematicalSymbols.PerformClick()
                   Dim Palette = Application.OpenForms.OfType(Of frmMathematicalFormulas).Single()
                   Palette.btnxovery.PerformClick()
                   Palette.btnsqrtx.PerformClick()
                   ' The fraction comes first and the root second, the order of the presses, each
                   ' with its own spaces around it.
                   Assert.Equal("x is {α} over {β}  {sqrt{x}} ", MainForm.txtItemPrompt.Text)
                   ' After both inserts, the caret position the palette keeps is at the end of the
                   ' text, where a third symbol would go.
                   Assert.Equal(MainForm.txtItemPrompt.Text.Length, Palette.NewItemPromptCaretPosition)
               End Sub)
    End Sub

    ' 6. A pop-up on screen closes when a message box or the About box opens.
    <Fact>
    Public Sub APopUpClosesWhenAMessageBoxOrTheAboutBoxOpens()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   Dim PopUpsOpen As New List(Of Integer)
                   ' Two openers are tried in turn, Exit and About, each with a fresh pop-up on
                   ' screen.
                   For Each Opener In {New Action(Sub() MainForm.mnuExit.PerformClick()), New Action(Sub() MainForm.AboutToolStripMenuItem.PerformClick())}
                       MainForm.MyPopUpMessage("Μήνυμα", MainForm.Width, MainForm.Height, False)
                       ' The handler records how many pop-ups are open at the moment the box
                       ' appears, then closes the box: Button1 on the About box, btnAbort on a
                       ' message box, so Exit does not close the form before About is tried.
                       Ui.WhenOpen(Function(Window) TypeOf Window Is frmMyMessageBox OrElse TypeOf Window Is frmMyAboutBox,
                                   Sub(Window)
                                       PopUpsOpen.Add(Application.OpenForms.OfType(Of frmPopUpWindow)().Count())
                                       CType(Window.Controls.Find(If(TypeOf Window Is frmMyAboutBox, "Button1", "btnAbort"), True)(0), Button).PerformClick()
                                   End Sub)
                       Opener()
                   Next
                   Assert.Equal({0, 0}, PopUpsOpen)
               End Sub)
    End Sub

    ' 7. The mouse resting on the counters of the status line shows their summary.
    <Fact>
    Public Sub HoveringTheCountersShowsTheSummary()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Dim Strip = MainForm.StStrfrmScaleAssistant
                   Dim Bounds = MainForm.lblSummary.Bounds
                   ' The move lands 2 pixels inside the summary label, given in the strip's own
                   ' coordinates.
                   Ui.Raise(Strip, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, Bounds.X + 2, Bounds.Y + 2, 0))
                   Dim Waited = Stopwatch.StartNew()
                   ' The pop-up may come later than the move, so messages are pumped for up to 3
                   ' seconds until one opens.
                   While Waited.ElapsedMilliseconds < 3000 AndAlso Not Application.OpenForms.OfType(Of frmPopUpWindow)().Any()
                       Application.DoEvents()
                       Threading.Thread.Sleep(20)
                   End While
                   ' A new form has no scales, so the summary is expected to hold the scales label
                   ' followed by 0.
                   Assert.Contains(StringsRepository.txtScales & StringsRepository.txtDoubleDots & "0", Application.OpenForms.OfType(Of frmPopUpWindow)().Single().txtPopUpMessage.Text)
               End Sub)
    End Sub

    ' 8. The LibreOffice button and the two hidden web-page items hand their address to xdg-open,
    ' and the program stays open. The three xdg-open runs may finish in any order.
    <Fact>
    Public Sub TheWebPagesGoToXdgOpen()
        Dim Folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "thematografos_" & Guid.NewGuid().ToString("N"))).FullName
        Dim Record = Path.Combine(Folder, "opened")
        ' The script appends its first argument, the address, as one line to the record file.
        File.WriteAllText(Path.Combine(Folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & Record & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(Folder, "xdg-open")).WaitForExit()
        Dim OldPath = Environment.GetEnvironmentVariable("PATH")
        ' The folder goes first on PATH, so this script is found as xdg-open before any other.
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & OldPath)
        Try
            Ui.Run(Sub()
                       Dim MainForm = Ui.NewMainForm()
                       MainForm.imgGetLibreOfficeOrOpenOffice.PerformClick()
                       For Each Hidden In {MainForm.GoToDBToolStripMenuItem, MainForm.mnuSubmitToDB}
                           ' The items are hidden, so the protected OnClick is invoked by
                           ' reflection instead of PerformClick.
                           GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Hidden, {EventArgs.Empty})
                       Next
                       Assert.True(MainForm.Visible)
                   End Sub)
            Dim Waited = Stopwatch.StartNew()
            ' Each xdg-open run is its own process, so the test waits up to 5 seconds for all
            ' three lines.
            While Waited.ElapsedMilliseconds < 5000 AndAlso (Not File.Exists(Record) OrElse File.ReadAllLines(Record).Length < 3)
                Threading.Thread.Sleep(50)
            End While
            ' Sorting the lines makes the check hold whatever order the runs finished in.
            Assert.Equal({"http://el.libreoffice.org/download/?lang=el", "http://thematografos.example/download_files/download_files.htm",
                          "http://thematografos.example/upload_files/upload_page.html"}, File.ReadAllLines(Record).OrderBy(Function(Line) Line))
        Finally
            ' PATH is restored and the folder removed even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", OldPath)
            Directory.Delete(Folder, True)
        End Try
    End Sub

End Class
