Imports System.IO

''' <summary>
''' Save, Save As, Open, Undo / Redo and Options, through the menus and tool-strip
''' buttons of the main window. The file dialogs are answered as a user does: the file name is
''' put in the dialog and its Save / Open (or Cancel) button is pressed.
''' </summary>
Public Class SaveOpenUndoAndOptionsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a folder of its own: xUnit makes a new instance of the class for every test,
    ''' and the GUID in "N" form, 32 hex digits, keeps the names from colliding. Files saved in a
    ''' test, and their backups, go here.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "thematografos_" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls Dispose after each test; True deletes the folder together with everything
        ' written into it.
        Directory.Delete(Folder, True)
    End Sub

#Region "Helpers"

    ''' <summary>Presses the Save / Open button (or Cancel) of the next file dialog that opens.</summary>
    Private Shared Sub AnswerFileDialog(ByVal Accept As Boolean)
        ' The window is recognised by its type name alone; the callers set this up before the menu
        ' click that opens the dialog, so it is waiting when the dialog appears.
        Ui.WhenOpen(Function(Window) Window.GetType().Name = "DialogForm",
                    Sub(Window)
                        If Accept Then Window.AcceptButton.PerformClick() Else Window.CancelButton.PerformClick()
                    End Sub)
    End Sub

    Private Shared Sub SaveAs(ByVal MainForm As frmScaleAssistant, ByVal FileName As String)
        ' The name is put in the dialog before it opens, so pressing its Save button accepts that
        ' name.
        MainForm.SaveFileDialog1.FileName = FileName
        AnswerFileDialog(True)
        MainForm.mnuSaveAs.PerformClick()
    End Sub

    Private Shared Sub Open(ByVal MainForm As frmScaleAssistant, ByVal FileName As String)
        MainForm.OpenFileDialog1.FileName = FileName
        AnswerFileDialog(True)
        MainForm.mnuOpen.PerformClick()
    End Sub

    ''' <summary>The session as text: sets with their options and values, items with their set, scales with their items in order.</summary>
    Private Shared Function Describe(ByVal MainForm As frmScaleAssistant) As String
        ' Sets, items and scales are written by name, not by inner code, so two sessions whose
        ' codes differ still describe alike when they hold the same work; there is one line per
        ' module, each ending in vbLf.
        Dim Text As String = ""
        With MainForm
            For Each ValCorr In .ActiveValueCorrespondences
                Text &= "VC " & ValCorr.Name & ": " & String.Join(", ", ValCorr.UserPrompt) & " = " & String.Join(", ", ValCorr.Values) & vbLf
            Next
            For Each Question In .ActiveItems
                ' A negative position, for an item with no set found, is written as "-".
                Dim Position = .FindValueCorrespondencePositionInActiveListFromInnerCode(Question.ValueCorrespondence)
                Text &= "Item " & Question.Name & ": " & Question.Prompt & " | " & Question.Solution & " | " & If(Position < 0, "-", .ActiveValueCorrespondences(Position).Name) & vbLf
            Next
            For Each Test In .ActiveScales
                Text &= "Scale " & Test.Name & ": " & Test.Description & " |"
                ' Item names follow ItemOrderOfAppearance, so a scale whose items come back in
                ' another order gives a different description.
                For Each InnerCode In Test.ItemOrderOfAppearance
                    Text &= " " & .ActiveItems(.FindItemPositionInActiveListFromInnerCode(InnerCode)).Name
                Next
                Text &= vbLf
            Next
        End With
        Return Text
    End Function

    ''' <summary>
    ''' Runs Body and puts the program's registry values back as they were (the registry is shared).
    ''' The key is not held open while Body runs: under Mono, a handle of a key is of no more use
    ''' once another handle of it is closed.
    ''' </summary>
    Private Shared Sub KeepingTheRegistry(ByVal Body As Action)
        ' CreateSubKey opens the key, or creates it if missing. Every value is copied out and the
        ' key is closed before Body runs.
        Dim Key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ScaleAssistant")
        Dim Kept As New Dictionary(Of String, Object)
        For Each Name In Key.GetValueNames()
            Kept(Name) = Key.GetValue(Name)
        Next
        Key.Close()
        Try
            Body()
        Finally
            ' The key is reopened after Body: values that Body added are deleted first, then every
            ' kept value is written back, which also undoes any value Body changed.
            Key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ScaleAssistant")
            For Each Name In Key.GetValueNames()
                If Not Kept.ContainsKey(Name) Then Key.DeleteValue(Name)
            Next
            For Each Pair In Kept
                Key.SetValue(Pair.Key, Pair.Value)
            Next
            Key.Close()
        End Try
    End Sub

