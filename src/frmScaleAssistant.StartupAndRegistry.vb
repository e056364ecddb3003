' Sets up the main form's startup state: two symbol tables that share their indices, the field
' labels for file records, cleared file-reading state, and user preferences read from the current
' user's registry. It also holds the rules that turn the main window's commands on and off. In the
' symbol tables, the bare keyword at index n in the prompt table belongs to the full formula
' template at index n in the other table. InitializeRegistry must create the program's key before
' TryToReadRegistry opens it, and every read falls back to a default given by the caller.
' InitializeIOCounters returns all counters, reports, lists and buffers to empty, and
' CheckToEnableButtonsOfMainWindow derives control states from the active lists and the undo
' history. Key handlers on the item and scale lists route Enter and Delete to the modify and
' delete actions.
Option Explicit On
Imports System
Imports System.ComponentModel
Imports System.IO
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the prompt-check table with bare keywords, each paired with an index from 0 to 114.
    ''' Each index equals the index of the template in LoadMathematicalSymbols that contains that
    ''' keyword. For example, 33 " int from " matches " int from {r_0} to {r_t} {a} ", and 94 "
    ''' binom " matches " left( binom{a}{b} right) ". Adding, removing or reordering an entry here
    ''' needs the same change there, or the indices stop pairing.
    ''' </summary>
    Public Sub LoadMathematicalSymbolsToCheckAtItemPrompt()
        'Load mathematical symbols!
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setN ", 0)
        ' The surrounding spaces belong to each key, so a substring test for " in " does not hit "
        ' notin " or " int ". Some keys still lie inside others: " sum " is inside " sum from "
        ' and " int " is inside " int from ", so text holding the longer form also holds the
        ' shorter one.
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setZ ", 1)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setQ ", 2)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setR ", 3)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setC ", 4)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" over ", 5)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" sqrt ", 6)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" nroot ", 7)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" func e^ ", 8)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" bar ", 9)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" vec ", 10)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" underline ", 11)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" overline ", 12)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" widevec ", 13)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" abs ", 14)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" exists ", 15)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" emptyset ", 16)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" infty ", 17)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" in ", 18)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" notin ", 19)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" forall ", 20)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" rightarrow ", 21)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" leftarrow ", 22)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" ortho ", 23)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" angle ", 24)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" Im ", 25)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" Re ", 26)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" circ ", 27)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" +-1 ", 28)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" -+1 ", 29)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" simeq ", 30)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" sim ", 31)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" fact ", 32)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" int from ", 33)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" dot ", 34)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" ddot ", 35)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" dddot ", 36)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" uparrow ", 37)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" downarrow ", 38)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" <> ", 39)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" parallel ", 40)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" widehat ", 41)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" widetilde ", 42)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" partial ", 43)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" dotslow ", 44)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" dotsaxis ", 45)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" dotsup ", 46)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" dotsdown ", 47)
        ' Indices 48 to 50 and 56 to 58 keep " int ", " iint " and " iiint " apart from " lint ",
        ' " llint " and " lllint " only through the leading space, since each shorter word ends
        ' the longer one.
        MathematicalSymbolsToCheckAtItemPrompt.Add(" int ", 48)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" iint ", 49)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" iiint ", 50)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" sum ", 51)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" sum from ", 52)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" prod ", 53)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" prod from ", 54)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" lim ", 55)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" lint ", 56)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" llint ", 57)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" lllint ", 58)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" ldline ", 59)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" langle ", 60)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" mline ", 61)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" dlarrow ", 62)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" dlrarrow ", 63)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" drarrow ", 64)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" divides ", 65)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" ndivides ", 66)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" cdot ", 67)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" times ", 68)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" <= ", 69)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" >= ", 70)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" equiv ", 71)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" overstrike ", 72)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" bold ", 73)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" hat ", 74)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" tilde ", 75)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" circle ", 76)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" check ", 77)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" acute ", 78)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" grave ", 79)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" coprod ", 80)
        ' The three stacked-bracket keys, 81 to 83, include the opening bracket word, so each one
        ' matches only its own template: lbrace, ( or [.
        MathematicalSymbolsToCheckAtItemPrompt.Add(" left lbrace stack ", 81)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" left ( stack ", 82)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" left [ stack ", 83)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" overbrace ", 84)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" underbrace ", 85)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" lsup ", 86)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" csup ", 87)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" ^ ", 88)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" lsub ", 89)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" csub ", 90)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" _ ", 91)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" left( matrix ", 92)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" matrix ", 93)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" binom ", 94)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setR^{{}*{}} ", 95)
        ' Chr(34) is the double-quote character, so this key reads setZ^{"*"} with quotes around
        ' the asterisk. The keys at 96 to 100 and 113 are built the same way.
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setZ^{" & Chr(34) & "*" & Chr(34) & "} ", 96)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setZ^{" & Chr(34) & "*" & Chr(34) & "}_{" & Chr(34) & "-" & Chr(34) & "} ", 97)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setN^{" & Chr(34) & "*" & Chr(34) & "} ", 98)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setQ^{" & Chr(34) & "*" & Chr(34) & "} ", 99)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setC^{" & Chr(34) & "*" & Chr(34) & "} ", 100)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" alignl ", 101)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" alignc ", 102)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" alignr ", 103)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" rbrace ", 104)
        ' Keys 105 and 106 are the operand text inside the csub of the limit templates at the same
        ' indices, not the lim keyword itself, which stays at 55.
        MathematicalSymbolsToCheckAtItemPrompt.Add(" x toward 0", 105)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" x toward infty ", 106)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" size ", 107)
        ' Keys 108 to 112 are the color names alone, while the matching templates read " color
        ' blue {α} " and so on, so each color has its own index.
        MathematicalSymbolsToCheckAtItemPrompt.Add(" blue ", 108)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" red ", 109)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" green ", 110)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" yellow ", 111)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" cyan ", 112)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" setR^{" & Chr(34) & "*" & Chr(34) & "}_{" & Chr(34) & "+" & Chr(34) & "} ", 113)
        MathematicalSymbolsToCheckAtItemPrompt.Add(" ital ", 114)
    End Sub
    ''' <summary>
    ''' Fills the full template table with indices from 0 to 128. Entries 0 to 114 share their index
    ''' with a keyword in LoadMathematicalSymbolsToCheckAtItemPrompt, and entries 115 to 128 have no
    ''' keyword there. Each template carries placeholder operands such as {a}, {b}, {abc} or {α} in
    ''' braces, so every operand stays grouped as one unit.
    ''' </summary>
    Public Sub LoadMathematicalSymbols()
        'Load mathematical symbols!
        MathematicalSymbols.Add(" setN ", 0)
        MathematicalSymbols.Add(" setZ ", 1)
        MathematicalSymbols.Add(" setQ ", 2)
        MathematicalSymbols.Add(" setR ", 3)
        MathematicalSymbols.Add(" setC ", 4)
        ' Index 5 pairs two placeholders around over; the same pattern of braced left and right
        ' operands is used by ortho, circ, simeq, sim, parallel, divides, cdot, times and the
        ' sup/sub forms below.
        MathematicalSymbols.Add(" {α} over {β} ", 5)
        MathematicalSymbols.Add(" {sqrt{x}} ", 6)
        MathematicalSymbols.Add(" {nroot{ν}{α}} ", 7)
        MathematicalSymbols.Add(" func e^{a} ", 8)
        MathematicalSymbols.Add(" bar {a} ", 9)
        MathematicalSymbols.Add(" vec {a} ", 10)
        MathematicalSymbols.Add(" underline {abc} ", 11)
        MathematicalSymbols.Add(" overline {abc} ", 12)
        MathematicalSymbols.Add(" widevec {abc} ", 13)
        MathematicalSymbols.Add(" abs {a} ", 14)
        MathematicalSymbols.Add(" exists ", 15)
        MathematicalSymbols.Add(" emptyset ", 16)
        MathematicalSymbols.Add(" infty ", 17)
        MathematicalSymbols.Add(" in ", 18)
        MathematicalSymbols.Add(" notin ", 19)
        MathematicalSymbols.Add(" forall ", 20)
        MathematicalSymbols.Add(" rightarrow ", 21)
        MathematicalSymbols.Add(" leftarrow ", 22)
        MathematicalSymbols.Add(" {a} ortho {b} ", 23)
        MathematicalSymbols.Add(" angle ", 24)
        MathematicalSymbols.Add(" Im { } ", 25)
        MathematicalSymbols.Add(" Re { } ", 26)
        MathematicalSymbols.Add(" {a} circ {b} ", 27)
        MathematicalSymbols.Add(" +-1 ", 28)
        MathematicalSymbols.Add(" -+1 ", 29)
        MathematicalSymbols.Add(" {a} simeq {b} ", 30)
        MathematicalSymbols.Add(" {a} sim {b} ", 31)
        MathematicalSymbols.Add(" fact{a} ", 32)
        MathematicalSymbols.Add(" int from {r_0} to {r_t} {a} ", 33)
        MathematicalSymbols.Add(" dot{a} ", 34)
        MathematicalSymbols.Add(" ddot{a} ", 35)
        MathematicalSymbols.Add(" dddot{a} ", 36)
        MathematicalSymbols.Add(" uparrow ", 37)
        MathematicalSymbols.Add(" downarrow ", 38)
        MathematicalSymbols.Add(" <> ", 39)
        MathematicalSymbols.Add(" {a} parallel {b} ", 40)
        MathematicalSymbols.Add(" widehat {abc} ", 41)
        MathematicalSymbols.Add(" widetilde {abc} ", 42)
        MathematicalSymbols.Add(" partial ", 43)
        MathematicalSymbols.Add(" dotslow ", 44)
        MathematicalSymbols.Add(" dotsaxis ", 45)
        MathematicalSymbols.Add(" dotsup ", 46)
        MathematicalSymbols.Add(" dotsdown ", 47)
        MathematicalSymbols.Add(" int {a} ", 48)
        MathematicalSymbols.Add(" iint {a} ", 49)
        MathematicalSymbols.Add(" iiint {a} ", 50)
        MathematicalSymbols.Add(" sum {a} ", 51)
        MathematicalSymbols.Add(" sum from{3}{b} ", 52)
        MathematicalSymbols.Add(" prod{a} ", 53)
        MathematicalSymbols.Add(" prod from {i=1} to {n} {(i+1)} ", 54)
        MathematicalSymbols.Add(" lim{a} ", 55)
        MathematicalSymbols.Add(" lint {a} ", 56)
        MathematicalSymbols.Add(" llint {a} ", 57)
        MathematicalSymbols.Add(" lllint {a} ", 58)
        MathematicalSymbols.Add(" ldline {a} rdline ", 59)
        MathematicalSymbols.Add(" langle {d} rangle ", 60)
        MathematicalSymbols.Add(" langle {a} mline {b} rangle ", 61)
        MathematicalSymbols.Add(" dlarrow ", 62)
        MathematicalSymbols.Add(" dlrarrow ", 63)
        MathematicalSymbols.Add(" drarrow ", 64)
        MathematicalSymbols.Add(" {a} divides {b} ", 65)
        MathematicalSymbols.Add(" {a} ndivides {b} ", 66)
        MathematicalSymbols.Add(" {a} cdot {b} ", 67)
        MathematicalSymbols.Add(" {a} times {b} ", 68)
        MathematicalSymbols.Add(" <= ", 69)
        MathematicalSymbols.Add(" >= ", 70)
        MathematicalSymbols.Add(" equiv ", 71)
        MathematicalSymbols.Add(" overstrike {abc} ", 72)
        MathematicalSymbols.Add(" bold {a} ", 73)
        MathematicalSymbols.Add(" hat {a} ", 74)
        MathematicalSymbols.Add(" tilde {a} ", 75)
        MathematicalSymbols.Add(" circle {a} ", 76)
        MathematicalSymbols.Add(" check {a} ", 77)
        MathematicalSymbols.Add(" acute {a} ", 78)
        MathematicalSymbols.Add(" grave {a} ", 79)
        MathematicalSymbols.Add(" coprod {a} ", 80)
        ' Templates 81 to 83 stack rows separated by #, and each one closes its left bracket with
        ' a matching right one (none, ) or ]).
        MathematicalSymbols.Add(" left lbrace stack{0, n <> 0 # 1, n = 1} right none ", 81)
        MathematicalSymbols.Add(" left ( stack{{a} # {b} # {z}} right ) ", 82)
        MathematicalSymbols.Add(" left [ stack{ {x} # {y}} right ] ", 83)
        ' Entries 84 and 85, and 101 to 103 further down, use Greek words as placeholder text; the
        ' strings are stored exactly as written, including the double space in 85.
        MathematicalSymbols.Add(" {Αγκύλη από πάνω} overbrace {Α} ", 84)
        MathematicalSymbols.Add(" {Αγκύλη από κάτω} underbrace  {Α} ", 85)
        MathematicalSymbols.Add(" {a} lsup {b} ", 86)
        MathematicalSymbols.Add(" {a} csup {b} ", 87)
        MathematicalSymbols.Add(" {a}^{b} ", 88)
        MathematicalSymbols.Add(" {a} lsub {b} ", 89)
        MathematicalSymbols.Add(" {a} csub {b} ", 90)
        MathematicalSymbols.Add(" {a}_{b} ", 91)
        ' In matrix templates, # separates cells within a row and ## starts a new row, so 92 and
        ' 118 each describe a 2 by 2 layout of a, b, c and d.
        MathematicalSymbols.Add(" left( matrix{ a # b ##c # d } right) ", 92)
        ' Template 93 builds two rows whose middle cells are the quoted text " = ", made with
        ' Chr(34), and whose right cells are wrapped in alignl.
        MathematicalSymbols.Add(" matrix{ a # " & Chr(34) & " = " & Chr(34) & " # alignl{b} ## {} # " & Chr(34) & " = " & Chr(34) & " # alignl{c+1} } ", 93)
        MathematicalSymbols.Add(" left( binom{a}{b} right) ", 94)
        MathematicalSymbols.Add(" setR^{{}*{}} ", 95)
        MathematicalSymbols.Add(" setZ^{" & Chr(34) & "*" & Chr(34) & "} ", 96)
        MathematicalSymbols.Add(" setZ^{" & Chr(34) & "*" & Chr(34) & "}_{" & Chr(34) & "-" & Chr(34) & "} ", 97)
        MathematicalSymbols.Add(" setN^{" & Chr(34) & "*" & Chr(34) & "} ", 98)
        MathematicalSymbols.Add(" setQ^{" & Chr(34) & "*" & Chr(34) & "} ", 99)
        MathematicalSymbols.Add(" setC^{" & Chr(34) & "*" & Chr(34) & "} ", 100)
        MathematicalSymbols.Add(" stack { Καλημέρα # alignl (a) } ", 101)
        MathematicalSymbols.Add(" stack { Καλημέρα # alignc (a) } ", 102)
        MathematicalSymbols.Add(" stack { Καλημέρα # alignr (a) } ", 103)
        MathematicalSymbols.Add(" left lbrace {a} right rbrace ", 104)
        MathematicalSymbols.Add(" lim csub{x toward 0} {a} ", 105)
        MathematicalSymbols.Add(" lim csub{x toward infty} {a} ", 106)
        ' Template 107 fixes size 16, while 116 and 117 scale an empty integral sign by *1.8 and
        ' *2.8 and then attach limits a and b through csub and csup.
        MathematicalSymbols.Add(" size 16 {α} ", 107)
        MathematicalSymbols.Add(" color blue {α} ", 108)
        MathematicalSymbols.Add(" color red {α} ", 109)
        MathematicalSymbols.Add(" color green {α} ", 110)
        MathematicalSymbols.Add(" color yellow {α} ", 111)
        MathematicalSymbols.Add(" color cyan {α} ", 112)
        MathematicalSymbols.Add(" setR^{" & Chr(34) & "*" & Chr(34) & "}_{" & Chr(34) & "+" & Chr(34) & "} ", 113)
        MathematicalSymbols.Add(" ital {a} ", 114)
        MathematicalSymbols.Add(" int from a to b {f} ", 115)
        MathematicalSymbols.Add(" {size *1.8 int {}} csub a csup b {f} ", 116)
        MathematicalSymbols.Add(" {size *2.8 int {}} csub a csup b {f} ", 117)
        MathematicalSymbols.Add("  abs{ matrix{ a # b ##c # d } } ", 118)
        MathematicalSymbols.Add("  A intersection B ", 119)
        MathematicalSymbols.Add("  A union B ", 120)
        MathematicalSymbols.Add("  A subset B ", 121)
        MathematicalSymbols.Add("  A subseteq  B ", 122)
        MathematicalSymbols.Add("  A nsubset B ", 123)
        MathematicalSymbols.Add("  A supset B ", 124)
        MathematicalSymbols.Add("  A supseteq B ", 125)
        MathematicalSymbols.Add("  A nsupset B ", 126)
        MathematicalSymbols.Add("  A nsupseteq B ", 127)
        MathematicalSymbols.Add("  A nsubseteq B ", 128)
    End Sub


    'Some procedures we want to perform from time to time: initializations. (see hierarchy)
    Private Sub ClearBuffersUsedWhenFileInsert()
        ' These buffers are cleared together. InitializeIOCounters calls this, so a full reset
        ' empties them too.
        ScaleWithAnItemToChange.Clear()
        PositionOfTheItemToChangeInThatScale.Clear()
        NewItemInnerCodeToPutInstead.Clear()
        ItemWithAValueCorrespondenceToChange.Clear()
        NewValueCorrespondenceInnerCodeToPutInstead.Clear()
    End Sub
    ''' <summary>
    ''' Returns all file-reading state to empty. The three totals and the general-problem count go
    ''' to zero, and the three error reports, the three per-file lists and the three deleted lists
    ''' are cleared. Last, the insert buffers are emptied through ClearBuffersUsedWhenFileInsert.
    ''' Without this reset, totals and lists filled during one read would carry over into the next.
    ''' </summary>
    Private Sub InitializeIOCounters()
        TotalValueCorrespondencesInTheFile = 0
        TotalItemsInTheFile = 0
        TotalScalesInTheFile = 0
        ValueCorrespondencesErrorReport.Clear()
        ItemsErrorReport.Clear()
        ScalesErrorReport.Clear()
        LinesWithGeneralProblem = 0
        FileVarCorr.Clear()
        FileItems.Clear()
        FileScales.Clear()
        DeletedValCor.Clear()
        DeletedItems.Clear()
        DeletedScales.Clear()
        ClearBuffersUsedWhenFileInsert()
    End Sub
    ''' <summary>
    ''' Reads one named value from HKCU\Software\ScaleAssistant, opened writable and disposed by
    ''' Using before the value is checked. GetValue returns Nothing when the name is absent. In that
    ''' case Result is set to False and the caller's fallback is returned; otherwise Result is True
    ''' and the stored value comes back. For example, with no MaxHistoryMemory value,
    ''' TryToReadRegistry("MaxHistoryMemory", 20) returns 20. The return type is Object, so each
    ''' caller's assignment does the conversion. Result is ByRef and optional, so a caller can tell
    ''' a stored value from a default.
    ''' </summary>
    Private Function TryToReadRegistry(ByVal WhatToLookFor As Object, ByVal ValueToPutIfRegistryIsNothing As Object, Optional ByRef Result As Object = True)
        Dim temp As Object
        Using ProgramKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\ScaleAssistant", True)
            temp = ProgramKey.GetValue(WhatToLookFor)
        End Using
        If IsNothing(temp) Then
            Result = False
            Return ValueToPutIfRegistryIsNothing
        Else
            Result = True
            Return temp
        End If
    End Function
    ''' <summary>
    ''' Loads user preferences at startup, each read with a default for when the name is absent.
    ''' MakeOwnerDrawListView is set to True on both the normal and the exception path, so
    ''' SetColorsToForm applies colors after this runs.
    ''' </summary>
    Private Sub InitializeRegistry()
        Try
            ' This must stay before the reads. CreateSubKey opens the key if it exists or creates
            ' it, so the OpenSubKey call in TryToReadRegistry finds it. The returned key is closed.
            My.Computer.Registry.CurrentUser.CreateSubKey("Software\ScaleAssistant").Close()
            MakeOwnerDrawListView = True
            ' The default working directory is the process's current directory at the moment of
            ' this call.
            WorkingDirectory = TryToReadRegistry("WorkingDirectory", Directory.GetCurrentDirectory())
            KeepBackupFiles = TryToReadRegistry("KeepBackupFiles", True)
            InCaseOfNotCorrectReadingThenDelete = TryToReadRegistry("InCaseOfNotCorrectReadingThenDelete", 1)
            UserWishToSeeMessagesAtPopUpWindow = TryToReadRegistry("ShowPopUpWindows", 1)
            MaxHistoryMemory = TryToReadRegistry("MaxHistoryMemory", 20)
            LetterSize = TryToReadRegistry("LetterSize", 9)
            TypeOfAnswersToAppear = TryToReadRegistry("KindOfQuestionChoice", 1)
            SaveAlsoPreferencesWithSaveFile = TryToReadRegistry("SaveAlsoPreferencesWithSaveFile", True)
            ' These five values go through Decipher whether they came from the registry or from
            ' the fallback given here.
            EmailHost = Decipher(TryToReadRegistry("EmailHost", ""))
            UserSCHUsername = Decipher(TryToReadRegistry("UserSCHUsername", ""))
            UserEmailPassword = Decipher(TryToReadRegistry("UserEmailPassword", ""))
            UserSCHEmail = Decipher(TryToReadRegistry("UserSCHEmail", ""))
            EmailAddressToReceiveData = Decipher(TryToReadRegistry("EmailAddressToReceiveData", ""))
            My.Computer.Registry.CurrentUser.Close()
        Catch
            MakeOwnerDrawListView = True
            WorkingDirectory = Directory.GetCurrentDirectory()
            KeepBackupFiles = True
            MaxHistoryMemory = 20
            TypeOfAnswersToAppear = 1
            MyPopUpMessage(StringsRepository.txtCannotReadRegistryPleaseCheckRights, Me.Width, Me.Height, True, -1)
        Finally
            My.Computer.Registry.CurrentUser.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the field labels for the three kinds of record line, one list per kind. Each list
    ''' starts with a header that joins the record tag, txtModulePartEnd and the ShortName label,
    ''' followed by one label per further field. For example, the item list ends with six labels:
    ''' ShortName, Prompt, Solution, DateSubmitted, InnerCode and ValCorInnerCode. The order of the
    ''' Add calls fixes each label's position in its list.
    ''' </summary>
    Private Sub InitializeApplicationIO()
        'This procedure initializes the readings of the files.
        '#Varcorr.
        With ValueCorrespondenceToFileString
            .Add("#ValCor# " & txtModulePartEnd & " #ShortName:")
            .Add(" #DateSubmitted:")
            .Add(" #InnerCode:")
        End With
        '#Item#. (prompt included)
        With ItemToFileString
            .Add("#Item# " & txtModulePartEnd & " #ShortName:")
            .Add(" #Prompt:")
            .Add(" #Solution:")
            .Add(" #DateSubmitted:")
            .Add(" #InnerCode:")
            .Add(" #ValCorInnerCode:")
        End With
        '#Scale#.
        With ScaleToFileString
            .Add("#Scale# " & txtModulePartEnd & " #ShortName:")
            .Add(" #FullName:")
            .Add(" #Description:")
            .Add(" #DateSubmitted:")
            .Add(" #InnerCode:")
        End With
    End Sub
    ''' <summary>
    ''' True only when there are no active value correspondences, items or scales. And does not
    ''' short-circuit, so all three counts are read every time.
    ''' </summary>
    Private Function ApplicationIsEmpty() As Boolean
        'Is the application empty of any element, so we shouldn't save anything, and for example the "Save" button should be disabled?
        Return ActiveValueCorrespondences.Count = 0 And ActiveItems.Count = 0 And ActiveScales.Count = 0
    End Function

    ''' <summary>
    ''' Recomputes the enabled state of menu entries, toolbar images and the create-scale button
    ''' from the current state. It reads CanCloseApplication, the three active lists,
    ''' HistoryOfChanges and BackSteps, so the controls match only after a call made once those
    ''' values have changed.
    ''' </summary>
    Public Sub CheckToEnableButtonsOfMainWindow()
        'Perform checks if needed.
        'Check if Save and SaveAs should be disabled more frequently.
        If CanCloseApplication Then
            mnuSave.Enabled = False
            imgSave.Enabled = False
        Else
            mnuSave.Enabled = True
            imgSave.Enabled = True
        End If
        If ApplicationIsEmpty() Then mnuSaveAs.Enabled = False Else mnuSaveAs.Enabled = True

        'Check for buttons Undo and Redo if they need to be disabled.
        If HistoryOfChanges.Count = 0 Then
            imgUndo.Enabled = False
        ElseIf BackSteps = (HistoryOfChanges.Count - 1) Then
            imgUndo.Enabled = False
        Else
            imgUndo.Enabled = True
        End If

        ' Redo is off only at BackSteps 0, when no step has been taken back; any positive
        ' BackSteps turns it on.
        If BackSteps = 0 Then
            imgRedo.Enabled = False
        Else
            imgRedo.Enabled = True
        End If

        'Check for mnuModifyValueCorrespondence and mnuModifyItem if they need to be disabled.
        'Disable/Enable form createvalcor/modifyvalcor, if needed.
        If ActiveValueCorrespondences.Count = 0 Then
            mnuModifyValueCorrespondence.Enabled = False
            imgModifyValueCorrespondence.Enabled = False
        Else
            mnuModifyValueCorrespondence.Enabled = True
            imgModifyValueCorrespondence.Enabled = True
        End If
        'Disable/Enable form createscale, if needed.
        If ActiveItems.Count = 0 Then
            btnCreateScale.Enabled = False
            mnuCreateScale.Enabled = False
            imgNewScale.Enabled = False
        Else
            btnCreateScale.Enabled = True
            mnuCreateScale.Enabled = True
            imgNewScale.Enabled = True
        End If

        ' Creating a value correspondence or an item has no precondition, so both are turned on
        ' every time.
        mnuCreateValueCorrespondence.Enabled = True
        mnuCreateItem.Enabled = True
    End Sub

    'Min function
    Public Function Min(ByVal A As Integer, ByVal B As Integer) As Integer
        ' With equal inputs the function returns B, which equals A, so a tie gives the same result
        ' either way.
        If A < B Then Return A Else Return B
    End Function
    'Max function
    Public Function Max(ByVal A As Integer, ByVal B As Integer) As Integer
        ' A tie returns A, which again equals B.
        If A < B Then Return B Else Return A
    End Function

    ''' <summary>
    ''' On every key release in the items list, the info label shows the focused row's activity
    ''' report. After that, Enter opens modification and Delete runs the items' delete handler. The
    ''' label is refreshed on any key, including arrow keys that move the focus.
    ''' </summary>
    Private Sub listView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstItems.KeyUp
        'Select item, in order to show information at InfoLabel.
        Dim FocusItem = lstItems.FocusedItem
        ' With no focused row, for example in an empty list, the early return skips the label
        ' update and ignores Enter and Delete.
        If IsNothing(FocusItem) Then Exit Sub
        'Item with that inner code!
        Dim ItemInnerCode As Integer = CInt(lstItems.FocusedItem.SubItems.Item(0).Text)
        Dim pos As Integer = FindItemPositionInActiveListFromInnerCode(ItemInnerCode)
        SetInfoLabelText(ActiveItems(pos).ShortReportOfItemActivity(), True)
        If (e.KeyCode = Keys.Enter) Then lstItems_ModifyItem()
        If (e.KeyCode = Keys.Delete) Then DeleteToolStripMenuItem_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Same key routing for the scales list, without the info-label update. Delete goes to
    ''' DeleteToolStripMenuItem1_Click, the scales' handler, instead of the items' one.
    ''' </summary>
    Private Sub listView2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstScales.KeyUp
        Dim FocusItem = lstScales.FocusedItem
        If IsNothing(FocusItem) Then Exit Sub
        If (e.KeyCode = Keys.Enter) Then lstScales_ModifyScale()
        If (e.KeyCode = Keys.Delete) Then DeleteToolStripMenuItem1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Background and font colors are applied only when MakeOwnerDrawListView is True; otherwise
    ''' the form keeps the colors it already has.
    ''' </summary>
    Public Sub SetColorsToForm(ByRef FormToConsider As Form)
        If MakeOwnerDrawListView Then
            FormToConsider.BackColor = ColorOfTheBackground
            FormToConsider.ForeColor = ColorOfTheFont
        End If
    End Sub

End Class
