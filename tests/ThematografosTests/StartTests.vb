''' <summary>
''' Starts a fresh main window and checks that it is visible, that two symbol-table lookups give 5
''' and 18, that the summary label shows all counters at zero, and that there are two tabs.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TheMainWindowStartsWithItsSymbolTablesAndCounters()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Assert.True(MainForm.Visible)
                   Assert.Equal(5, MainForm.MathematicalSymbols(" {α} over {β} "))
                   Assert.Equal(18, MainForm.MathematicalSymbolsToCheckAtItemPrompt(" in "))
                   Assert.Equal("ΟΕ: 0 Ερ: 0 Εν: 0", MainForm.lblSummary.Text)
                   Assert.Equal(2, MainForm.tbMainControl.TabPages.Count)
               End Sub)
    End Sub

End Class