#End Region

    <Fact>
    Public Sub SaveAsAndTheToolStripSaveWriteEveryModuleKeepABackupAndClearTheUnsavedMark()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   MainForm.SaveAlsoPreferencesWithSaveFile = False ' or the tool-strip Save writes the shared registry
                   ' Backups are on, so the second save below must leave a copy of the first file.
                   MainForm.KeepBackupFiles = True
                   MainForm.WorkingDirectory = Folder
                   Dim FileName = Path.Combine(Folder, "test.sca")
                   SaveAs(MainForm, FileName)
                   Assert.True(MainForm.CanCloseApplication)
                   ' The file has one line per module: one set, three items and one scale make 5
                   ' lines.
                   Assert.Equal(5, File.ReadAllLines(FileName).Length)
                   ' Back to the create tab before Make.Item adds Ε4, which marks the work as
                   ' changed in the title.
                   MainForm.tbMainControl.SelectedTab = MainForm.tbCreate
                   Make.Item(MainForm, "Ε4", "Τέταρτη ερώτηση", 0)
                   Assert.EndsWith(StringsRepository.txtHasChanged, MainForm.Text)
                   MainForm.imgSave.PerformClick()
                   Assert.True(MainForm.CanCloseApplication)
                   Assert.DoesNotContain(StringsRepository.txtHasChanged, MainForm.Text)
                   ' With Ε4 the file has 6 lines, while the single backup_test_ file holds the 5
                   ' lines written by Save As, the content that the tool-strip Save replaced.
                   Assert.Equal(6, File.ReadAllLines(FileName).Length)
                   Assert.Equal(5, File.ReadAllLines(Assert.Single(Directory.GetFiles(Folder, "backup_test_*.sca"))).Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenAfterARestartBringsBackTheSessionAndReportsAMalformedLine()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Όχι")
                   Make.ValueCorrespondence(MainForm, "Βαθμός", "Λίγο", "Πολύ", "Πάρα πολύ")
                   ' Ε1 has a line break in its prompt and uses the second set, Βαθμός; the scale
                   ' lists its items out of order, as Ε3, Ε1, Ε2, so both must come back as saved.
                   Make.Item(MainForm, "Ε1", "Πρώτη γραμμή" & vbLf & "δεύτερη γραμμή", 1)
                   Make.Item(MainForm, "Ε2", "Δεύτερη ερώτηση", 0)
                   Make.Item(MainForm, "Ε3", "Τρίτη ερώτηση", -1, "Υπόδειξη")
                   Make.Scale(MainForm, "Τεστ", 2, 0, 1)
                   Dim FileName = Path.Combine(Folder, "test.sca")
                   SaveAs(MainForm, FileName)
                   Dim Saved = Describe(MainForm)

                   ' A new main window is opened, as after a restart, and the file opened into it
                   ' must describe exactly like the saved session.
                   MainForm = Ui.NewMainForm()
                   Open(MainForm, FileName)
                   Assert.Equal(Saved, Describe(MainForm))

                   ' Adds one more scale line with a field named Άγνωστο, joined with the file's
                   ' #&# separator; opening must report it in ListOfMessages, with the message box
                   ' answered OK.
                   File.AppendAllText(FileName, "#Scale# #&# #ShortName:Χ #&# #Άγνωστο:1 #&#" & vbLf)
                   MainForm = Ui.NewMainForm()
                   Ui.Answer(Of frmMyMessageBox)("btnOK")
                   Open(MainForm, FileName)
                   Assert.Contains(MainForm.ListOfMessages, Function(Message) Message.Contains("#Άγνωστο:1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoAndRedoStepThroughTheHistory()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   MainForm.tbMainControl.SelectedTab = MainForm.tbCreate
                   ' SmallScale plus Ε4 gives four items; one undo must take the session and both
                   ' lists back to three items and the one scale, and redo must bring Ε4 back.
                   Make.Item(MainForm, "Ε4", "Τέταρτη ερώτηση", 0)
                   MainForm.imgUndo.PerformClick()
                   Assert.Equal(3, MainForm.ActiveItems.Count)
                   Assert.Equal(3, MainForm.lstItems.Items.Count)
                   Assert.Equal(1, MainForm.lstScales.Items.Count)
                   MainForm.imgRedo.PerformClick()
                   Assert.Equal(4, MainForm.ActiveItems.Count)
                   Assert.Equal(4, MainForm.lstItems.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsAreKeptForTheNextStart()
        ' Wrapped so that the values the options window writes to the shared registry are put back
        ' afterwards.
        KeepingTheRegistry(Sub()
                               Ui.Run(Sub()
                                          Dim MainForm = Ui.NewMainForm()
                                          ' The current values are read so that each can be set to
                                          ' its opposite; finding the opposite after the restart
                                          ' shows it was stored, whatever it was before.
                                          Dim KeptBackups = MainForm.KeepBackupFiles
                                          Dim DeletedModules = MainForm.InCaseOfNotCorrectReadingThenDelete
                                          MainForm.mnuOptions.PerformClick()
                                          With Global.Θεματογράφος.My.MyProject.Forms.frmOptions
                                              .txtWorkingDirectory.Text = Folder
                                              ' 7 in NumericUpDown1 must come back as
                                              ' MaxHistoryMemory.
                                              .NumericUpDown1.Value = 7
                                              .chkSaveBackupFiles.Checked = Not KeptBackups
                                              ' Both radio buttons are set, to opposite states.
                                              .rbtDeleteModules.Checked = Not DeletedModules
                                              .rbtReplaceModules.Checked = DeletedModules
                                              .btnSubmitChanges.PerformClick()
                                          End With

                                          ' A new main window reads the options again, as at the
                                          ' next start.
                                          MainForm = Ui.NewMainForm()
                                          Assert.Equal(Folder, MainForm.WorkingDirectory)
                                          Assert.Equal(7, MainForm.MaxHistoryMemory)
                                          Assert.Equal(Not KeptBackups, MainForm.KeepBackupFiles)
                                          Assert.Equal(Not DeletedModules, MainForm.InCaseOfNotCorrectReadingThenDelete)
                                      End Sub)
                           End Sub)
    End Sub

    <Fact>
    Public Sub ExitAndClosingAskWhileThereIsUnsavedWorkAndNotAfterSave()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   ' While the work is unsaved, both Exit and Close ask first, and answering Abort
                   ' each time keeps the window open. After Save As, the same Exit closes it
                   ' without asking.
                   Ui.Answer(Of frmMyMessageBox)("btnAbort")
                   MainForm.mnuExit.PerformClick()
                   Assert.True(MainForm.Visible)
                   Ui.Answer(Of frmMyMessageBox)("btnAbort")
                   MainForm.Close()
                   Assert.True(MainForm.Visible)
                   SaveAs(MainForm, Path.Combine(Folder, "test.sca"))
                   MainForm.mnuExit.PerformClick()
                   Assert.True(MainForm.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub LineBreaksInAPromptSurviveSaveThenOpen()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   ' The prompt starts with a line break and holds two of them; it must come back
                   ' unchanged.
                   Dim Prompt = vbLf & "Α" & vbLf & "Β"
                   Make.Item(MainForm, "Ε1", Prompt, -1, "Υπόδειξη")
                   Dim FileName = Path.Combine(Folder, "test.sca")
                   SaveAs(MainForm, FileName)
                   MainForm = Ui.NewMainForm()
                   Open(MainForm, FileName)
                   Assert.Equal(Prompt, Assert.Single(MainForm.ActiveItems).Prompt)
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenedBesideOtherModulesEachItemKeepsItsSetAndEachScaleItsItems()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.ValueCorrespondence(MainForm, "Β", "Λίγο", "Πολύ")
                   Make.Item(MainForm, "Ε1", "Πρώτη ερώτηση", 0)
                   Make.Item(MainForm, "Ε2", "Δεύτερη ερώτηση", -1, "Υπόδειξη")
                   Make.Item(MainForm, "Ε3", "Τρίτη ερώτηση", 1)
                   Make.Scale(MainForm, "Τεστ", 0, 1, 2)
                   Dim FileName = Path.Combine(Folder, "test.sca")
                   SaveAs(MainForm, FileName)
                   Dim Saved = Describe(MainForm)

                   MainForm = Ui.NewMainForm()
                   ' Before the file is opened, the second session already holds another set, Γ,
                   ' and an item identical to the saved Ε2. Each saved line must still appear, so
                   ' each item keeps its own set and the scale keeps its own items.
                   Make.ValueCorrespondence(MainForm, "Γ", "Χ", "Ψ")
                   Make.Item(MainForm, "Ε2", "Δεύτερη ερώτηση", -1, "Υπόδειξη")
                   Open(MainForm, FileName)
                   Dim Opened = Describe(MainForm)
                   For Each Line In Saved.Split(vbLf)
                       Assert.Contains(Line, Opened)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub OpeningTheSameFileAgainAddsNothing()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   Dim FileName = Path.Combine(Folder, "test.sca")
                   SaveAs(MainForm, FileName)
                   Dim Saved = Describe(MainForm)
                   ' Opened into the session it was saved from, the file must add nothing: the
                   ' description stays the same, with no module doubled.
                   Open(MainForm, FileName)
                   Assert.Equal(Saved, Describe(MainForm))
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoRefreshesTheValueCorrespondenceList()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.ValueCorrespondence(MainForm, "Β", "Λίγο", "Πολύ")
                   ' On the manage tab, where the set list is filled, both sets show; one undo
                   ' must take the list down to one.
                   MainForm.tbMainControl.SelectedTab = MainForm.tbManage
                   Assert.Equal(2, MainForm.lstValueCorrespondence.Items.Count)
                   MainForm.imgUndo.PerformClick()
                   Assert.Equal(1, MainForm.lstValueCorrespondence.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub CancellingOpenLeavesNoUnsavedMark()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   ' The work is saved first so it starts with no unsaved mark; cancelling Open
                   ' must leave the form closable and Save disabled.
                   SaveAs(MainForm, Path.Combine(Folder, "test.sca"))
                   AnswerFileDialog(False)
                   MainForm.mnuOpen.PerformClick()
                   Assert.True(MainForm.CanCloseApplication)
                   Assert.False(MainForm.mnuSave.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveTheEnvironmentWithTheDataIsKeptForTheNextStart()
        KeepingTheRegistry(Sub()
                               Ui.Run(Sub()
                                          Dim MainForm = Ui.NewMainForm()
                                          MainForm.mnuOptions.PerformClick()
                                          ' Unchecking the environment option must make the next
                                          ' main window start with SaveAlsoPreferencesWithSaveFile
                                          ' False.
                                          Global.Θεματογράφος.My.MyProject.Forms.frmOptions.chkSaveEnviroment.Checked = False
                                          Global.Θεματογράφος.My.MyProject.Forms.frmOptions.btnSubmitChanges.PerformClick()
                                          Assert.False(Ui.NewMainForm().SaveAlsoPreferencesWithSaveFile)
                                      End Sub)
                           End Sub)
    End Sub

    ' A scale that cannot be written (read from a line without its description) is reported by Save As, and the work stays marked unsaved.
    <Fact>
    Public Sub SaveAsReportsAModuleItCouldNotWrite()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   Dim FileName = Path.Combine(Folder, "test.sca")
                   SaveAs(MainForm, FileName)
                   ' Removes every description field, from " #Description:" to the next #&#; the
                   ' match stops at the first #, and the description Περιγραφή Τεστ contains none.
                   File.WriteAllText(FileName, Text.RegularExpressions.Regex.Replace(File.ReadAllText(FileName), " #Description:[^#]*#&#", ""))
                   MainForm = Ui.NewMainForm()
                   Open(MainForm, FileName)
                   Dim Said As New List(Of String)
                   ' Every message box shown during the second Save As is recorded and closed with
                   ' OK; exactly one is expected, and it must name the scale's inner code after
                   ' txtErrorWhileSavingScale.
                   Using Answerer = Ui.Answering(Sub(Window)
                                                  If TypeOf Window Is frmMyMessageBox Then
                                                      Said.Add(CType(Window, frmMyMessageBox).TextBox1.Text)
                                                      CType(Window, frmMyMessageBox).btnOK.PerformClick()
                                                  End If
                                              End Sub)
                       SaveAs(MainForm, Path.Combine(Folder, "again.sca"))
                   End Using
                   Assert.Contains(StringsRepository.txtErrorWhileSavingScale & MainForm.ActiveScales(0).InnerCode, Assert.Single(Said))
                   Assert.False(MainForm.CanCloseApplication)
               End Sub)
    End Sub

    ' A text without the separator splits into no parts.
    <Fact>
    Public Sub ATextWithoutTheSeparatorSplitsIntoNothing()
        ' String.Split would return the whole text as one part; MySplit is expected to return no
        ' parts at all.
        Ui.Run(Sub() Assert.Empty(Ui.NewMainForm().MySplit("abc", "#&#")))
    End Sub

End Class
