Imports System.IO

''' <summary>
''' Export of a scale to Writer, and random-order copies, through the LibreOffice stand-in
''' (stubs/), whose documents are written to the folder LIBREOFFICE_STANDIN_FOLDER names.
''' </summary>
Public Class WriterExportTests

    ''' <summary>
    ''' Registry key under the current user. The first test creates it before exporting. The third
    ''' test deletes it and restores it afterwards only if it had existed.
    ''' </summary>
    Private Const LibreOfficeKey As String = "Software\LibreOffice"

    <Fact>
    Public Sub TheWriterButtonWritesTheScaleIntoADocument()
        ' The folder is made and named in the environment before the form runs, so that the export
        ' writes its document into this empty folder.
        Dim Folder = NewDocumentsFolder()
        Ui.Run(Sub()
                   ' CreateSubKey opens the key, or creates it if absent, and Close releases the
                   ' handle, so the export finds the key whether or not it existed.
                   Microsoft.Win32.Registry.CurrentUser.CreateSubKey(LibreOfficeKey).Close()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Όχι")
                   Make.ValueCorrespondence(MainForm, "Βαθμός", "Λίγο", "Πολύ")
                   ' The last argument picks the value correspondence by creation order: 0 gives
                   ' Ναι/Όχι and 1 gives Λίγο/Πολύ. Item Ε3 passes -1, takes a hint, and in the
                   ' expected text becomes an Ερώτηση with no options and a hint line.
                   Make.Item(MainForm, "Ε1", "Είναι θετικό το $$a over b$$ για a, b > 0;", 0)
                   Make.Item(MainForm, "Ε2", "Πόσο σας αρέσει η άλγεβρα;", 1)
                   Make.Item(MainForm, "Ε3", "Λύστε την x + 1 = 3.", -1, "Αφαιρέστε 1.")
                   Make.Scale(MainForm, "Τεστ", 0, 1, 2)
                   MainForm.tbMainControl.SelectedTab = MainForm.tbManage
                   Ui.ClickRow(MainForm.lstScales, 0)
                   MainForm.btnSubmitToWriter.PerformClick()
                   ' The button shows the default instance of the Writer dialog, so the test
                   ' reaches that same instance through My.Forms.
                   With Global.Θεματογράφος.My.MyProject.Forms.frmCreateWriter
                       .rbtLatinPlusDot.Checked = True
                       .btnNext.PerformClick()
                   End With
               End Sub)
        ' Single fails unless the export wrote exactly one file.
        Dim Written = File.ReadAllText(Directory.GetFiles(Folder).Single())
        Dim Place = 0
        For Each Part In {"Καταγραφή αποκρίσεων για την ενότητα Τεστ" & vbLf, "Ονοματεπώνυμο :", "Ημερομηνία : ", Now.Year.ToString & vbLf,
                          "Άσκηση 1η . Είναι θετικό το", "a over b", " για a, b > 0;i. Ναι ii. Όχι ",
                          "Άσκηση 2η . Πόσο σας αρέσει η άλγεβρα;i. Λίγο ii. Πολύ ",
                          "Ερώτηση 3η . Λύστε την x + 1 = 3.", "Υπόδειξη/λύση : Αφαιρέστε 1." & vbLf, "Καλή Επιτυχία!"}
            ' Each search starts where the previous part was found, so the parts must appear in
            ' this order, and IndexOf gives -1 for a missing or out-of-order part. The date part
            ' expects the current year followed by a line feed.
            Place = Written.IndexOf(Part, Place)
            Assert.True(Place >= 0, "Missing in order: " & Part & vbLf & Written)
        Next
    End Sub

    <Fact>
    Public Sub TenRandomCopiesGiveTenDocumentsOfTheScalesQuestionsInDifferentOrders()
        Dim Folder = NewDocumentsFolder()
        ' The copy path is expected to finish without showing any message box, so this count must
        ' stay at zero.
        Dim MessageBoxes = 0
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   MainForm.tbMainControl.SelectedTab = MainForm.tbManage
                   Ui.ClickRow(MainForm.lstScales, 0)
                   ' The copy dialog asks for the count; a message box on the way is counted and answered OK.
                   Using Answerer = Ui.Answering(Sub(Window)
                                                  If TypeOf Window Is frmRandomCopy Then
                                                      CType(Window, frmRandomCopy).NumericUpDown1.Value = 10
                                                      CType(Window, frmRandomCopy).Button1.PerformClick()
                                                  ElseIf Window.GetType().Name = "MessageBoxForm" Then
                                                      MessageBoxes += 1
                                                      Window.Controls.OfType(Of Button)().First().PerformClick()
                                                  End If
                                              End Sub)
                       ' The button is hidden, and a hidden button takes no PerformClick: its Click is raised.
                       Ui.Raise(MainForm.btnRandomCopy, "OnClick", EventArgs.Empty)
                   End Using
               End Sub)
        Assert.Equal(0, MessageBoxes)
        Dim Documents = Directory.GetFiles(Folder)
        Assert.Equal(10, Documents.Length)
        Dim Orders As New HashSet(Of String)
        For Each Document In Documents
            Dim Written = File.ReadAllText(Document)
            Dim Prompts = {"Πρώτη ερώτηση", "Δεύτερη ερώτηση", "Τρίτη ερώτηση"}
            For Each Prompt In Prompts
                Assert.Contains(Prompt, Written)
            Next
            ' The key lists the prompts sorted by where each appears in the document, so two
            ' documents with the same question order give the same key and the set keeps one.
            Orders.Add(String.Join(",", Prompts.OrderBy(Function(Prompt) Written.IndexOf(Prompt))))
        Next
        ' Three questions allow six orders. The test only requires that the ten copies are not all
        ' in one order, not that every copy differs.
        Assert.True(Orders.Count > 1)
    End Sub

    <Fact>
    Public Sub WithoutLibreOfficeInTheRegistryTheProgramSaysSoAndWritesNothing()
        Dim Folder = NewDocumentsFolder()
        Dim Said = ""
        Ui.Run(Sub()
                   ' This records whether the key existed, so the Finally block can put it back.
                   Dim WasThere = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(LibreOfficeKey) IsNot Nothing
                   Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(LibreOfficeKey, False)
                   ' Both keys are removed, and False means a missing key raises no error.
                   Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\OpenOffice.org", False)
                   Try
                       Dim MainForm = Make.SmallScale()
                       MainForm.tbMainControl.SelectedTab = MainForm.tbManage
                   Ui.ClickRow(MainForm.lstScales, 0)
                       MainForm.btnSubmitToWriter.PerformClick()
                       ' The answerer is installed before Next is clicked, because the message is
                       ' expected during that click.
                       Using Answerer = Ui.Answering(Sub(Window)
                                                      If TypeOf Window Is frmMyMessageBox Then
                                                          Said = CType(Window, frmMyMessageBox).TextBox1.Text
                                                          CType(Window, frmMyMessageBox).btnOK.PerformClick()
                                                      End If
                                                  End Sub)
                           Global.Θεματογράφος.My.MyProject.Forms.frmCreateWriter.btnNext.PerformClick()
                       End Using
                   Finally
                       If WasThere Then Microsoft.Win32.Registry.CurrentUser.CreateSubKey(LibreOfficeKey).Close()
                   End Try
               End Sub)
        ' Said stays empty if no frmMyMessageBox appeared, so this check also shows that the
        ' message was shown.
        Assert.Equal(StringsRepository.txtWhatToSayIfLibreOfficeIsNotPresent, Said)
        Assert.Empty(Directory.GetFiles(Folder))
    End Sub

    ''' <summary>A new empty folder for the stand-in's documents.</summary>
    Private Function NewDocumentsFolder() As String
        ' The "N" format gives 32 hex digits with no hyphens, so each call gets a fresh folder
        ' name.
        Dim Folder = Path.Combine(Path.GetTempPath(), "thematografos-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        ' The variable is process-wide, so each test's call replaces the folder used by the
        ' previous test.
        Environment.SetEnvironmentVariable("LIBREOFFICE_STANDIN_FOLDER", Folder)
        Return Folder
    End Function

End Class
